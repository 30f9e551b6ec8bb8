' One test for each job of the editor (shared/JOBS.md), driven through its window.
Imports PlayerEditor

Module JobTests
    Public Sub Job01_FirstRunAsksForPathsAndSavesThem()
        ' Replies follow the order of the first-run prompts: a Yes, the game folder, impbig.exe,
        ' then the roster to open.
        Answer(Click("Yes"), PickFolder(Game), PickFile(ExeDir & "impbig.exe"), PickFile(Game & "sample.ros"))
        Dim editor As frmMain = Open()
        Check(editor.Visible, "the main window is open")
        Check(Setting("C07Path").StartsWith(Game), "C07Path saved")
        Same(ExeDir & "impbig.exe", Setting("ImpBigPath"), "ImpBigPath saved")
        ' The counts of 4 bats and 111 faces depend on what the sample game folder holds.
        Same(4, editor.lstbatfsh.Items.Count, "bats listed")
        Same(111, editor.lstfaceid.Items.Count, "faces listed")
    End Sub

    Public Sub Job02_OpenPS2Roster()
        Dim editor As frmMain = Start("sample.cdf")
        ' The master list keeps all 1200 records. cboPlayer holds only the 40 with a nationality,
        ' so the gap between the two counts is the empty records.
        Same(1200, editor.lstmasterlist.Items.Count, "players")
        Same(40, editor.cboPlayer.Items.Count, "players with a nationality")
        Same("Abel A", TrimPlayerName(editor.cboPlayer.Items(0)), "first player")
        Same(63, editor.cboteams.Items.Count, "teams")
        Same("sample.cdf", editor.tssopenfile.Text, "status bar")
    End Sub

    Public Sub Job03_ViewPlayerFillsEveryTab()
        Dim editor As frmMain = Start()
        editor.cboPlayer.SelectedIndex = 5
        ' The expected values are read from the stored bytes of record 5, not from the form.
        Dim r() As Byte = Record(5)
        Same("Fraser A", editor.txtplayernametoedit.Text.TrimEnd(ControlChars.NullChar), "name")
        ' In VB, + binds tighter than &, so the month is r(349)+1 and the year is 1900+r(350).
        ' Stored bytes 12, 0 and 85 must show as 12/1/1985.
        Same(r(348) & "/" & r(349) + 1 & "/" & 1900 + r(350), editor.txtdobday.Text & "/" & editor.txtdobmonth.Text & "/" & editor.txtdobyear.Text, "birth date")
        Same("Kenyan", editor.cbonationality.Text, "nationality")
        ' Concentration is the low 6 bits of the 32-bit word at offset 100, and stamina the low 6
        ' bits of the 16-bit word at 128. Both go through scaleup before they are compared with
        ' the trackbars.
        Same(scaleup(BitConverter.ToUInt32(r, 100) Mod 64), editor.tkbConcentration.Value, "concentration")
        Same(scaleup(BitConverter.ToUInt16(r, 128) Mod 64), editor.tkbstamina.Value, "stamina")
        ' The commentary code is the 16-bit word at offset 2, right after the 2-byte ID at offset
        ' 0.
        Same(BitConverter.ToUInt16(r, 2), commentarynamestosave_module(), "commentary name")
        Same("Inswinger", editor.lblbowldelivery1.Text, "deliveries of a Right Medium bowler")
        Same(r(211), editor.updBat.Value, "bat")
        Same(6, editor.updFace.Value, "face")
        Same(BitConverter.ToInt16(r, 20), editor.txtBatInnings.Text, "Test innings")
        ' The four hidden radio buttons follow cboheadwear by position, so headwear index 2 must
        ' leave radioButton3 checked.
        Dim radios() As String = {"radioButton1", "radioButton2", "radioButton3", "radioButton4"}
        Check(CType(Hidden(editor, radios(editor.cboheadwear.SelectedIndex)), RadioButton).Checked, "headwear radio in step")
    End Sub

    Public Sub Job04_FindPlayerByTyping()
        Dim editor As frmMain = Start()
        ' Text is set directly and only the last letter goes through Key, so the match list is
        ' built from the keystroke on top of "Gil".
        editor.cboPlayer.Text = "Gil"
        Key(editor.cboPlayer, Keys.L)
        Same(2, editor.lstautocomplete.Items.Count, "matches listed")
        ' Two Down presses land on the second of the two matches, and the name box follows the
        ' highlighted entry.
        Key(editor.cboPlayer, Keys.Down)
        Key(editor.cboPlayer, Keys.Down)
        Same("Gill B", editor.txtplayernametoedit.Text.TrimEnd(ControlChars.NullChar), "arrow picks the second match")
        ' Unlike cboPlayer, the import/export box picks its match on a text change alone, with no
        ' key press.
        editor.txtPlayer.Text = "Sha"
        Same("Shaw A", TrimPlayerName(editor.lstplayers.Text), "import/export box selects the first match")
        Key(editor.txtPlayer, Keys.Escape)
        Same("", editor.txtPlayer.Text, "Escape clears")
    End Sub

    Public Sub Job05_FilterByNationality()
        Dim editor As frmMain = Start()
        Dim flags As ComboIcon = CType(Hidden(editor, "MyComboBox"), ComboIcon)
        Dim list As ListBoxIcon = CType(Hidden(editor, "MyListBox"), ListBoxIcon)
        ' Flag index 5 filters to the Indian players, and the player combo follows the filter to
        ' the first of them.
        flags.SelectedIndex = 5
        Same(2, editor.lstplayers.Items.Count, "Indian players")
        Same("Ennis A", TrimPlayerName(editor.cboPlayer.Text), "first Indian player")
        Same(4, CType(list.Items(1), ListBoxIconItem).ImageIndex, "flag beside the name")
        ' Index 19 lists every record, empty ones included, so the count equals the master list's
        ' 1200 rather than the 40 of the default view.
        flags.SelectedIndex = 19
        Same(1200, list.Items.Count, "all with spaces")
    End Sub

    Public Sub Job08_ExportPlayer()
        Dim editor As frmMain = Start()
        ShowTab(editor.TabPage3)
        editor.lstplayers.SelectedIndex = 3
        Answer(PickFile(Game & "dunn.plr"), Click("OK"))
        editor.cmdexportplayer.PerformClick()
        ' Both sides go through Base64 so that one string compare covers every byte of the .plr
        ' against record 3.
        Same(Convert.ToBase64String(Record(3)), Convert.ToBase64String(File.ReadAllBytes(Game & "dunn.plr")), "exported record")
    End Sub

    Public Sub Job09_ImportPlayer()
        Dim editor As frmMain = Start()
        Dim plr() As Byte = Record(7)
        ' Record 7 is written out as a .plr and imported over record 2, which must then hold
        ' record 7's bytes apart from its own ID.
        File.WriteAllBytes(Game & "hart.plr", plr)
        ShowTab(editor.TabPage3)
        editor.lstplayers.SelectedIndex = 2
        Answer(PickFile(Game & "hart.plr"), Click("Yes"), Click("OK"))
        editor.cmdimportplayer.PerformClick()
        Dim r() As Byte = Record(2)
        ' Bytes 2 to 359 (358 bytes) are compared, which skips the 2-byte ID at offset 0.
        Same(Convert.ToBase64String(plr, 2, 358), Convert.ToBase64String(r, 2, 358), "record replaced after its ID")
        ' Record 2 keeps ID 3, so in the sample roster each ID is one above its record index.
        Same(3, BitConverter.ToInt16(r, 0), "ID kept")
        Same("Hart A", TrimPlayerName(editor.lstplayers.Items(2)), "list shows the new name")
    End Sub

    Public Sub Job06_SavePlayerAndReopen()
        Dim editor As frmMain = Start()
        editor.cboPlayer.SelectedIndex = 4
        ' One field from each tab is changed, so a single save and reopen covers name, skills,
        ' birth date, nationality, kit, deliveries, commentary and statistics.
        editor.txtplayernametoedit.Text = "Newname"
        editor.tkbAttack.Value = 40
        editor.txtdobday.Text = "12"
        editor.cbonationality.SelectedIndex = 3
        ' The checkboxes are toggled rather than set, so the saved state differs from the stored
        ' one whatever that was. The new state is kept for the check after reopening.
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
        ' r is taken before a Test matches value of 2000 is saved and rejected. OK dismisses the
        ' error, and bytes 100 to 359 must still match the snapshot.
        Dim r() As Byte = Record(4)
        CType(Hidden(editor, "txtBatMatches"), TextBox).Text = "2000"
        Answer(Click("OK"))
        editor.SaveToolStripButton.PerformClick()
        Check(Record(4).Skip(100).SequenceEqual(r.Skip(100)), "a statistics error leaves skills, name and face in place")
    End Sub

    Public Sub Job07_StatisticsModesInBalls()
        ' overs:=False starts the editor in balls mode. Statistics mode index 2 is first-class.
        Dim editor As frmMain = Start(overs:=False)
        editor.cboPlayer.SelectedIndex = 1
        editor.cboStatisticsMode.SelectedIndex = 2
        Dim r() As Byte = Record(1)
        ' First-class innings and not-outs are the 16-bit words at offsets 60 and 62.
        Dim innings As Integer = BitConverter.ToInt16(r, 60), notouts As Integer = BitConverter.ToInt16(r, 62)
        Same(innings, editor.txtBatInnings.Text, "FC innings")
        ' Overs stored at offset 64 are shown as balls, six to an over, so 12 overs show as 72.
        Same(BitConverter.ToInt16(r, 64) * 6, CType(Hidden(editor, "txtBowlOvers"), TextBox).Text, "FC bowling in balls")
        ' The average divides the runs at offset 70 by innings minus not-outs. For example, 450
        ' runs over 10 innings with 1 not out gives 50.00.
        Same(Format(BitConverter.ToUInt16(r, 70) / (innings - notouts), "###0.00"), CType(Hidden(editor, "txtBatAverage"), TextBox).Text, "FC batting average")
        Same("Balls", CType(Hidden(editor, "lbloversballs"), Label).Text, "bowling label")
        ' Only whole overs are stored: 35 \ 6 = 5, which reads back as 5 × 6 = 30 balls, and the
        ' spare 5 balls are lost.
        CType(Hidden(editor, "txtBowlOvers"), TextBox).Text = "35"
        editor.SaveToolStripButton.PerformClick()
        editor = Reopen()
        editor.cboPlayer.SelectedIndex = 1
        editor.cboStatisticsMode.SelectedIndex = 2
        Same("30", CType(Hidden(editor, "txtBowlOvers"), TextBox).Text, "35 balls keep the 5 whole overs")
    End Sub

    Public Sub Job10_EditSquad()
        Dim editor As frmMain = Start()
        ShowTab(editor.TabPage10)
        editor.cboteams.SelectedIndex = 2
        ' Team 2's stored squad holds IDs 3 to 22 in order.
        Same("3,4,5,6,7,8,9,10,11,12,13,14,15,16,17,18,19,20,21,22", Squad(2), "squad as stored")
        editor.lstteamplayers.SelectedIndex = 1
        ' Removing list index 1 (ID 4) drops the count to 19/20.
        editor.btnout.PerformClick()
        Same("19/20", editor.lblsquadnumber.Text, "player removed")
        ' Icon-list index 29 is the player with ID 30, who ends up in the emptied second slot.
        CType(Hidden(editor, "MyListBox"), ListBoxIcon).SelectedIndex = 29
        editor.btnin.PerformClick()
        Same("20/20", editor.lblsquadnumber.Text, "player added")
        editor.lstteamplayers.SelectedIndex = 5
        ' Moving index 5 up swaps it with index 4, so IDs 7 and 8 trade places, giving
        ' ...,6,8,7,... in the written squad.
        editor.btnup.PerformClick()
        editor.cbocaptain.SelectedIndex = 2
        editor.lstteamplayers.SelectedIndex = 0
        editor.updplayernumber.Value = 99
        editor.SaveToolStripButton.PerformClick()
        Same("3,30,5,6,8,7,9,10,11,12,13,14,15,16,17,18,19,20,21,22", Squad(2), "squad written")
        editor = Reopen()
        ShowTab(editor.TabPage10)
        editor.cboteams.SelectedIndex = 2
        Same("Ennis A", TrimPlayerName(editor.cbocaptain.Text), "captain")
        Same(99, editor.updplayernumber.Value, "shirt number")
    End Sub

    Public Sub Job11_RenameTeam()
        Dim editor As frmMain = Start()
        ShowTab(editor.TabPage10)
        editor.cboteams.SelectedIndex = 4
        ' textBox7, textBox8 and textBox9 hold the full name, short name and abbreviation, as the
        ' checks after reopening show.
        CType(Hidden(editor, "textBox7"), TextBox).Text = "Renamed Eleven"
        CType(Hidden(editor, "textBox8"), TextBox).Text = "Renamed"
        CType(Hidden(editor, "textBox9"), TextBox).Text = "REN"
        editor.SaveToolStripButton.PerformClick()
        editor = Reopen()
        Same("Renamed Eleven", TrimPlayerName(editor.cboteams.Items(4)), "team list")
        editor.cboteams.SelectedIndex = 4
        Same("Renamed/REN", TrimPlayerName(CType(Hidden(editor, "textBox8"), TextBox).Text) & "/" & CType(Hidden(editor, "textBox9"), TextBox).Text, "short name and abbreviation")
    End Sub

    Public Sub Job12_ExportSquad()
        Dim editor As frmMain = Start()
        ShowTab(editor.TabPage10)
        editor.cboteams.SelectedIndex = 1
        Answer(PickFile(Game & "team.lst"), Click("OK"))
        editor.btnteamexport.PerformClick()
        Dim lst() As Byte = File.ReadAllBytes(Game & "team.lst")
        ' The squad file is 48 bytes with a 16-bit ID per slot, and the second slot at offset 2
        ' holds ID 3.
        Same(48, lst.Length, "squad file length")
        Same(3, BitConverter.ToInt16(lst, 2), "second player")
    End Sub

    Public Sub Job13_ImportSquad()
        Dim editor As frmMain = Start()
        ShowTab(editor.TabPage10)
        ' lst(47) gives 48 bytes. The loop fills the first 40 with IDs 40 down to 21 in
        ' BitConverter's byte order and leaves the last 8 bytes zero.
        Dim lst(47) As Byte
        For i As Integer = 0 To 19
            BitConverter.GetBytes(CShort(40 - i)).CopyTo(lst, i * 2)
        Next
        File.WriteAllBytes(Game & "team.lst", lst)
        editor.cboteams.SelectedIndex = 6
        Answer(PickFile(Game & "team.lst"), Click("Yes"), Click("OK"))
        editor.btnteamimport.PerformClick()
        Same("40,39,38,37,36,35,34,33,32,31,30,29,28,27,26,25,24,23,22,21", Squad(6), "squad replaced")
        Same("Todd B", TrimPlayerName(editor.lstteamplayers.Items(0)), "squad list")
    End Sub

    Public Sub Job14_MultipleAbilityChangerSetsAll()
        Dim editor As frmMain = Start()
        ' Attribute index 2 is the second 6-bit field of the word at offset 100, read as (value \
        ' 64) Mod 64. Choice index 0 sets that field outright.
        editor.cboattribute.SelectedIndex = 2
        editor.cbochoice.SelectedIndex = 0
        editor.updvalue.Value = 50
        Answer(Click("OK"))
        editor.SaveToolStripButton.PerformClick()
        ' The records sampled reach past the 40 named players to record 600, so the change must
        ' apply across the roster, not only to the listed players.
        For Each i As Integer In New Integer() {0, 17, 39, 600}
            Same(scaledown(50), (BitConverter.ToUInt32(Record(i), 100) \ 64) Mod 64, "attack of record " & i)
        Next
        editor.cboattribute.SelectedIndex = 2
        editor.updvalue.Value = 10
        Answer(Click("Cancel"))
        editor.SaveToolStripButton.PerformClick()
        ' Cancel on the second run must leave the 50 written by the first.
        Same(scaledown(50), (BitConverter.ToUInt32(Record(0), 100) \ 64) Mod 64, "Cancel leaves the attack")
    End Sub

    Public Sub Job15_SettingsSavedOnOk()
        Dim editor As frmMain = Start()
        editor.btnsettings.PerformClick()
        Dim settings As frmSettings = Global.PlayerEditor.My.MyProject.Forms.frmSettings
        settings.chkshowpreviews.Checked = True
        ' Choosing balls stores Overs as False, and the main form's bowling label switches to
        ' Balls at once.
        settings.rbnshowballs.Checked = True
        settings.btnok.PerformClick()
        Same("True/False", Setting("Preview") & "/" & Setting("Overs"), "settings saved")
        Same("Balls", CType(Hidden(editor, "lbloversballs"), Label).Text, "bowling label")
        editor.btnsettings.PerformClick()
        settings = Global.PlayerEditor.My.MyProject.Forms.frmSettings
        settings.chkshowpreviews.Checked = False
        settings.btncancel.PerformClick()
        Same("True", Setting("Preview"), "Cancel leaves the settings")
    End Sub

    Public Sub Job16_FacePreview()
        Dim editor As frmMain = Start(preview:=True)
        editor.cboPlayer.SelectedIndex = 14
        ' preview:=True turns previews on. The face image is written next to the executable and
        ' checked by its contents as a PNG.
        Check(editor.PicFace.ImageLocation.EndsWith("face.png"), "face shown")
        Same("PNG", PictureKind(ExeDir & "face.png"), "face picture")
    End Sub

    Public Sub Job17_BatPreview()
        Dim editor As frmMain = Start(preview:=True)
        editor.cboPlayer.SelectedIndex = 2
        Check(editor.picbat.ImageLocation.EndsWith("bat.png"), "bat shown")
        Same("PNG", PictureKind(ExeDir & "bat.png"), "bat picture")
        Check(Not File.Exists(ExeDir & "bat.dds"), "fshconv converted the bat, FSHtoDDS was not needed")
        ShowTab(editor.TabPage11)
        ' Picking bat 2 in the bat list and then switching player must not carry the pick over:
        ' player 3 still shows index 3, the last of the four bats.
        CType(Hidden(editor, "_lstBat"), ListBox).SelectedIndex = 2
        ShowTab(editor.TabPage7)
        editor.cboPlayer.SelectedIndex = 3
        Same("Dunn A 3", editor.txtplayernametoedit.Text.TrimEnd(ControlChars.NullChar) & " " & editor.lstbatfsh.SelectedIndex, "the last bat after a pick in the bat list")
    End Sub

    Public Sub Job18_UniqueFaceOnSave()
        Dim editor As frmMain = Start()
        ' Player index 24 has ID 25, so the unique face files are named from the hashes of
        ' players/heads/25 and players/heads/25z.
        editor.cboPlayer.SelectedIndex = 24
        editor.rbnUniqueFace.Checked = True
        editor.cbocpskin.SelectedIndex = 2
        Dim face As String = Game & "41001.big", sunface As String = Game & "41002.big"
        File.WriteAllText(face, "face")
        File.WriteAllText(sunface, "sunface")
        ' The two .big files carry marker text, so each copy can be traced back to the file picked
        ' for it.
        Answer(Click("OK"), PickFile(face), Click("OK"), PickFile(sunface), Click("OK"))
        editor.SaveToolStripButton.PerformClick()
        Same("face", File.ReadAllText(Game & editor.getMD5Hash("players/heads/25") & ".big"), "face copied under the player's name")
        Same("sunface", File.ReadAllText(Game & editor.getMD5Hash("players/heads/25z") & ".big"), "suncream face copied")
        ' Offset 356 holds the face number, which for a unique face becomes the player ID, 25.
        Same(25, BitConverter.ToUInt16(Record(24), 356), "face number is the player's ID")
        Dim doc As New Xml.XmlDocument
        doc.Load(Game & "730eef3fd7726e43de955f21083ab000.xml")
        ' Skin combo index 2 is stored as skin 3 on the XML player entry whose location is 25.
        Same("3", doc.SelectSingleNode("/config/players/player[@location='25']/@skin").Value, "player added with his skin")
    End Sub

    Public Sub Job18_GenericFaceOnSave()
        Dim editor As frmMain = Start()
        editor.cboPlayer.SelectedIndex = 3
        editor.rbnGenericFace.Checked = True
        editor.cbocpskin.SelectedIndex = 1
        editor.SaveToolStripButton.PerformClick()
        Dim face As Integer = BitConverter.ToUInt16(Record(3), 356)
        ' Skin index 1 must give a generic face from 41031 to 41054 inclusive. Only the range is
        ' checked, and the message reports the value found.
        Check(face >= 41031 AndAlso face <= 41054, "an asian generic face, got " & face)
    End Sub

    Public Sub Job19_DeliveriesOfBowlingType()
        Dim editor As frmMain = Start()
        ' The first delivery label follows the bowling type as soon as it changes, with no save.
        editor.cbobowltype.SelectedIndex = 9
        Same("Leg Break", editor.lblbowldelivery1.Text, "leg spinner")
        editor.cbobowltype.SelectedIndex = 0
        Same("Inswinger", editor.lblbowldelivery1.Text, "right fast")
    End Sub

    Public Sub Job20_CommentaryNameSavedAsCode()
        Dim editor As frmMain = Start()
        editor.cboPlayer.SelectedIndex = 3
        ' Combo index 150 saves as code 989, so the combo index and the stored code are different
        ' numbers.
        Same(22, commentarynamestosave_module(), "code shown")
        editor.cbocommentary.SelectedIndex = 150
        editor.SaveToolStripButton.PerformClick()
        Same(989, BitConverter.ToUInt16(Record(3), 2), "code saved")
    End Sub

    Public Sub Job21_AboutBox()
        Dim editor As frmMain = Start()
        Answer(Click("OK"))
        editor.AboutToolStripButton.PerformClick()
        ' Only the start of the last message is checked, so the version number is free to change.
        Check(Said.Last.StartsWith("Player Editor for C07. Version "), "about box")
    End Sub

    Public Sub Job22_CloseReleasesRosterAndPreviews()
        Dim editor As frmMain = Start(preview:=True)
        editor.cboPlayer.SelectedIndex = 1
        Check(File.Exists(ExeDir & "face.png"), "face preview made")
        editor.Close()
        Pump()
        Check(Not File.Exists(ExeDir & "face.png") AndAlso Not File.Exists(ExeDir & "bat.png"), "preview files removed")
        ' Opening the roster with FileShare.None throws an IOException if any handle is still open
        ' on it, so success shows the editor released it.
        File.Open(Game & "sample.ros", FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
    End Sub
End Module
