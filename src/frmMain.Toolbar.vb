' Toolbar and button handlers that open a fixed-layout binary roster and copy single player
' records in and out of it. Opening a file picks the offsets for the chosen format and keeps one
' FileStream open with a BinaryReader and a BinaryWriter on it. It then fills the player lists and
' the country filter combo and hooks up that combo's events. Export and import use that shared
' stream, and both turn the selected list row into a record index, so a roster must be opened
' first.
Imports System
Imports System.IO
Imports System.Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        Dim file As String
        Dim pName(15) As Char
        Dim CurrentPlayer As Integer
        ' The wait cursor stays on while the names are read and is put back once the loop ends.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With OpenFileDialog1
            ' OpenFileDialog1 is also used by import, so Reset clears its filter and file name
            ' first. After a cancel, FileName is therefore empty and the handler leaves at the
            ' check below.
            .Reset()
            .Filter = "Cricket 2007 roster/tournament file|*.ros;*.tmt|PS2 C07 roster file|*.cdf"
            ' Cancel closes the editor only when no roster is open yet.
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                If IsNothing(FS) Then Me.Close()
            End If
            file = .FileName
        End With
        If file = vbNullString Then Exit Sub

        ' Any previously opened roster's reader, writer and stream are closed before the new file
        ' replaces them.
        If Not IsNothing(FS) Then
            BR.Close()
            BW.Close()
            FS.Close()
            FS = Nothing
        End If

        ' FilterIndex 1 covers the .ros and .tmt files, and index 2 covers .cdf. Each gets its own
        ' record start, squad offset and console tag.
        If OpenFileDialog1.FilterIndex = 1 Then
            startoffset = &H2DF04
            consoletype = "PC"
            squadoffset = &H1C
            frmSettings.chkshowpreviews.Show()
        ElseIf OpenFileDialog1.FilterIndex = 2 Then
            startoffset = &H4
            consoletype = "PS2"
            squadoffset = &H69784
            frmSettings.chkshowpreviews.Hide()
        End If

        ' The lists are emptied so names from an earlier file are not added after the new ones.
        cboPlayer.Items.Clear()
        lstplayers.Items.Clear()
        lstmasterlist.Items.Clear()
        MyComboBox.Items.Clear()

        ' The reader and writer wrap the same stream and share its position, so every read and
        ' write seeks first.
        FS = New FileStream(file, FileMode.Open, FileAccess.ReadWrite)
        BR = New BinaryReader(FS, System.Text.ASCIIEncoding.ASCII)
        BW = New BinaryWriter(FS, System.Text.ASCIIEncoding.ASCII)

        ReDim pName(15)

        ' There are 1200 records, each playlen bytes long, with the 16-character name at byte 4.
        ' For example, record 2's name is read at startoffset + 4 + 2 * playlen. Every list gets
        ' one entry per record, so a list index matches a record number.
        For CurrentPlayer = 0 To 1199
            FS.Seek(startoffset + &H4 + (CurrentPlayer * playlen), SeekOrigin.Begin)
            pName = BR.ReadChars(16)
            Me.cboPlayer.Items.Add(Convert.ToString(pName))
            Me.lstplayers.Items.Add(Convert.ToString(pName))
            Me.lstmasterlist.Items.Add(Convert.ToString(pName))
        Next
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MyComboBox.ImageList = Me.ImageList1
        ' The number is passed as an image index into ImageList1. Both "All" entries use -1.
        MyComboBox.Items.Add(New ComboBoxIconItem("All", -1))
        MyComboBox.Items.Add(New ComboBoxIconItem("Australia", 0))
        MyComboBox.Items.Add(New ComboBoxIconItem("Bangladesh", 1))
        MyComboBox.Items.Add(New ComboBoxIconItem("Canada", 2))
        MyComboBox.Items.Add(New ComboBoxIconItem("England", 3))
        MyComboBox.Items.Add(New ComboBoxIconItem("India", 4))
        MyComboBox.Items.Add(New ComboBoxIconItem("Kenya", 5))
        MyComboBox.Items.Add(New ComboBoxIconItem("Namibia", 6))
        MyComboBox.Items.Add(New ComboBoxIconItem("Netherlands", 7))
        MyComboBox.Items.Add(New ComboBoxIconItem("New Zealand", 8))
        MyComboBox.Items.Add(New ComboBoxIconItem("Pakistan", 9))
        MyComboBox.Items.Add(New ComboBoxIconItem("South Africa", 10))
        MyComboBox.Items.Add(New ComboBoxIconItem("Scotland", 11))
        MyComboBox.Items.Add(New ComboBoxIconItem("Sri Lanka", 12))
        MyComboBox.Items.Add(New ComboBoxIconItem("USA", 13))
        MyComboBox.Items.Add(New ComboBoxIconItem("West Indies", 14))
        MyComboBox.Items.Add(New ComboBoxIconItem("Zimbabwe", 15))
        MyComboBox.Items.Add(New ComboBoxIconItem("Ireland", 16))
        MyComboBox.Items.Add(New ComboBoxIconItem("Bermuda", 17))
        MyComboBox.Items.Add(New ComboBoxIconItem("All with spaces", -1))

        Me.Controls.Add(MyComboBox)
        With MyComboBox
            .Top = 29
            .Left = 225
            .Height = 21
            .Width = 105
        End With
        ' The handlers are removed before being added. Without this, each reopen would attach them
        ' again and one click would run them several times.
        RemoveHandler MyComboBox.Click, AddressOf MyComboBox_ClickEvent
        RemoveHandler MyComboBox.SelectedIndexChanged, AddressOf MyComboBox_SelectedIndexChanged
        AddHandler MyComboBox.Click, New EventHandler(AddressOf MyComboBox_ClickEvent)
        AddHandler MyComboBox.SelectedIndexChanged, New EventHandler(AddressOf MyComboBox_SelectedIndexChanged)
        ' The items were cleared above, so setting index 0 here raises SelectedIndexChanged
        ' through the handler that was just attached. This runs after squadchangerload.
        cboPlayer.SelectedIndex = 0
        cboattribute.SelectedIndex = 0
        cbochoice.SelectedIndex = 0
        squadchangerload()
        MyComboBox.SelectedIndex = 0

        ' Only the file name, without its folder, is shown in the status strip.
        tssopenfile.Text = IO.Path.GetFileName(file)

    End Sub

    ''' <summary>
    ''' The running product version is passed as a query parameter.
    ''' </summary>
    Private Sub CheckUpdateToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckUpdateToolStripButton.Click
        System.Diagnostics.Process.Start("http://updates.example/playereditor07/update.php?version=" & Application.ProductVersion)
    End Sub

    Private Sub AboutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripButton.Click
        MsgBox("Player Editor for C07. Version " & Application.ProductVersion & vbNewLine & Space(7) & vbNewLine & vbNewLine + "Editor by Jan Example with help from Sam Sample" & vbNewLine + "Further Developed by Alex 'Builder' Demo", MsgBoxStyle.Information)
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        System.Diagnostics.Process.Start("http://forum.example/playereditor07/help")
    End Sub

    ''' <summary>
    ''' strAppPath is joined directly to the file name. Any failure to start the file is reported as
    ''' a missing readme.
    ''' </summary>
    Private Sub LaunchReadMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchReadMe.Click

        Try
            System.Diagnostics.Process.Start(strAppPath + "readme.htm")
        Catch ex As Exception
            MsgBox("Readme not found." + vbNewLine + "Make sure it is in the same directory as the editor.", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub cmdexportplayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdexportplayer.Click
        Dim newfile As BinaryWriter
        Dim playbytes() As Byte
        ReDim playbytes(359)
        Dim filechooser As DialogResult
        With SaveFileDialog1
            .Reset()
            .Filter = "Cricket 2007 Player File| *.plr"
            .Title = "Select where you want to save"
            filechooser = .ShowDialog
        End With
        ' Only Cancel stops the export.
        If filechooser = Windows.Forms.DialogResult.Cancel Then Exit Sub
        newfile = New BinaryWriter(New FileStream(SaveFileDialog1.FileName, FileMode.Create, FileAccess.Write))

        ' The selected row in the filtered list picks the same row in cbofilterids. Its text is
        ' then looked up exactly in cboplayerid to get the absolute record number. For example, if
        ' row 3's id is entry 250 there, the record starts at startoffset + 250 * playlen.
        cbofilterids.SelectedIndex = lstplayers.SelectedIndex
        absoluteindex = cboplayerid.FindStringExact(cbofilterids.Text)

        ' Export copies the whole record from its first byte, playlen bytes in all.
        FS.Seek(startoffset + (absoluteindex * playlen), SeekOrigin.Begin)
        playbytes = BR.ReadBytes(playlen)
        newfile.Write(playbytes)
        newfile.Close()
        newfile = Nothing
        MsgBox("Sucessfully Exported", MsgBoxStyle.Information)

    End Sub

    Private Sub cmdimportplayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdimportplayer.Click
        Dim filechooser As DialogResult
        With OpenFileDialog1
            .Reset()
            .Filter = "Cricket 2007 player file|*.plr"
            filechooser = .ShowDialog
        End With
        If filechooser = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim playbytes(359) As Byte
        Dim pName(15) As Char
        Dim ImportedPlayer As BinaryReader
        ImportedPlayer = New BinaryReader(New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read))
        ' A .plr file keeps its name at byte 4, the same place as in a roster record. Only the
        ' name is read before the user confirms.
        ImportedPlayer.BaseStream.Seek(&H4, SeekOrigin.Begin)
        pName = ImportedPlayer.ReadChars(16)

        Dim ImportedPlayerName As String
        Dim CurrentPlayerName As String
        ImportedPlayerName = TrimPlayerName(pName)
        CurrentPlayerName = TrimPlayerName(Me.lstplayers.Text)
        cboPlayer.SelectedIndex = lstplayers.SelectedIndex
        ' Answering No closes the source file and leaves the roster untouched.
        If DialogResult.No = MessageBox.Show("Are you sure that you want to replace " + CurrentPlayerName + " with " + ImportedPlayerName, "Import", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
            ImportedPlayer.Close()
            ImportedPlayer = Nothing
            Exit Sub
        End If

        Dim playnumber As Integer
        cbofilterids.SelectedIndex = lstplayers.SelectedIndex
        absoluteindex = cboplayerid.FindStringExact(cbofilterids.Text)

        ' The source and the target both skip their first 2 bytes, so the record's first two bytes
        ' keep their roster values. Up to 359 bytes are then written over the rest of the record.
        ImportedPlayer.BaseStream.Seek(2, SeekOrigin.Begin)
        FS.Seek(startoffset + (absoluteindex * playlen) + 2, SeekOrigin.Begin)
        playbytes = ImportedPlayer.ReadBytes(359)
        BW.Write(playbytes)
        ImportedPlayer.Close()
        ImportedPlayer = Nothing
        ' Setting the index to -1 and back forces SelectedIndexChanged to run again, so the list
        ' is rebuilt with the imported name.
        playnumber = MyComboBox.SelectedIndex
        MyComboBox.SelectedIndex = -1
        MyComboBox.SelectedIndex = playnumber

        MsgBox("Sucessfully Replaced", MsgBoxStyle.Information)
    End Sub

    Private Sub cboPlayer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPlayer.LostFocus
        lstautocomplete.Hide()
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Save on the form runs the same code as the toolbar's Save button.
        Me.SaveToolStripButton.PerformClick()
    End Sub

    Private Sub txtPlayer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayer.TextChanged
        ' FindString gives -1 when no entry starts with the typed text, which clears the list
        ' selection. Errors are skipped.
        On Error Resume Next
        lstplayers.SelectedIndex = lstplayers.FindString(txtPlayer.Text)

    End Sub

    ''' <summary>
    ''' Pressing Escape clears the box. Otherwise the box is filled with the matching list entry,
    ''' and the added tail is selected so the next keystroke replaces it. For example, "Smi" becomes
    ''' "Smithers" with 5 characters selected from position 3.
    ''' </summary>
    Private Sub txtPlayer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPlayer.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            txtPlayer.Text = vbNullString
            Exit Sub
        End If
        Dim oldtext As String = txtPlayer.Text
        ' Setting Text raises TextChanged again, which repeats the list lookup with the completed
        ' name.
        txtPlayer.Text = lstplayers.Text

        txtPlayer.Select(oldtext.Length, txtPlayer.Text.Length - oldtext.Length)
    End Sub

End Class
