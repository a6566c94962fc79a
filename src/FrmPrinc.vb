' Runs a four-color code-breaking game on one form, against a hidden code of four distinct colors
' drawn from eight. Each valid guess from the four color pickers is scored by CtrlColor, shown as
' a new row in PanResult, and ends the game once all four are well placed. When the propositions
' option is checked, every code still consistent with all scored rows is listed in
' PanPropositions, up to 28 of them. MnuFichierNew_Click resets the hidden code and both panels,
' and Load calls it once so a game exists before the first guess. mSearchedCode and the PanResult
' rows are the shared state the scoring and the propositions search read.
Imports Mastermind.MdlFriend.EColor

Friend Class FrmPrinc
    Dim mSearchedCode(3) As EColor
    Dim mLstSrc(3) As CtlSelectColor

    Private Sub FrmPrinc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mLstSrc(0) = CtlSelectColor1
        mLstSrc(1) = CtlSelectColor2
        mLstSrc(2) = CtlSelectColor3
        mLstSrc(3) = CtlSelectColor4

        ' Draws the first hidden code and empties both panels at startup; without it mSearchedCode
        ' would stay all Aucune and no guess could be scored correctly.
        MnuFichierNew_Click(Nothing, Nothing)
    End Sub

    Private Sub CmdValidCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdValidCode.Click
        Dim loopIndex As Integer
        Dim lstResult() As Integer

        ' A guess is silently ignored unless all four slots are set and no color repeats, matching
        ' the distinct colors of the hidden code.
        For loopIndex = 0 To 3
            If (mLstSrc(loopIndex).Selected = EColor.Aucune) Then
                Return
            ElseIf (loopIndex > 0) Then
                For loopTest As Integer = 0 To loopIndex - 1
                    If (mLstSrc(loopIndex).Selected = mLstSrc(loopTest).Selected) Then
                        Return
                    End If
                Next loopTest
            End If
        Next loopIndex

        lstResult = CtrlColor()

        Dim lNewRes As New CtlResultat()
        ' The well-placed count (index 0) and misplaced count (index 1) are stored on the row and
        ' read back later as BP and MP by the propositions search.
        lNewRes.SetValue(mLstSrc(0).Selected, mLstSrc(1).Selected, mLstSrc(2).Selected, mLstSrc(3).Selected, lstResult(0), lstResult(1))
        Me.PanResult.Controls.Add(lNewRes)
        ' Moves the newest row to the front of the panel's control order.
        Me.PanResult.Controls.SetChildIndex(lNewRes, 0)

        If (lstResult(0) = 4) Then
            ' Each guess adds exactly one row, so the row count is the number of tries.
            MessageBox.Show(String.Format("Félicitation, vous avez trouver le code en {0} coups.", Me.PanResult.Controls.Count))
            CmdValidCode.Enabled = False
        End If

        If Me.MnuOptPropositions.Checked Then
            Dim lCandidate(3) As EColor
            Dim lPions As CtlGrpPions
            Dim lScore() As Integer

            Dim lIdCol1 As Integer
            Dim lIdCol2 As Integer
            Dim lIdCol3 As Integer
            Dim lIdCol4 As Integer

            ' The old propositions are always removed before the search, so the list reflects only
            ' the current set of rows.
            Me.PanPropositions.SuspendLayout()
            While (Me.PanPropositions.Controls.Count > 0)
                lPions = Me.PanPropositions.Controls(0)
                Me.PanPropositions.Controls.Remove(lPions)
                lPions.Dispose()
            End While
            Me.PanPropositions.ResumeLayout(False)
            Me.PanPropositions.PerformLayout()

            ' Walks all 8 × 7 × 6 × 5 = 1680 codes with distinct colors; each Continue For skips a
            ' color already used at an earlier position.
            For lIdCol1 = EColor.Color1 To EColor.Color8
                lCandidate(0) = lIdCol1
                For lIdCol2 = EColor.Color1 To EColor.Color8
                    If (lIdCol1 = lIdCol2) Then
                        Continue For
                    End If
                    lCandidate(1) = lIdCol2
                    For lIdCol3 = EColor.Color1 To EColor.Color8
                        If ((lIdCol1 = lIdCol3) Or (lIdCol2 = lIdCol3)) Then
                            Continue For
                        End If
                        lCandidate(2) = lIdCol3
                        For lIdCol4 = EColor.Color1 To EColor.Color8
                            If ((lIdCol1 = lIdCol4) Or (lIdCol2 = lIdCol4) Or (lIdCol3 = lIdCol4)) Then
                                Continue For
                            End If
                            lCandidate(3) = lIdCol4

                            ' A candidate survives only if, taken as the hidden code, it would
                            ' have given every past guess the same scores that guess actually got.
                            For Each lRes As CtlResultat In Me.PanResult.Controls
                                lScore = CtrlColor(New EColor() {lRes.GetColor1, lRes.GetColor2, lRes.GetColor3, lRes.GetColor4}, lCandidate)
                                If ((lScore(0) <> lRes.BP) Or (lScore(1) <> lRes.MP)) Then
                                    ' Aucune in the last slot marks the candidate as rejected; the
                                    ' next pass of the innermost loop overwrites it.
                                    lCandidate(3) = EColor.Aucune
                                    Exit For
                                End If
                            Next lRes

                            If (lCandidate(3) <> EColor.Aucune) Then
                                lPions = New CtlGrpPions()
                                lPions.SetValue(lCandidate(0), lCandidate(1), lCandidate(2), lCandidate(3))
                                Me.PanPropositions.Controls.Add(lPions)

                                ' Return leaves the whole handler, so at most 28 propositions are
                                ' shown, always the first ones in loop order.
                                If (Me.PanPropositions.Controls.Count >= 28) Then
                                    Return
                                End If
                            End If
                        Next lIdCol4
                    Next lIdCol3
                Next lIdCol2
            Next lIdCol1
        End If
    End Sub

    Private Sub MnuFichierNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFichierNew.Click
        ' Seeds Rnd from the system timer so each game gets a different code.
        Randomize()

        Dim loopIdCol As Integer
        While (loopIdCol < 4)
            ' Rnd is in [0, 1), so the result is 1 to 8, i.e. Color1 to Color8; for example 0.53 ×
            ' 8 = 4.24, floor 4, plus 1 gives Color5.
            mSearchedCode(loopIdCol) = CType((Math.Floor((Rnd() * 8)) + 1), EColor)

            For loopIdPrevCol As Integer = 0 To loopIdCol - 1
                If (mSearchedCode(loopIdCol) = mSearchedCode(loopIdPrevCol)) Then
                    ' Skipping the increment redraws the same slot until its color differs from
                    ' every earlier one.
                    GoTo NEXTLOOP
                End If
            Next loopIdPrevCol

            loopIdCol = loopIdCol + 1
