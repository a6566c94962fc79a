''' <summary>
''' Shows one code: four pegs of 16 x 16, left to right in code order.
''' </summary>
Friend Class CtlGrpPions
    Inherits System.Windows.Forms.UserControl

    Dim mColors(3) As EColor

    Public Sub New()
        Me.Size = New Size(64, 16)
    End Sub

    Public Sub SetValue(ByVal pColor1 As EColor, ByVal pColor2 As EColor, ByVal pColor3 As EColor, ByVal pColor4 As EColor)
        mColors = New EColor() {pColor1, pColor2, pColor3, pColor4}
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        For loopIdCol As Integer = 0 To 3
            Using lBrush As New SolidBrush(GetColor(mColors(loopIdCol)))
                e.Graphics.FillEllipse(lBrush, loopIdCol * 16 + 1, 1, 14, 14)
            End Using
            ' The outline keeps a white peg visible on the light background.
            e.Graphics.DrawEllipse(Pens.Gray, loopIdCol * 16 + 1, 1, 14, 14)
        Next loopIdCol
    End Sub
End Class
