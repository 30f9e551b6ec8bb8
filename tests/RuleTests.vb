' Tests of the rules the jobs rest on.
Imports PlayerEditor

Module RuleTests
    Public Sub SaveUnchangedKeepsEveryByte()
        Dim editor As frmMain = Start()
        ' Each of the 40 named players is saved with no edits. Any of its 360 bytes that changes
        ' fails with the record, the byte and both values.
        For i As Integer = 0 To 39
            Dim before() As Byte = Record(i)
            editor.cboPlayer.SelectedIndex = i
            editor.SaveToolStripButton.PerformClick()
            Dim after() As Byte = Record(i)
            For b As Integer = 0 To 359
                If before(b) <> after(b) Then Throw New Exception("record " & i & " byte " & b & ": " & before(b) & " became " & after(b))
            Next
        Next
    End Sub

    Public Sub HighScoresAndBestBowlingReopenAsSaved()
        Dim editor As frmMain = Start()
        editor.cboPlayer.SelectedIndex = 9
        ' Each statistics mode gets its own high score, not-out asterisk included, and best
        ' bowling of 20+m runs for 3+m wickets. If saving one mode overwrote another, it would
        ' show after reopening.
        Dim scores() As String = {"120*", "88", "301*", "7"}
        For m As Integer = 0 To 3
            editor.cboStatisticsMode.SelectedIndex = m
            CType(Hidden(editor, "txtBatHighScore"), TextBox).Text = scores(m)
            CType(Hidden(editor, "txtBowlBBIRuns"), TextBox).Text = (20 + m).ToString
            CType(Hidden(editor, "txtBowlBBIWickets"), TextBox).Text = (3 + m).ToString
            editor.SaveToolStripButton.PerformClick()
        Next
        editor = Reopen()
        editor.cboPlayer.SelectedIndex = 9
        For m As Integer = 0 To 3
            editor.cboStatisticsMode.SelectedIndex = m
            Same(scores(m) & " " & (20 + m) & "/" & (3 + m), CType(Hidden(editor, "txtBatHighScore"), TextBox).Text & " " & CType(Hidden(editor, "txtBowlBBIRuns"), TextBox).Text & "/" & CType(Hidden(editor, "txtBowlBBIWickets"), TextBox).Text, "mode " & m)
        Next
    End Sub

    Public Sub PackedStatisticsTakeOnlyTheTopBitsOfASharedNibble()
        ' Each byte's other bits are set, which must not add to the field read from its top bits.
        Using fs As New FileStream(Game & "sample.ros", FileMode.Open)
            ' Each pair is a byte offset inside a record and the value written there. Record 12
            ' starts 12 × 360 bytes past &H2DF04, so {37, &H60} writes &H60 to byte 37 of player
            ' 12.
            For Each b As Integer() In {({37, &H60}), ({38, &H60}), ({39, 0}), ({140, &H60}), ({141, 0}), ({142, 0}), ({154, &H30}), ({155, 0}), ({146, &H30}), ({147, 0}), ({157, 6}), ({158, 0}), ({149, 6}), ({150, 0})}
                fs.Seek(&H2DF04 + 12 * 360 + b(0), SeekOrigin.Begin)
                fs.WriteByte(CByte(b(1)))
            Next
        End Using
        Dim editor As frmMain = Start()
        editor.cboPlayer.SelectedIndex = 12
        Dim shown = Function(box As String) CType(Hidden(editor, box), TextBox).Text
        ' Every field read from those bytes must come out as 1, across all four modes.
        Same("1/1/1", shown("txtBatMatches") & "/" & shown("txtBowl5wi") & "/" & shown("txtBatHighScore"), "Test matches, five-wicket hauls, high score")
        editor.cboStatisticsMode.SelectedIndex = 1
        Same("1", shown("txtBowlBBIRuns"), "ODI best bowling runs")
        editor.cboStatisticsMode.SelectedIndex = 2
        Same("1/1", shown("txtBatHighScore") & "/" & shown("txtBowlBBIRuns"), "FC high score, best bowling runs")
        editor.cboStatisticsMode.SelectedIndex = 3
        Same("1", shown("txtBatHighScore"), "OD high score")
    End Sub

    Public Sub NationalityFilterPicks()
        Dim editor As frmMain = Start()
        Dim flags As ComboIcon = CType(Hidden(editor, "MyComboBox"), ComboIcon)
        Same(40, editor.lstplayers.Items.Count, "All leaves out empty records")
        flags.SelectedIndex = 12
        ' Flag index 12 must list just these two players, whose stored nationality value is 65536.
        Same("Price A,Nash B", String.Join(",", editor.lstplayers.Items.Cast(Of String).Select(Function(n) TrimPlayerName(n))), "nationality 65536")
    End Sub

    Public Sub SquadWrittenOnlyWithTwentyPlayers()
        Dim editor As frmMain = Start()
        ShowTab(editor.TabPage10)
        editor.cboteams.SelectedIndex = 3
        Dim before As String = Squad(3)
        editor.lstteamplayers.SelectedIndex = 4
        ' Taking one player out leaves 19. The save must warn and leave Squad(3) exactly as it was
        ' read before.
        editor.btnout.PerformClick()
        Answer(Click("OK"))
        editor.SaveToolStripButton.PerformClick()
        Same("Squad has incorrect number of players", Said(0), "warning")
        Same(before, Squad(3), "squad left as it was")
    End Sub

    Public Sub MultipleAbilityChangerReducesIncreasesScales()
        Dim editor As frmMain = Start()
        Dim before() As Byte = Record(11)
        ' field n extracts bits 6n to 6n+5 of the word at offset 100.
        Dim field = Function(r() As Byte, n As Integer) CInt((BitConverter.ToUInt32(r, 100) >> (6 * n)) And 63)
        ' The rows are attribute, choice, value: reduce field 0 by 100, increase field 1 by 100,
        ' scale field 2. Attribute index a lands in field a-1.
        Dim changes(,) As Integer = {{1, 1, 100}, {2, 2, 100}, {3, 3, 0}}
        editor.tkbscaleabilities.Value = 150
        ' Setting TrackBar.Value does not raise Scroll, so OnScroll is called by reflection to
        ' make the form take up the 150 scale.
        editor.tkbscaleabilities.GetType().GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(editor.tkbscaleabilities, New Object() {EventArgs.Empty})
        For c As Integer = 0 To 2
            editor.cboattribute.SelectedIndex = changes(c, 0)
            editor.cbochoice.SelectedIndex = changes(c, 1)
            editor.updvalue.Value = changes(c, 2)
            Answer(Click("OK"))
            editor.SaveToolStripButton.PerformClick()
        Next
        Dim after() As Byte = Record(11)
        Same(0, field(after, 0), "reduce stops at 0")
        Same(63, field(after, 1), "increase stops at 100")
        ' Scaling multiplies the 0 to 100 value by 1.5 and caps it at 100. A field showing 40
        ' becomes 60, which is stored back through scaledown.
        Same(scaledown(Math.Min(100, CInt(scaleup(field(before, 2)) * 1.5))), field(after, 2), "scaled by 1.5")
    End Sub

    Public Sub FirstRunRefusesFolderWithoutDataGob()
        ' The bats subfolder is offered as the game folder, and OK dismisses the refusal.
        Answer(Click("Yes"), PickFolder(Game & "bats"), Click("OK"))
        Dim editor As frmMain = Open()
        Same("You have to select the correct cricket07 path", Said.Last, "refusal")
        Check(Not editor.Visible, "the window closes")
        Same("", Setting("C07Path"), "nothing saved")
    End Sub

    Public Sub ImportAnsweredNoLeavesRoster()
        Dim editor As frmMain = Start()
        File.WriteAllBytes(Game & "other.plr", Record(8))
        ShowTab(editor.TabPage3)
        editor.lstplayers.SelectedIndex = 2
        ' The whole roster file is taken as a snapshot, so any write after answering No is caught.
        Dim before() As Byte = File.ReadAllBytes(Game & "sample.ros")
        Answer(PickFile(Game & "other.plr"), Click("No"))
        editor.cmdimportplayer.PerformClick()
        ' The question names the selected player (list index 2) and the player in the file (record
        ' 8).
        Same("Are you sure that you want to replace Cole A with Irwin A", Said(0), "asks first")
        Check(before.SequenceEqual(File.ReadAllBytes(Game & "sample.ros")), "roster unchanged")
    End Sub

    Public Sub BatPreviewFromDxtWhenConverterCannot()
        ' fshconv writes no BMP for a DXT1 picture, so the preview goes through FSHtoDDS.
        Using w As New BinaryWriter(File.Create(Game & "bats/bat1.fsh"))
            w.Write(Text.Encoding.ASCII.GetBytes("SHPI"))
            w.Write(296)
            w.Write(1)
            w.Write(Text.Encoding.ASCII.GetBytes("G264bat1"))
            w.Write(24)
            ' &H60 sits in the low byte and 272 above it. 272 is this entry's 16 header bytes plus
            ' its 256 data bytes.
            w.Write(&H60 Or (272 << 8))
            ' 16 by 32 pixels of DXT1 at half a byte per pixel is 256 bytes. The 8 zero bytes that
            ' follow close the 16-byte entry header.
            w.Write(CShort(16))
            w.Write(CShort(32))
            w.Write(New Byte(7) {})
            w.Write(Enumerable.Repeat(CByte(&H5A), 256).ToArray)
        End Using
        Dim editor As frmMain = Start(preview:=True)
        ' Bat 1 is the file written above, so its preview must still come out as a PNG.
        editor.updBat.Value = 1
        Same("PNG", PictureKind(ExeDir & "bat.png"), "bat picture")
    End Sub
End Module
