''' <summary>
''' Holds the shared color enumeration and turns each value into an on-screen color, its RGB
''' complement, or a brush. Each function branches on the same nine values and falls back to gray
''' for any other integer cast to EColor. Aucune always maps to transparent, so an unset slot draws
''' nothing.
''' </summary>
Friend Module MdlFriend
    ''' <summary>
    ''' Aucune (0) means no color; it is also the default of a new EColor array. Color1 to Color8
    ''' are 1 to 8, the range the game's random draw and candidate loops rely on.
    ''' </summary>
    Public Enum EColor
        Aucune = 0
        Color1
        Color2
        Color3
        Color4
        Color5
        Color6
        Color7
        Color8
    End Enum

    Public Function GetColor(ByVal pColor As EColor) As Color
        Select Case pColor
            Case EColor.Aucune
                Return Drawing.Color.Transparent
            Case EColor.Color1
                Return Drawing.Color.FromArgb(0, 0, 0)
            Case EColor.Color2
                Return Drawing.Color.FromArgb(0, 0, 255)
            Case EColor.Color3
                Return Drawing.Color.FromArgb(0, 255, 0)
            Case EColor.Color4
                Return Drawing.Color.FromArgb(0, 255, 255)
            Case EColor.Color5
                Return Drawing.Color.FromArgb(255, 0, 0)
            Case EColor.Color6
                Return Drawing.Color.FromArgb(255, 0, 255)
            Case EColor.Color7
                Return Drawing.Color.FromArgb(255, 255, 0)
            Case EColor.Color8
                Return Drawing.Color.FromArgb(255, 255, 255)
            ' Any number outside 0 to 8 cast to EColor lands here.
            Case Else
                Return Drawing.Color.FromArgb(127, 127, 127)
        End Select
    End Function

    ''' <summary>
    ''' Each color is 255 minus every channel of its GetColor value; for example Color2 (0,0,255)
    ''' becomes (255,255,0).
    ''' </summary>
    Public Function GetInvColor(ByVal pColor As EColor) As Color
        Select Case pColor
            Case EColor.Aucune
                Return Drawing.Color.Transparent
            Case EColor.Color1
                Return Drawing.Color.FromArgb(255, 255, 255)
            Case EColor.Color2
                Return Drawing.Color.FromArgb(255, 255, 0)
            Case EColor.Color3
                Return Drawing.Color.FromArgb(255, 0, 255)
            Case EColor.Color4
                Return Drawing.Color.FromArgb(255, 0, 0)
            Case EColor.Color5
                Return Drawing.Color.FromArgb(0, 255, 255)
            Case EColor.Color6
                Return Drawing.Color.FromArgb(0, 255, 0)
            Case EColor.Color7
                Return Drawing.Color.FromArgb(0, 0, 255)
            Case EColor.Color8
                Return Drawing.Color.FromArgb(0, 0, 0)
            Case Else
                Return Drawing.Color.FromArgb(127, 127, 127)
        End Select
    End Function

    ''' <summary>
    ''' Gives the same palette as GetColor using named brushes, e.g. Lime is (0,255,0) like Color3.
    ''' The brushes are the shared Drawing.Brushes instances, not new objects, so callers should not
    ''' dispose them.
    ''' </summary>
    Public Function GetBrushes(ByVal pColor As EColor) As Drawing.Brush
        Select Case pColor
            Case EColor.Aucune
                Return Drawing.Brushes.Transparent
            Case EColor.Color1
                Return Drawing.Brushes.Black
            Case EColor.Color2
                Return Drawing.Brushes.Blue
            Case EColor.Color3
                Return Drawing.Brushes.Lime
            Case EColor.Color4
                Return Drawing.Brushes.Cyan
            Case EColor.Color5
                Return Drawing.Brushes.Red
            Case EColor.Color6
                Return Drawing.Brushes.Magenta
            Case EColor.Color7
                Return Drawing.Brushes.Yellow
            Case EColor.Color8
                Return Drawing.Brushes.White
            Case Else
                Return Drawing.Brushes.Gray
        End Select
    End Function
End Module
