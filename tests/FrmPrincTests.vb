''' <summary>
''' Plays the real FrmPrinc as a player does: clicks on the pickers, Valider and the menus.
''' </summary>
Public Class FrmPrincTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each Fact and disposes it afterwards, so every
    ''' test starts on a fresh, shown FrmPrinc.
    ''' </summary>
    ReadOnly mForm As New FrmPrinc()

    Public Sub New()
        mForm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mForm.Dispose()
    End Sub

    Private Function Find(ByVal pName As String) As Control
        ' Passing True searches nested containers too. Taking element 0 throws when no control has
        ' that name, which fails the test.
        Return mForm.Controls.Find(pName, True)(0)
    End Function

    Private Function Menu(ByVal pTop As String, ByVal pItem As String) As ToolStripMenuItem
        ' Finds the top-level menu item by name, then the drop-down item inside it.
        Return CType(mForm.MainMenuStrip.Items(pTop), ToolStripMenuItem).DropDownItems(pItem)
    End Function

    Private Shared Function PrivateField(ByVal pObject As Object, ByVal pName As String) As Object
        ' Reads a non-public instance field by reflection. An unknown name makes GetField return
        ' Nothing, so GetValue then throws.
        Return pObject.GetType().GetField(pName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(pObject)
    End Function

    Private Function HiddenCode() As EColor()
        Return PrivateField(mForm, "mSearchedCode")
    End Function

    Private Function Rows() As CtlResultat()
        ' Rows keep PanResult's Controls order, and the tests treat index 0 as the newest row.
        Return Find("PanResult").Controls.Cast(Of CtlResultat)().ToArray()
    End Function

    Private Function Propositions() As EColor()()
        ' Each proposition's colours are read from the private mColors array of its CtlGrpPions.
        Return Find("PanPropositions").Controls.Cast(Of CtlGrpPions)().Select(Function(p) CType(PrivateField(p, "mColors"), EColor())).ToArray()
    End Function

    ''' <summary>Clicks the cell of pColor in the picker of position pIndex (0 to 3).</summary>
    Private Sub Pick(ByVal pIndex As Integer, ByVal pColor As EColor)
        Dim lPicker As Control = Find("CtlSelectColor" & (pIndex + 1))
        ' Invokes OnMouseDown by reflection so the picker's MouseDown handler runs without a real
        ' mouse. Y = (colour - 1) * 16 + 8 hits the cell's middle: Color3 gives 40, and the picker
        ' computes 40 \ 16 + 1 = 3.
        lPicker.GetType().GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lPicker, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 8, (pColor - 1) * 16 + 8, 0)})
    End Sub

    ''' <summary>Picks the colours and clicks Valider; returns the text of every message box it opened, closed at once.</summary>
    Private Function Guess(ByVal ParamArray pColors() As EColor) As List(Of String)
        ' With fewer than four colours, the remaining pickers keep their current selection.
        For loopIndex As Integer = 0 To pColors.Length - 1
            Pick(loopIndex, pColors(loopIndex))
        Next loopIndex

        Dim lMessages As New List(Of String)
        ' A message box blocks inside PerformClick in a modal loop. This Windows Forms timer ticks
        ' on the UI thread within that loop, recording and closing every open form other than
        ' mForm. Disposal at End Using stops it.
        Using lCloser As New Timer With {.Interval = 50}
            AddHandler lCloser.Tick, Sub()
                                         For Each lBox As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot mForm).ToList()
                                             ' Joins every non-public field of the box form with
                                             ' "|"; fields that are not strings add empty text.
                                             lMessages.Add(String.Join("|", lBox.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Select(Function(f) TryCast(f.GetValue(lBox), String))))
                                             lBox.Close()
                                         Next
                                     End Sub
            lCloser.Start()
            CType(Find("CmdValidCode"), Button).PerformClick()
        End Using
        Return lMessages
    End Function

    <Fact>
    Public Sub StartOpensWindowWithHiddenCodeOfFourDifferentColours()
        For Each lName As String In {"CtlSelectColor1", "CtlSelectColor2", "CtlSelectColor3", "CtlSelectColor4", "CmdValidCode", "PanResult", "GPPropositions"}
            Assert.True(Find(lName).Visible, lName)
        Next
        Assert.NotNull(Menu("MnuFichier", "MnuFichierNew"))
        Assert.Equal(4, HiddenCode().Distinct().Count())
        Assert.All(HiddenCode(), Sub(c) Assert.InRange(c, EColor.Color1, EColor.Color8))
    End Sub

    <Fact>
    Public Sub ClickOnPickerCellSelectsItsColourAndEmptyPickerIsIgnored()
        ' Only three colours are given, so picker 4 stays Aucune and Valider must add no row.
        Guess(EColor.Color3, EColor.Color8, EColor.Color1)

        Assert.Equal(EColor.Color3, CType(Find("CtlSelectColor1"), CtlSelectColor).Selected)
        Assert.Equal(EColor.Color8, CType(Find("CtlSelectColor2"), CtlSelectColor).Selected)
        Assert.Equal(EColor.Aucune, CType(Find("CtlSelectColor4"), CtlSelectColor).Selected)
        Assert.Empty(Rows())
    End Sub

    <Fact>
    Public Sub ValidGuessAddsRowOnTopScoredWellPlacedFirst()
        Dim lCode() As EColor = HiddenCode()
        ' Picks the first enum member that is neither Aucune nor in the code. One always exists,
        ' since the code uses four of the eight colours.
        Dim lOther As EColor = [Enum].GetValues(GetType(EColor)).Cast(Of EColor)().First(Function(c) c <> EColor.Aucune AndAlso Not lCode.Contains(c))

        ' A repeated colour is rejected without a row.
        Guess(lCode(0), lCode(0), lCode(1), lCode(2))
        Assert.Empty(Rows())

        ' For code a b c d, the guess a b x c scores 2 well placed and 1 misplaced, and a c b x
        ' scores 1 and 2. The later guess must be row 0.
        Guess(lCode(0), lCode(1), lOther, lCode(2))
        Guess(lCode(0), lCode(2), lCode(1), lOther)

        Assert.Equal(2, Rows().Length)
        Dim lTop As CtlResultat = Rows()(0)
        Assert.Equal({lCode(0), lCode(2), lCode(1), lOther}, {lTop.GetColor1, lTop.GetColor2, lTop.GetColor3, lTop.GetColor4})
        Assert.Equal({1, 2}, {lTop.BP, lTop.MP})
        Assert.Equal({2, 1}, {Rows()(1).BP, Rows()(1).MP})
    End Sub

    <Fact>
    Public Sub WinningGuessShowsNumberOfGuessesAndDisablesValider()
        Dim lCode() As EColor = HiddenCode()
        ' Swapping the first two colours scores 2 and 2 without winning, so the exact code wins on
        ' the second guess.
        Guess(lCode(1), lCode(0), lCode(2), lCode(3))

        Dim lMessages As List(Of String) = Guess(lCode)

        Assert.Contains("en 2 coups", Assert.Single(lMessages))
        Assert.Equal({4, 0}, {Rows()(0).BP, Rows()(0).MP})
        Assert.False(Find("CmdValidCode").Enabled)
    End Sub

    <Fact>
    Public Sub PropositionsFitEveryRowAndPlayingTheFirstOneWins()
        Dim lMessages As New List(Of String)
        lMessages.AddRange(Guess(EColor.Color1, EColor.Color2, EColor.Color3, EColor.Color4))

        ' Plays the first proposition until a message appears or 20 rows exist. Each list must
        ' hold 1 to 28 codes of four distinct colours.
        While lMessages.Count = 0 AndAlso Rows().Length < 20
            Assert.InRange(Propositions().Length, 1, 28)
            Assert.All(Propositions(), Sub(p) Assert.Equal(4, p.Distinct().Count()))
            lMessages.AddRange(Guess(Propositions()(0)))
        End While

        Assert.Single(lMessages)
        ' After the win, the first proposition left is the hidden code itself.
        Assert.Equal(HiddenCode(), Propositions()(0))
        Assert.False(Find("CmdValidCode").Enabled)
    End Sub

    <Fact>
    Public Sub HidingPropositionsShrinksWindowAndStopsTheSearch()
        Dim lMenu As ToolStripMenuItem = Menu("OptionsToolStripMenuItem", "MnuOptPropositions")

        lMenu.PerformClick()
        Assert.False(Find("GPPropositions").Visible)
        ' While propositions are hidden, the client area ends at Panel1's bottom and a guess
        ' produces no propositions. A second click restores both.
        Assert.Equal(Find("Panel1").Bottom, mForm.ClientSize.Height)
        Guess(EColor.Color1, EColor.Color2, EColor.Color3, EColor.Color4)
        Assert.Empty(Propositions())

        lMenu.PerformClick()
        Assert.True(Find("GPPropositions").Visible)
        Assert.Equal(Find("GPPropositions").Bottom, mForm.ClientSize.Height)
    End Sub

    <Fact>
    Public Sub NewGameClearsResultsAndPropositionsAndEnablesValider()
        Dim lCode() As EColor = HiddenCode()
        Guess(lCode(1), lCode(0), lCode(2), lCode(3))
        Guess(lCode)
        ' Propositions remain after a win, so the new-game click is what must clear them,
        ' re-enable Valider and draw a new code of four distinct colours.
        Assert.NotEmpty(Propositions())

        Menu("MnuFichier", "MnuFichierNew").PerformClick()

        Assert.Empty(Rows())
        Assert.Empty(Propositions())
        Assert.True(Find("CmdValidCode").Enabled)
        Assert.Equal(4, HiddenCode().Distinct().Count())
    End Sub
End Class
