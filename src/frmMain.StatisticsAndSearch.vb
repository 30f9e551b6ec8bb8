' Copies the statistics text boxes into one PlayerStatistics entry and runs a type-ahead list
' under cboPlayer. Typing fills lstautocomplete with the players whose names start with the typed
' text, and stores each match's cboPlayer index at the same position in cboAutoComplete. Arrow
' keys move through that list, and choosing an entry selects the stored index in cboPlayer, so the
' two lists must stay in step.
Imports System.Resources
Imports Microsoft.VisualBasic.Devices
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each text box value is converted implicitly to its field's type, so non-numeric text raises
    ''' an error here. bStats is used directly as the PlayerStatistics index.
    ''' </summary>
    Private Sub AssignStats(ByVal bStats As Byte)
        Dim i As Integer = bStats
        PlayerStatistics(i).bBatFifties = txtBatFifties.Text
        PlayerStatistics(i).bBatHundreds = txtBatHundreds.Text
        PlayerStatistics(i).dblBatAverage = txtBatAverage.Text
        PlayerStatistics(i).dblBowlAverage = txtBowlAverage.Text
        PlayerStatistics(i).dblBowlEconomy = txtBowlEconomy.Text
        PlayerStatistics(i).dblBowlSR = txtBowlSR.Text
        PlayerStatistics(i).intBatMatches = txtBatMatches.Text
        PlayerStatistics(i).intBowl5wi = txtBowl5wi.Text
        PlayerStatistics(i).bBowlBBIRuns = txtBowlBBIRuns.Text
        PlayerStatistics(i).intBowlBBIwickets = txtBowlBBIWickets.Text
        PlayerStatistics(i).intBowlMaidens = txtBowlMaidens.Text
        PlayerStatistics(i).sBatHS = txtBatHighScore.Text
        PlayerStatistics(i).shtBatCatches = txtBatCatches.Text
        PlayerStatistics(i).shtBatInnings = txtBatInnings.Text
        PlayerStatistics(i).shtBatNotOuts = txtBatNotOuts.Text
        If blnshowovers = True Then
            PlayerStatistics(i).shtBowlOvers = txtBowlOvers.Text
        ElseIf blnshowovers = False Then
            ' Here the box holds balls, converted to whole overs. Example: 27 balls gives 4.
            PlayerStatistics(i).shtBowlOvers = Int(txtBowlOvers.Text / 6)
        End If
        PlayerStatistics(i).shtBowlWickets = txtBowlWickets.Text
        PlayerStatistics(i).shtBowlRunsConceded = txtBowlRunsConceded.Text
        PlayerStatistics(i).uintBatRunsScored = txtBatRunsScored.Text
        PlayerStatistics(i).intRemainder1 = txtremainder1.Text
        PlayerStatistics(i).intRemainder2 = txtremainder2.Text
        PlayerStatistics(i).intRemainder3 = txtremainder3.Text
        PlayerStatistics(i).intRemainder4 = txtremainder4.Text
        PlayerStatistics(i).intRemainder5 = txtremainder5.Text
    End Sub

    Private Sub lstautocomplete_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstautocomplete.LostFocus
        lstautocomplete.Hide()
    End Sub

    Private Sub lstautocomplete_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstautocomplete.SelectedIndexChanged
        ' Reads the cboPlayer index stored at the same position in cboAutoComplete.
        cboPlayer.SelectedIndex = cboAutoComplete.Items(lstautocomplete.SelectedIndex)
    End Sub

    Private Sub cboPlayer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayer.KeyDown
        ' Stops the combo box from changing its own selection on arrow keys, because KeyUp moves
        ' the list instead.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.Handled = True
        End If
        lstautocomplete.Show()
    End Sub

    Private Sub cboPlayer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayer.KeyUp
        ' Any error, such as an out-of-range index when the list is empty, is skipped and
        ' execution continues.
        On Error Resume Next
        Dim curPos As Short
        Dim tmp As Object
        curPos = lstautocomplete.SelectedIndex
        If e.KeyCode = Keys.Up Then
            ' Selection wraps around. With 3 items, Up at 0 goes to 2 and Down at 2 goes to 0.
            If curPos = 0 Then curPos = lstautocomplete.Items.Count
            lstautocomplete.SelectedIndex = curPos - 1
        ElseIf e.KeyCode = Keys.Down Then
            If curPos = lstautocomplete.Items.Count - 1 Then curPos = -1
            lstautocomplete.SelectedIndex = curPos + 1
        End If
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.Handled = True
            cboPlayer.Text = lstautocomplete.Text
            Exit Sub
        End If
        lstautocomplete.Items.Clear()
        cboAutoComplete.Items.Clear()
        ' Empty text leaves both lists cleared.
        If Len(cboPlayer.Text) < 1 Then Exit Sub

        curPos = cboPlayer.FindString(cboPlayer.Text)
        Dim i As Short = curPos - 1
        ' FindString searches after the given index and wraps back to the top. The loop stops on
        ' -1 or when a found index is not past the previous one. Example: matches at 2 and 5 are
        ' added, then the search wraps to 2, and since 5 >= 2 the loop ends.
        Do Until curPos = -1 Or i >= curPos
            tmp = cboPlayer.Items.Item(curPos)
            lstautocomplete.Items.Add(tmp)
            cboAutoComplete.Items.Add(curPos)
            i = curPos
            curPos = cboPlayer.FindString(cboPlayer.Text, curPos)
        Loop
    End Sub
End Class