NEXTLOOP:
        End While

        Dim ctrlResult As Control

        While (Me.PanResult.Controls.Count > 0)
            ctrlResult = Me.PanResult.Controls(0)
            Me.PanResult.Controls.Remove(ctrlResult)
            ctrlResult.Dispose()
        End While

        ' The codes kept for the last game's guesses no longer fit the new hidden code.
        While (Me.PanPropositions.Controls.Count > 0)
            ctrlResult = Me.PanPropositions.Controls(0)
            Me.PanPropositions.Controls.Remove(ctrlResult)
            ctrlResult.Dispose()
        End While

        ' Re-enables guessing, which a win turns off.
        CmdValidCode.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns {well placed, misplaced}, working on copies so the callers' arrays stay unchanged.
    ''' Matched slots are set to Aucune so no color counts twice. Example: guess {1,2,3,4} against
    ''' code {1,3,2,5}: slot 0 matches exactly (1 well placed); then 2 and 3 each find their color
    ''' elsewhere in the code (2 misplaced); 4 finds nothing, giving {1, 2}.
    ''' </summary>
    Private Function CtrlColor(ByVal pColorSrc() As EColor, ByVal pColorCode() As EColor) As Integer()
        Dim lCopySrc(3) As EColor
        Dim lCopyCode(3) As EColor
        Dim lWellPlaced As Integer = 0
        Dim lMisplaced As Integer = 0

        For loopIdCol As Integer = 0 To 3
            lCopyCode(loopIdCol) = pColorCode(loopIdCol)
            lCopySrc(loopIdCol) = pColorSrc(loopIdCol)
        Next loopIdCol

        ' Exact matches must be removed first, or a color could be counted as misplaced before its
        ' exact match is seen.
        For loopIdCol As Integer = 0 To 3
            If (lCopySrc(loopIdCol) = lCopyCode(loopIdCol)) Then
                lCopySrc(loopIdCol) = EColor.Aucune
                lCopyCode(loopIdCol) = EColor.Aucune
                lWellPlaced = lWellPlaced + 1
            End If
        Next loopIdCol

        For loopIdSrc As Integer = 0 To 3
            If lCopySrc(loopIdSrc) <> EColor.Aucune Then
                For loopIdCode As Integer = 0 To 3
                    If (lCopySrc(loopIdSrc) = lCopyCode(loopIdCode)) Then
                        lCopySrc(loopIdSrc) = EColor.Aucune
                        lCopyCode(loopIdCode) = EColor.Aucune
                        lMisplaced = lMisplaced + 1
                        Exit For
                    End If
                Next loopIdCode
            End If
        Next loopIdSrc

        Return New Integer() {lWellPlaced, lMisplaced}
    End Function

    ''' <summary>
    ''' Scores the current picker selection against the hidden code.
    ''' </summary>
    Private Function CtrlColor() As Integer()
        Return Me.CtrlColor(New EColor() {mLstSrc(0).Selected, mLstSrc(1).Selected, mLstSrc(2).Selected, mLstSrc(3).Selected}, mSearchedCode)
    End Function

    Private Sub MnuOptPropositions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptPropositions.Click
        ' The propositions group follows the menu's check state, and the form height is then
        ' fitted to the lowest visible control.
        Me.GPPropositions.Visible = Me.MnuOptPropositions.Checked

        Dim lTmpHeightMaxCtrl As Integer = 0
        For Each lCtrl As Control In Me.Controls
            ' Only visible controls count, so hiding the group lets the form shrink past it.
            If ((lTmpHeightMaxCtrl < (lCtrl.Top + lCtrl.Height)) And (lCtrl.Visible)) Then
                lTmpHeightMaxCtrl = (lCtrl.Top + lCtrl.Height)
            End If
        Next

        ' Changes the height one pixel at a time until the client area ends exactly at that lowest
        ' bottom edge.
        While lTmpHeightMaxCtrl > Me.ClientSize.Height
            Me.Height = Me.Height + 1
        End While

        While lTmpHeightMaxCtrl < Me.ClientSize.Height
            Me.Height = Me.Height - 1
        End While

    End Sub
End Class
