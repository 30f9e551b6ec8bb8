' Sets up the main editor form and shows one player's statistics from an open roster stream. On
' load it reads bats.xml, fills the parallel bat and face lists, and makes sure the game folder
' and helper-tool paths are stored, asking for them and saving them back when they are missing. It
' then reads the preview and overs flags and opens a roster. StatsSwitcher uses the shared FS/BR
' stream, the record position (startoffset, absoluteindex, playlen) and the PlayerStatistics
' array. It decodes one of four statistics blocks into those entries and the text boxes, unpacking
' values packed across byte nibbles and 6-bit fields.
Imports System.Xml
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Routine"
    ''' <summary>
    ''' Runs whenever the form is disposed, including after frmMain_Load calls Me.Close on a failed
    ''' start, so temporary files are removed on every exit path.
    ''' </summary>
    Private Sub frmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveTemporaryFiles(True, True)
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every later path is built by plain concatenation onto strAppPath, so it must end with a
        ' backslash.
        strAppPath = IIf(Strings.Right(Application.StartupPath, 1) = "\", Application.StartupPath, Application.StartupPath & "\")

        Dim res As DialogResult

        Try
            label2.Text = "Player ID" & Strings.Space(25) & "Face ID"

            Dim xmldoc As New XmlDocument
            Dim xmlnode As XmlNode
            Dim xmlnodelist As XmlNodeList

            ' A missing or malformed bats.xml throws here and is handled by the Catch below, which
            ' shows the message and closes the form.
            xmldoc.Load(strAppPath & "bats.xml")
            xmlnodelist = xmldoc.SelectNodes("/PlayerEditor/BatsList/Bat")

            Dim i As String
            Dim j As String


            ' Each Bat node fills two lists at the same index, with child 0 in lstBat and child 1
            ' in lstbatfsh. lstBat_SelectedIndexChanged relies on that alignment to keep both
            ' lists selected together.
            For Each xmlnode In xmlnodelist
                j = xmlnode.Attributes.GetNamedItem("ID").Value ' getting the id value of bat from the bat tag
                i = xmlnode.ChildNodes.Item(0).InnerText
                lstBat.Items.Add(i)


                lstbatfsh.Items.Add(xmlnode.ChildNodes.Item(1).InnerText)
            Next


            xmlnodelist = xmldoc.SelectNodes("/PlayerEditor/FaceList/Face")
            ' lstfaceid, lstnsfacelist and lstscfacelist receive one item per Face node, so an
            ' index means the same face in all three.
            For Each xmlnode In xmlnodelist
                lstfaceid.Items.Add(xmlnode.Attributes.GetNamedItem("ID").Value)
                lstnsfacelist.Items.Add(xmlnode.ChildNodes.Item(1).InnerText)
                ' An empty third child falls back to the second child's text, so lstscfacelist
                ' never gets a blank entry and stays the same length as the other lists.
                If xmlnode.ChildNodes.Item(2).InnerText = "" Then
                    lstscfacelist.Items.Add(xmlnode.ChildNodes.Item(1).InnerText)
                Else
                    lstscfacelist.Items.Add(xmlnode.ChildNodes.Item(2).InnerText)
                End If
            Next



            xmlnode = xmldoc.DocumentElement.SelectSingleNode("/PlayerEditor/Settings/C07Path")
            strCricket07 = xmlnode.InnerText
            ' A stored path shorter than 3 characters counts as unset and starts the setup
            ' prompts. A real folder path stored earlier always ends with a backslash and is
            ' longer.
            If strCricket07.Length < 3 Then
                If MessageBox.Show("PC user?", "Choose console", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    If MessageBox.Show("PS2 user?", "Choose console", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        MsgBox("Application will close", MsgBoxStyle.Critical)
                        Me.Close()
                        Exit Sub
                    Else
                        ' This branch stores the same marker in both path settings and forces
                        ' Preview to False before saving. It then runs the same closing steps as
                        ' the normal path and leaves early, so it skips the ImpBigPath prompt and
                        ' the getteamnames call at the end.
                        strCricket07 = "PS2user"
                        strImpBig = "PS2user"
                        xmlnode = xmldoc.DocumentElement.SelectSingleNode("/PlayerEditor/Settings/C07Path")
                        xmlnode.InnerText = strCricket07
                        xmldoc.Save(strAppPath & "bats.xml")

                        xmlnode = xmldoc.DocumentElement.SelectSingleNode("/PlayerEditor/Settings/ImpBigPath")
                        xmlnode.InnerText = strImpBig
                        xmldoc.Save(strAppPath & "bats.xml")

                        xmlnode = xmldoc.DocumentElement.SelectSingleNode("/PlayerEditor/Settings/Preview")
                        xmlnode.InnerText = "False"
                        xmldoc.Save(strAppPath & "bats.xml")
                        ' Assigning the node text to a Boolean uses VB string conversion, so the
                        ' setting must read "True" or "False". Any other text throws.
                        blnPreview = xmlnode.InnerText

                        xmlnode = xmldoc.DocumentElement.SelectSingleNode("/PlayerEditor/Settings/Overs")
                        blnshowovers = xmlnode.InnerText
                        xmldoc = Nothing
                        cbocpskin.SelectedIndex = 0
                        getsettings()
                        OpenToolStripButton.PerformClick()
                        Exit Sub
                    End If

                End If
                FolderBrowserDialog1.Description = "Select the correct path of your cricket07 folder"
                res = FolderBrowserDialog1.ShowDialog
                strCricket07 = FolderBrowserDialog1.SelectedPath
                ' A chosen folder without a trailing backslash gets one, so the data.gob check and
                ' the saved value use the same form as a typed path.
                strCricket07 = IIf(Strings.Right(strCricket07, 1) = "\", strCricket07, strCricket07 & "\")

                ' A folder without data\data.gob is treated like a cancelled dialog. Both cases
                ' throw, so the form closes and no path is saved.
                If Not IO.File.Exists(strCricket07 & "data\data.gob") Then res = Windows.Forms.DialogResult.Cancel

                If res = Windows.Forms.DialogResult.Cancel Then
                    Dim ex As New Exception("You have to select the correct cricket07 path")
                    Throw ex
                End If
                ' xmlnode still points at the C07Path node from the earlier SelectSingleNode,
                ' because only the branch that exits reassigns it.
                xmlnode.InnerText = strCricket07
                xmldoc.Save(strAppPath & "bats.xml")
            End If


            xmlnode = xmldoc.DocumentElement.SelectSingleNode("/PlayerEditor/Settings/ImpBigPath")
            strImpBig = xmlnode.InnerText

            ' A stored tool path shorter than 5 characters counts as unset. Reset clears any
            ' earlier filter and file name before the dialog is set up again.
            If strImpBig.Length < 5 Then
                With OpenFileDialog1
                    .Reset()
                    .Filter = "Biggui command line tool|impbig.exe"
                    res = .ShowDialog
                    strImpBig = .FileName
                End With
                ' Cancelling the tool dialog throws, so the Catch closes the form and nothing is
                ' written to bats.xml.
                If res = Windows.Forms.DialogResult.Cancel Then
                    Dim ex As New Exception("biggui command line tool is needed to run the editor")
                    Throw ex
                End If
                xmlnode.InnerText = strImpBig
                xmldoc.Save(strAppPath & "bats.xml")
            End If

            xmlnode = xmldoc.DocumentElement.SelectSingleNode("/PlayerEditor/Settings/Preview")
            blnPreview = xmlnode.InnerText

            xmlnode = xmldoc.DocumentElement.SelectSingleNode("/PlayerEditor/Settings/Overs")
            blnshowovers = xmlnode.InnerText
            xmldoc = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        Finally
        End Try

        ' These run only after all settings were loaded without error. The statistics mode combo
        ' starts on its first entry.
        cbocpskin.SelectedIndex = 0

        getsettings()

        OpenToolStripButton.PerformClick()

        ' A cancelled roster dialog closes the form and opens no roster.
        If Not IsNothing(FS) Then getteamnames()
    End Sub


    Private Sub lstBat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBat.SelectedIndexChanged
        ' updBat_ValueChanged sets lstBat back to the same index. This feedback stops because a
        ' control set to the value it already holds does not raise its change event again.
        updBat.Value = lstBat.SelectedIndex
        lstbatfsh.SelectedIndex = lstBat.SelectedIndex
    End Sub

    Private Sub updBat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updBat.ValueChanged
        lstBat.SelectedIndex = updBat.Value
        lstbatfsh.SelectedIndex = updBat.Value
    End Sub

    Private Sub cboStatisticsMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatisticsMode.SelectedIndexChanged
        ' The selected mode index, 0 to 3, chooses which of the four 20-byte statistics blocks
        ' StatsSwitcher reads.
        StatsSwitcher(cboStatisticsMode.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Every value is read with its own Seek, because BR reads from FS's current position.
    ''' Multi-byte reads are little-endian through BinaryReader. Each block is decoded into
    ''' PlayerStatistics(bStats) and the matching text box.
    ''' </summary>
    Private Sub StatsSwitcher(ByVal bStats As Byte)
        Dim Pos As Integer
        Dim b1 As UInt32
        Dim intHS As Integer

        Dim a As Integer, a0 As Double, A1 As Integer, b0 As Double, b1l As Integer
        Dim c As Double, c0 As Integer, d As Integer
        Dim e As Double, e0 As Integer, f As Integer, f1 As Integer

        ' An absoluteindex of -1 is read as the first record, so the seek never lands before
        ' startoffset.
        If absoluteindex = -1 Then absoluteindex = 0

        Pos = startoffset + (absoluteindex * playlen)
        ' The statistics blocks start 20 bytes into the record and are 20 bytes each. For bStats =
        ' 2 the block begins at record start + 60, and the fields below are offsets 0 to 19 within
        ' it.
        Pos = Pos + 20 + (bStats * 20)

        FS.Seek(Pos, SeekOrigin.Begin)
        PlayerStatistics(bStats).shtBatInnings = BR.ReadInt16
        txtBatInnings.Text = PlayerStatistics(bStats).shtBatInnings

        FS.Seek(Pos + 2, SeekOrigin.Begin)
        PlayerStatistics(bStats).shtBatNotOuts = BR.ReadInt16
        txtBatNotOuts.Text = PlayerStatistics(bStats).shtBatNotOuts

        Dim e1 As Int16
        FS.Seek(Pos + 4, SeekOrigin.Begin)
        e1 = BR.ReadInt16
        PlayerStatistics(bStats).shtBowlOvers = e1

        ' With blnshowovers False the box shows the stored count times 6. The strike rate below
        ' always uses e1 * 6, whatever this flag is.
        If blnshowovers = True Then
            txtBowlOvers.Text = e1
        End If

        If blnshowovers = False Then
            txtBowlOvers.Text = e1 * 6
        End If

        FS.Seek(Pos + 6, SeekOrigin.Begin)
        PlayerStatistics(bStats).shtBowlWickets = BR.ReadInt16
        txtBowlWickets.Text = PlayerStatistics(bStats).shtBowlWickets

        FS.Seek(Pos + 8, SeekOrigin.Begin)
        PlayerStatistics(bStats).shtBowlRunsConceded = BR.ReadInt16
        txtBowlRunsConceded.Text = PlayerStatistics(bStats).shtBowlRunsConceded

        FS.Seek(Pos + 10, SeekOrigin.Begin)
        PlayerStatistics(bStats).uintBatRunsScored = BR.ReadUInt16
        txtBatRunsScored.Text = PlayerStatistics(bStats).uintBatRunsScored

        FS.Seek(Pos + 12, SeekOrigin.Begin)
        PlayerStatistics(bStats).bBatFifties = BR.ReadByte
        txtBatFifties.Text = PlayerStatistics(bStats).bBatFifties

        FS.Seek(Pos + 13, SeekOrigin.Begin)
        PlayerStatistics(bStats).bBatHundreds = BR.ReadByte
        txtBatHundreds.Text = PlayerStatistics(bStats).bBatHundreds

        FS.Seek(Pos + 14, SeekOrigin.Begin)
        PlayerStatistics(bStats).shtBatCatches = BR.ReadInt16
        txtBatCatches.Text = PlayerStatistics(bStats).shtBatCatches

        ' Bytes 16 to 19 pack three counters across nibbles. Maidens is byte 16 plus the low
        ' nibble of byte 17 times 256. Matches is byte 19 times 4 plus the high nibble of byte 18
        ' divided by 4 and floored. 5wi is the low nibble of byte 18 times 4 plus the high nibble
        ' of byte 17 divided by 4 and floored.
        FS.Seek(Pos + 16, SeekOrigin.Begin)
        a = BR.ReadByte
        c = Int(a / 16)
        c0 = a Mod 16

        FS.Seek(Pos + 17, SeekOrigin.Begin)
        d = BR.ReadByte
        e = Int(d / 16)
        e0 = d Mod 16

        FS.Seek(Pos + 18, SeekOrigin.Begin)
        f = BR.ReadByte
        a0 = Int(f / 16)
        A1 = f Mod 16

        FS.Seek(Pos + 19, SeekOrigin.Begin)
        b1l = BR.ReadByte
        b0 = Int(b1l / 16)
        f1 = b1l Mod 16

        PlayerStatistics(bStats).intBowlMaidens = (c * 16) + c0 + (e0 * 256)
        txtBowlMaidens.Text = PlayerStatistics(bStats).intBowlMaidens
        ' For example, byte 19 = 5 and byte 18 = 0xC0 give (0*16 + 5) * 4 + Int(12 / 4) = 20 + 3 =
        ' 23 matches.
        PlayerStatistics(bStats).intBatMatches = ((b0 * 16) + f1) * 4 + Int(a0 / 4)
        txtBatMatches.Text = PlayerStatistics(bStats).intBatMatches

        PlayerStatistics(bStats).intBowl5wi = (A1 * 4) + Int(e / 4)

        txtBowl5wi.Text = PlayerStatistics(bStats).intBowl5wi

        ' From here on, an error in any statement does not stop the rest, so each derived average
        ' is attempted even if an earlier one fails.
        On Error Resume Next
        ' Batting average is runs divided by (innings minus not-outs), computed from the text
        ' boxes just filled rather than from the raw fields.
        PlayerStatistics(bStats).dblBatAverage = CDbl(txtBatRunsScored.Text) / (CDbl(txtBatInnings.Text) - CDbl(txtBatNotOuts.Text))
        txtBatAverage.Text = Format(PlayerStatistics(bStats).dblBatAverage, "###0.00")

        PlayerStatistics(bStats).dblBowlAverage = CDbl(txtBowlRunsConceded.Text) / CDbl(txtBowlWickets.Text)
        txtBowlAverage.Text = Format(PlayerStatistics(bStats).dblBowlAverage, "###0.00")

        PlayerStatistics(bStats).dblBowlSR = (e1 * 6) / CDbl(txtBowlWickets.Text)
        txtBowlSR.Text = Format(PlayerStatistics(bStats).dblBowlSR, "##0.0")

        PlayerStatistics(bStats).dblBowlEconomy = CDbl(txtBowlRunsConceded.Text) / e1
        txtBowlEconomy.Text = Format(PlayerStatistics(bStats).dblBowlEconomy, "##0.00")

        ' Pos goes back to the start of the record, because the high score, best bowling and
        ' packed fields below use offsets from the record start, not the block.
        Pos = startoffset + (absoluteindex * playlen)
        Dim intShiftBigBatHS As Int64

        Select Case bStats
            Case 0
                FS.Seek(Pos + 140, SeekOrigin.Begin)
                a = BR.ReadByte

                FS.Seek(Pos + 141, SeekOrigin.Begin)
                d = BR.ReadByte

                ' No Seek is needed here: BR reads on from +142, right after byte +141.
                f = BR.ReadByte

                c = Int(a / 16)
                c0 = a Mod 16

                e = Int(d / 16)
                e0 = d Mod 16

                f1 = f Mod 16
                ' High score spans bytes +140 and +141: all of byte +141 times 4 plus the high
                ' nibble of +140 divided by 4. Int floors the quotient, so a high nibble of 2
                ' adds 0 and 6 adds 1.
                intHS = (e * 64) + (e0 * 4) + Int(c / 4)

                ' The parity of the low nibble of byte +142 selects the display. Even shows intHS
                ' as it is. Odd shows 1024 minus intHS followed by "*", so intHS = 1000 shows
                ' "24*".
                If f1 Mod 2 = 0 Then
                    PlayerStatistics(0).sBatHS = intHS
                ElseIf f1 Mod 2 = 1 Then
                    PlayerStatistics(0).sBatHS = 1024 - intHS & "*"
                End If
                txtBatHighScore.Text = PlayerStatistics(0).sBatHS

                FS.Seek(Pos + 152, SeekOrigin.Begin)
                intHS = BR.ReadByte
                PlayerStatistics(0).bBowlBBIRuns = intHS
                txtBowlBBIRuns.Text = PlayerStatistics(0).bBowlBBIRuns

                PlayerStatistics(0).intRemainder2 = scaledown(lblskill.Text)
                PlayerStatistics(0).intRemainder4 = scaledown(lblresilience.Text)

                FS.Seek(Pos + 108, SeekOrigin.Begin)
                ' This unsigned 32-bit value holds five 6-bit fields, taken from the low end by
                ' repeated Mod 64 and floored division by 64, with a0 and e swapping as the
                ' running quotient. Bits 30 and 31 are never used. For example, 4161 gives fields
                ' 1, 1, 1, 0, 0.
                b1 = BR.ReadUInt32
                intShiftBigBatHS = b1

                a0 = Int(intShiftBigBatHS / 64)

                e0 = intShiftBigBatHS Mod 64

                PlayerStatistics(0).intRemainder1 = e0
                txtremainder1.Text = PlayerStatistics(0).intRemainder1

                e = Int(a0 / 64)
                e1 = a0 Mod 64
                PlayerStatistics(0).intRemainder2 = e1
                txtremainder2.Text = PlayerStatistics(0).intRemainder2

                a0 = Int(e / 64)
                e0 = e Mod 64
                PlayerStatistics(0).intRemainder3 = e0
                txtremainder3.Text = PlayerStatistics(0).intRemainder3

                e = Int(a0 / 64)
                e1 = a0 Mod 64
                PlayerStatistics(0).intRemainder4 = e1
                txtremainder4.Text = PlayerStatistics(0).intRemainder4

                a0 = Int(e / 64)
                e0 = e Mod 64
                PlayerStatistics(0).intRemainder5 = e0
                txtremainder5.Text = PlayerStatistics(0).intRemainder5

                ' Each mode takes its best-bowling wickets from a different packed field: field 5
                ' here, then fields 1, 2 and 3 for modes 1, 2 and 3.
                PlayerStatistics(0).intBowlBBIwickets = PlayerStatistics(0).intRemainder5
                txtBowlBBIWickets.Text = PlayerStatistics(0).intBowlBBIwickets

            Case 1
                FS.Seek(Pos + 144, SeekOrigin.Begin)
                a = BR.ReadByte
                FS.Seek(Pos + 145, SeekOrigin.Begin)
                d = BR.ReadByte

                c = Int(a / 16)
                c0 = a Mod 16
                e = Int(d / 16)
                e0 = d Mod 16


                ' The whole of byte +144 is the high score. The low nibble of +145 decides the
                ' display: 8 or 0 shows it as it is, and 7 shows 256 minus it with "*", so 200
                ' shows "56*".
                intHS = a
                If e0 = 8 Then
                    PlayerStatistics(1).sBatHS = intHS
                ElseIf e0 = 0 Then
                    PlayerStatistics(1).sBatHS = intHS
                ElseIf e0 = 7 Then
                    PlayerStatistics(1).sBatHS = 256 - intHS & "*"
                End If
                txtBatHighScore.Text = PlayerStatistics(1).sBatHS
                FS.Seek(Pos + 112, SeekOrigin.Begin)
                b1 = BR.ReadUInt32
                intShiftBigBatHS = b1
                a0 = Int(intShiftBigBatHS / 64)

                e0 = intShiftBigBatHS Mod 64
                PlayerStatistics(1).intRemainder1 = e0
                txtremainder1.Text = PlayerStatistics(1).intRemainder1
                e = Int(a0 / 64)
                e1 = a0 Mod 64
                PlayerStatistics(1).intRemainder2 = e1
                txtremainder2.Text = PlayerStatistics(1).intRemainder2

                a0 = Int(e / 64)
                e0 = e Mod 64
                PlayerStatistics(1).intRemainder3 = e0
                txtremainder3.Text = PlayerStatistics(1).intRemainder3

                e = Int(a0 / 64)
                e1 = a0 Mod 64
                PlayerStatistics(1).intRemainder4 = e1
                txtremainder4.Text = PlayerStatistics(1).intRemainder4

                a0 = Int(e / 64)
                e0 = e Mod 64
                PlayerStatistics(1).intRemainder5 = e0
                txtremainder5.Text = PlayerStatistics(1).intRemainder5

                PlayerStatistics(1).intBowlBBIwickets = PlayerStatistics(1).intRemainder1
                txtBowlBBIWickets.Text = PlayerStatistics(1).intBowlBBIwickets

                FS.Seek(Pos + 154, SeekOrigin.Begin)
                a = BR.ReadByte
                d = BR.ReadByte
                ' BR reads +155 right after +154 without a Seek. The runs are byte +155 times 8
                ' plus the high nibble of +154 halved and floored, so 3 and 0x50 give 24 + 2 = 26.
                PlayerStatistics(1).bBowlBBIRuns = (d * 8) + Int(Int(a / 16) / 2)
                txtBowlBBIRuns.Text = PlayerStatistics(1).bBowlBBIRuns

            Case 2
                FS.Seek(Pos + 146, SeekOrigin.Begin)
                a = BR.ReadByte
                FS.Seek(Pos + 147, SeekOrigin.Begin)
                d = BR.ReadByte
                c = Int(a / 16)
                c0 = a Mod 16
                e = Int(d / 16)
                e0 = d Mod 16
                ' This is byte +147 times 8 plus the high nibble of +146 halved and floored. Above
                ' 1024 it shows as 2048 minus the value with "*", so 130 * 8 = 1040 shows "1008*".
                intHS = (e * 128) + (e0 * 8) + Int(c / 2)
                If intHS > 1024 Then
                    PlayerStatistics(2).sBatHS = 2048 - intHS & "*"
                End If
                If intHS < 1024 Then
                    PlayerStatistics(2).sBatHS = intHS
                End If
                txtBatHighScore.Text = PlayerStatistics(2).sBatHS


                FS.Seek(Pos + 157, SeekOrigin.Begin)
                a = BR.ReadByte
                d = BR.ReadByte
                c0 = d Mod 16
                e = Int(a / 16)
                e0 = a Mod 16
                ' The runs are the low nibble of byte +158 times 64 plus byte +157 divided by 4
                ' and floored, so 1 and 0x28 give 64 + 10 = 74.
                PlayerStatistics(2).bBowlBBIRuns = (c0 * 64) + (e * 4) + Int(e0 / 4)
                txtBowlBBIRuns.Text = PlayerStatistics(2).bBowlBBIRuns

                FS.Seek(Pos + 112, SeekOrigin.Begin)
                b1 = BR.ReadUInt32
                intShiftBigBatHS = b1
                a0 = Int(intShiftBigBatHS / 64)

                e0 = intShiftBigBatHS Mod 64
                PlayerStatistics(2).intRemainder1 = e0
                txtremainder1.Text = PlayerStatistics(2).intRemainder1
                e = Int(a0 / 64)
                e1 = a0 Mod 64
                PlayerStatistics(2).intRemainder2 = e1
                txtremainder2.Text = PlayerStatistics(2).intRemainder2
                a0 = Int(e / 64)
                e0 = e Mod 64
                PlayerStatistics(2).intRemainder3 = e0
                txtremainder3.Text = PlayerStatistics(2).intRemainder3
                e = Int(a0 / 64)
                e1 = a0 Mod 64
                PlayerStatistics(2).intRemainder4 = e1
                txtremainder4.Text = PlayerStatistics(2).intRemainder4
                a0 = Int(e / 64)
                e0 = e Mod 64
                PlayerStatistics(2).intRemainder5 = e0
                txtremainder5.Text = PlayerStatistics(2).intRemainder5

                PlayerStatistics(2).intBowlBBIwickets = PlayerStatistics(2).intRemainder2
                txtBowlBBIWickets.Text = PlayerStatistics(2).intBowlBBIwickets

            Case 3
                FS.Seek(Pos + 149, SeekOrigin.Begin)
                a = BR.ReadByte
                FS.Seek(Pos + 150, SeekOrigin.Begin)
                d = BR.ReadByte

                f = BR.ReadByte

                c = Int(a / 16)
                c0 = a Mod 16

                e = Int(d / 16)
                e0 = d Mod 16

                ' This is the low nibble of byte +150 times 64 plus byte +149 divided by 4 and
                ' floored. The parity of the high nibble of +150 then chooses between the plain
                ' value and 1024 minus it with "*".
                intHS = (e0 * 64) + (c * 4) + Int(c0 / 4)
                If e Mod 2 = 1 Then
                    PlayerStatistics(3).sBatHS = 1024 - intHS & "*"
                ElseIf e Mod 2 = 0 Then
                    PlayerStatistics(3).sBatHS = intHS
                End If
                txtBatHighScore.Text = PlayerStatistics(3).sBatHS

                FS.Seek(Pos + 160, SeekOrigin.Begin)
                a = BR.ReadByte
                ' In this mode the best-bowling runs are the whole of byte +160, with no nibble
                ' packing.
                PlayerStatistics(3).bBowlBBIRuns = a
                txtBowlBBIRuns.Text = PlayerStatistics(3).bBowlBBIRuns

                FS.Seek(Pos + 112, SeekOrigin.Begin)
                b1 = BR.ReadUInt32

                intShiftBigBatHS = b1

                a0 = Int(intShiftBigBatHS / 64)
                e0 = intShiftBigBatHS Mod 64
                PlayerStatistics(3).intRemainder1 = e0
                txtremainder1.Text = PlayerStatistics(3).intRemainder1

                e = Int(a0 / 64)
                e1 = a0 Mod 64
                PlayerStatistics(3).intRemainder2 = e1
                txtremainder2.Text = PlayerStatistics(3).intRemainder2

                a0 = Int(e / 64)
                e0 = e Mod 64
                PlayerStatistics(3).intRemainder3 = e0
                txtremainder3.Text = PlayerStatistics(3).intRemainder3

                e = Int(a0 / 64)
                e1 = a0 Mod 64
                PlayerStatistics(3).intRemainder4 = e1
                txtremainder4.Text = PlayerStatistics(3).intRemainder4

                a0 = Int(e / 64)
                e0 = e Mod 64
                PlayerStatistics(3).intRemainder5 = e0
                txtremainder5.Text = PlayerStatistics(3).intRemainder5

                PlayerStatistics(3).intBowlBBIwickets = PlayerStatistics(3).intRemainder3
                txtBowlBBIWickets.Text = PlayerStatistics(3).intBowlBBIwickets
        End Select
    End Sub

    Private Sub cboStatisticsMode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatisticsMode.LostFocus

        ' This runs on leaving the mode combo rather than when the selection changes. AssignStats
        ' gets the same index StatsSwitcher last used, and the player dropdown is closed
        ' afterwards.
        AssignStats(cboStatisticsMode.SelectedIndex)
        cboPlayer.DroppedDown = False
    End Sub
#End Region

End Class
