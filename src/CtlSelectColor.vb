''' <summary>
''' Colour picker of one code position: Color1 to Color8 as eight 16 x 16 cells from the top. A
''' click selects a cell's colour; the selected cell is framed in its opposite colour.
''' </summary>
Friend Class CtlSelectColor
    Inherits System.Windows.Forms.UserControl

    Dim mSelected As EColor = EColor.Aucune

    Public Property Selected() As EColor
        Get
            Return mSelected
        End Get
        Set(ByVal value As EColor)
            mSelected = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        For lIdCol As Integer = EColor.Color1 To EColor.Color8
            e.Graphics.FillRectangle(GetBrushes(lIdCol), 0, (lIdCol - 1) * 16, 16, 16)
        Next lIdCol

        If (mSelected <> EColor.Aucune) Then
            Using lPen As New Pen(GetInvColor(mSelected), 2)
                e.Graphics.DrawRectangle(lPen, 2, (mSelected - 1) * 16 + 2, 12, 12)
            End Using
        End If
    End Sub

    Private Sub CtlSelectColor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Me.Selected = CType(e.Y \ 16 + 1, EColor)
    End Sub
End Class
