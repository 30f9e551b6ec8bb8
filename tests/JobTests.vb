' One test for each job of the editor (shared/JOBS.md), driven through its window.
Imports System.Xml
Imports PlayerEditor

Module JobTests
    Public Sub Job01_FirstRunAsksForPathsAndSavesThem()
        Answer(Click("Yes"), PickFolder(Game), PickFile(ExeDir & "impbig.exe"), PickFile(Game & "sample.ros"))
        Dim editor As frmMain = Open()
        Check(editor.Visible, "the main window is open")
        Dim doc As New XmlDocument
        doc.Load(ExeDir & "bats.xml")
        Check(doc.SelectSingleNode("/PlayerEditor/Settings/C07Path").InnerText.StartsWith(Game), "C07Path saved")
        Same(ExeDir & "impbig.exe", doc.SelectSingleNode("/PlayerEditor/Settings/ImpBigPath").InnerText, "ImpBigPath saved")
        Same(4, editor.lstbatfsh.Items.Count, "bats listed")
        Same(111, editor.lstfaceid.Items.Count, "faces listed")
    End Sub

    Public Sub Job02_OpenPS2Roster()
        Dim editor As frmMain = Start("sample.cdf")
        Same(1200, editor.lstmasterlist.Items.Count, "players")
        Same(40, editor.cboPlayer.Items.Count, "players with a nationality")
        Same("Abel A", TrimPlayerName(editor.cboPlayer.Items(0)), "first player")
        Same(63, editor.cboteams.Items.Count, "teams")
        Same("sample.cdf", editor.tssopenfile.Text, "status bar")
    End Sub

    Public Sub Job03_ViewPlayerFillsEveryTab()
        Dim editor As frmMain = Start()
        editor.cboPlayer.SelectedIndex = 5
        Dim r() As Byte = Record(5)
        Same("Fraser A", editor.txtplayernametoedit.Text.TrimEnd(ControlChars.NullChar), "name")
        Same(r(348) & "/" & r(349) + 1 & "/" & 1900 + r(350), editor.txtdobday.Text & "/" & editor.txtdobmonth.Text & "/" & editor.txtdobyear.Text, "birth date")
        Same("Kenyan", editor.cbonationality.Text, "nationality")
        Same(scaleup(BitConverter.ToUInt32(r, 100) Mod 64), editor.tkbConcentration.Value, "concentration")
        Same(scaleup(BitConverter.ToUInt16(r, 128) Mod 64), editor.tkbstamina.Value, "stamina")
        Same(BitConverter.ToUInt16(r, 2), commentarynamestosave_module(), "commentary name")
        Same("Inswinger", editor.lblbowldelivery1.Text, "deliveries of a Right Medium bowler")
        Same(r(211), editor.updBat.Value, "bat")
        Same(6, editor.updFace.Value, "face")
        Same(BitConverter.ToInt16(r, 20), editor.txtBatInnings.Text, "Test innings")
        Dim radios() As String = {"radioButton1", "radioButton2", "radioButton3", "radioButton4"}
        Check(CType(Hidden(editor, radios(editor.cboheadwear.SelectedIndex)), RadioButton).Checked, "headwear radio in step")
    End Sub

    Public Sub Job04_FindPlayerByTyping()
        Dim editor As frmMain = Start()
        editor.cboPlayer.Text = "Gil"
        Key(editor.cboPlayer, Keys.L)
        Same(2, editor.lstautocomplete.Items.Count, "matches listed")
        Key(editor.cboPlayer, Keys.Down)
        Key(editor.cboPlayer, Keys.Down)
        Same("Gill B", editor.txtplayernametoedit.Text.TrimEnd(ControlChars.NullChar), "arrow picks the second match")
        editor.txtPlayer.Text = "Sha"
        Same("Shaw A", TrimPlayerName(editor.lstplayers.Text), "import/export box selects the first match")
        Key(editor.txtPlayer, Keys.Escape)
        Same("", editor.txtPlayer.Text, "Escape clears")
    End Sub

    Public Sub Job05_FilterByNationality()
        Dim editor As frmMain = Start()
        Dim flags As ComboIcon = CType(Hidden(editor, "MyComboBox"), ComboIcon)
        Dim list As ListBoxIcon = CType(Hidden(editor, "MyListBox"), ListBoxIcon)
        flags.SelectedIndex = 5
        Same(2, editor.lstplayers.Items.Count, "Indian players")
        Same("Ennis A", TrimPlayerName(editor.cboPlayer.Text), "first Indian player")
        Same(4, CType(list.Items(1), ListBoxIconItem).ImageIndex, "flag beside the name")
        flags.SelectedIndex = 19
        Same(1200, list.Items.Count, "all with spaces")
    End Sub

    Public Sub Job08_ExportPlayer()
        Dim editor As frmMain = Start()
        ShowTab(editor.TabPage3)
        editor.lstplayers.SelectedIndex = 3
        Answer(PickFile(Game & "dunn.plr"), Click("OK"))
        editor.cmdexportplayer.PerformClick()
        Same(Convert.ToBase64String(Record(3)), Convert.ToBase64String(File.ReadAllBytes(Game & "dunn.plr")), "exported record")
    End Sub

    Public Sub Job09_ImportPlayer()
        Dim editor As frmMain = Start()
        Dim plr() As Byte = Record(7)
        File.WriteAllBytes(Game & "hart.plr", plr)
        ShowTab(editor.TabPage3)
        editor.lstplayers.SelectedIndex = 2
        Answer(PickFile(Game & "hart.plr"), Click("Yes"), Click("OK"))
        editor.cmdimportplayer.PerformClick()
        Dim r() As Byte = Record(2)
        Same(Convert.ToBase64String(plr, 2, 358), Convert.ToBase64String(r, 2, 358), "record replaced after its ID")
        Same(3, BitConverter.ToInt16(r, 0), "ID kept")
        Same("Hart A", TrimPlayerName(editor.lstplayers.Items(2)), "list shows the new name")
    End Sub

    Public Sub Job06_SavePlayerAndReopen()
        Dim editor As frmMain = Start()
        editor.cboPlayer.SelectedIndex = 4
        editor.txtplayernametoedit.Text = "Newname"
        editor.tkbAttack.Value = 40
        editor.txtdobday.Text = "12"
        editor.cbonationality.SelectedIndex = 3
        editor.chkshades.Checked = Not editor.chkshades.Checked
        Dim shades As Boolean = editor.chkshades.Checked
        editor.chkbowldelivery3.Checked = Not editor.chkbowldelivery3.Checked
        Dim delivery As Boolean = editor.chkbowldelivery3.Checked
        editor.cbocommentary.SelectedIndex = 100
        editor.txtBatInnings.Text = "77"
        editor.SaveToolStripButton.PerformClick()
        Same("Newname", TrimPlayerName(editor.lstplayers.Items(4)), "rename refreshes the lists")
        editor = Reopen()
        editor.cboPlayer.SelectedIndex = 4
        Same("Newname", TrimPlayerName(editor.txtplayernametoedit.Text), "name")
        Same(40, editor.tkbAttack.Value, "attack")
        Same("12", editor.txtdobday.Text, "birth day")
        Same(3, editor.cbonationality.SelectedIndex, "nationality")
        Same(shades, editor.chkshades.Checked, "shades")
        Same(delivery, editor.chkbowldelivery3.Checked, "delivery")
        Same(100, editor.cbocommentary.SelectedIndex, "commentary name")
        Same("77", editor.txtBatInnings.Text, "Test innings")
    End Sub
End Module
