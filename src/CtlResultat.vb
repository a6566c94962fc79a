''' <summary>
''' One result row: the four guessed colours and the well-placed (BP) and misplaced (MP) counts.
''' </summary>
Friend Class CtlResultat
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Until SetValue runs, each entry holds the enum's zero value, and that is what GetColor1 to
    ''' GetColor4 return.
    ''' </summary>
    Dim mColors(3) As EColor
    Dim mBP As Integer
    Dim mMP As Integer
    ''' <summary>
    ''' The pegs keep CtlGrpPions's own 64 x 16 size at the row's left. The label starts at x = 70,
    ''' leaving a 6-pixel gap, and its width of 166 reaches the row's full 236.
    ''' </summary>
    Dim mPions As New CtlGrpPions()
    Dim mLblCount As New Label()

    Public Sub New()
        Me.Size = New Size(236, 16)
        mLblCount.Location = New Point(70, 0)
        mLblCount.Size = New Size(166, 16)
        mLblCount.TextAlign = ContentAlignment.MiddleLeft
        Me.Controls.Add(mPions)
        Me.Controls.Add(mLblCount)
    End Sub

    ''' <summary>
    ''' Keeps its own copy of the colours and counts for the getters, and passes the same colours to
    ''' mPions, which repaints. For example, counts 1 and 2 give "1 bien placé(s), 2 mal placé(s)".
    ''' </summary>
    Public Sub SetValue(ByVal pColor1 As EColor, ByVal pColor2 As EColor, ByVal pColor3 As EColor, ByVal pColor4 As EColor, ByVal pBP As Integer, ByVal pMP As Integer)
        mColors = New EColor() {pColor1, pColor2, pColor3, pColor4}
        mBP = pBP
        mMP = pMP
        mPions.SetValue(pColor1, pColor2, pColor3, pColor4)
        mLblCount.Text = String.Format("{0} bien placé(s), {1} mal placé(s)", pBP, pMP)
    End Sub

    Public Function GetColor1() As EColor
        Return mColors(0)
    End Function

    Public Function GetColor2() As EColor
        Return mColors(1)
    End Function

    Public Function GetColor3() As EColor
        Return mColors(2)
    End Function

    Public Function GetColor4() As EColor
        Return mColors(3)
    End Function

    Public ReadOnly Property BP() As Integer
        Get
            Return mBP
        End Get
    End Property

    Public ReadOnly Property MP() As Integer
        Get
            Return mMP
        End Get
    End Property
End Class
