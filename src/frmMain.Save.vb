' Writes the player shown on the main form back into one fixed-length record. The record starts at
' startoffset + absoluteindex * playlen, and each value goes to a fixed offset from there through
' an FS.Seek followed by a BW.Write. Some bytes are first read through BR so that only some of
' their bits change. Inside the Try it writes the mains, four 20-byte statistics blocks, the
' per-mode high-score and best-bowling fields, and then an optional unique or generic face. After
' the Try, whether or not that part failed, it packs skill labels into 32-bit words and check
' boxes into flag bytes, writes the name, and refreshes the player lists. absoluteindex and tempr
' link the record being written to the combo entry renamed at the end.
Imports System.IO
Imports System.Xml
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Local variables are reused across unrelated steps. tempstartingadd is reset to the record
    ''' start at several points, so check its value before using it for a new offset.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' This runs before the Try, so an exception from it is not caught by the Catch below and
        ' ends the handler.
        AssignStats(cboStatisticsMode.SelectedIndex)

        Dim cb As Integer
        Dim tempuint As UInteger
        Dim tempint3 As Integer
        Dim remainder1 As Integer
        Dim remainder2 As Double
        Dim remainder3 As Double
        Dim remainder4 As Double
        Dim remainder5 As Integer
        Dim remainder6 As Integer
        Dim tempbyte8 As Integer
        Dim tempbyte9 As Integer
        Dim tempform14 As Byte
        Dim templong1 As Long
        Dim templong2 As Long
        Dim st1 As String
        Dim r As String
        Dim tempbyte1 As Byte
        Dim tempbyte2 As Byte
        Dim tempbyte3 As Byte
        Dim tempbyte4 As Byte
        Dim tempstartingadd As Integer
        Dim tempint As Integer
        Dim tempint1 As Integer
        Dim shtbowlovers As Short
        Dim tempushort As UShort
        Dim tempr As Integer
        Dim strnewfilename As String
        Dim stroldfilename As String
        Dim intcd1 As Integer

        Try
            ' These calls run inside the Try, before any of the record is written. An exception
            ' from them skips the statistics and face part, but the code after End Try still runs.
            writeteamnames()
            squadchangersave()
            squadchangerload()

            setfilterids()
            ' An absoluteindex of -1 means no record is chosen, so the record and its
            ' filtered-list position are looked up by the typed player ID. An ID that is not in
            ' the roster is reported and nothing of the player is written.
            If absoluteindex = -1 Then
                absoluteindex = cboplayerid.FindStringExact(txtPlayerID.Text)
                ' tempr is the position of the ID in the filtered list. It is used at the end to
                ' replace the renamed entry in cboPlayer, so a value of -1 there makes RemoveAt
                ' throw outside the Try.
                tempr = cbofilterids.FindStringExact(txtPlayerID.Text)
                If absoluteindex = -1 Then
                    MessageBox.Show("Player ID " & txtPlayerID.Text & " is not in the roster", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Exit Sub leaves the whole handler, so unlike a thrown exception it also
                    ' skips everything after End Try.
                    Exit Sub
                End If
            Else : tempr = cboPlayer.SelectedIndex
            End If

            ' For example, absoluteindex 3 puts the record at startoffset + 3 * playlen. Every
            ' later offset is relative to this value.
            tempstartingadd = startoffset + absoluteindex * playlen

            'write I & J bat/bowl mains
            FS.Seek(tempstartingadd + 211, SeekOrigin.Begin)
            ' Convert.ToByte rounds the control's value and throws OverflowException above 255.
            ' The Catch then reports it.
            tempbyte1 = Convert.ToByte(updBat.Value)
            BW.Write(tempbyte1)


            ' The face ID is written here and may be written again at the same offset by the
            ' unique or generic face branch below.
            FS.Seek(tempstartingadd + 356, SeekOrigin.Begin)
            tempushort = Convert.ToUInt16(updFace.Value)
            BW.Write(tempushort)

            ' Each pass handles one statistics mode, 0 to 3. It writes a 20-byte block at record
            ' offset 20, 40, 60 or 80, then that mode's packed high-score and best-bowling bits.
            For tempform14 = 0 To 3

                tempstartingadd = startoffset + absoluteindex * playlen

                tempstartingadd = tempstartingadd + 20 + tempform14 * 20

                'batting innings, notouts, bowl overs, wickets, runs conceded, runsscores, fifties, hundreds
                FS.Seek(tempstartingadd, SeekOrigin.Begin)
                ' Block layout from its start: innings 0, not-outs 2, overs 4, wickets 6, runs
                ' conceded 8, runs scored 10, fifties 12, hundreds 13, catches 14, and packed bits
                ' 16 to 19.
                BW.Write(PlayerStatistics(tempform14).shtBatInnings)

                FS.Seek(tempstartingadd + 2, SeekOrigin.Begin)
                BW.Write(PlayerStatistics(tempform14).shtBatNotOuts)

                FS.Seek(tempstartingadd + 4, SeekOrigin.Begin)
                ' The overs value is kept in shtbowlovers because the strike rate and economy
                ' below reuse it.
                shtbowlovers = PlayerStatistics(tempform14).shtBowlOvers

                BW.Write(shtbowlovers)
                FS.Seek(tempstartingadd + 6, SeekOrigin.Begin)
                BW.Write(PlayerStatistics(tempform14).shtBowlWickets)

                FS.Seek(tempstartingadd + 8, SeekOrigin.Begin)
                BW.Write(PlayerStatistics(tempform14).shtBowlRunsConceded)

                'batruns scored
                FS.Seek(tempstartingadd + 10, SeekOrigin.Begin)
                ' Convert.ToUInt16 throws OverflowException above 65535 runs.
                tempushort = Convert.ToUInt16(PlayerStatistics(tempform14).uintBatRunsScored)
                BW.Write(tempushort)

                'bat fifties, bat hundreds, bat catches
                FS.Seek(tempstartingadd + 12, SeekOrigin.Begin)
                BW.Write(PlayerStatistics(tempform14).bBatFifties)
                FS.Seek(tempstartingadd + 13, SeekOrigin.Begin)
                BW.Write(PlayerStatistics(tempform14).bBatHundreds)
                FS.Seek(tempstartingadd + 14, SeekOrigin.Begin)
                BW.Write(PlayerStatistics(tempform14).shtBatCatches)

                ' Maidens are split into a low byte for offset 16 and a high part for the low
                ' nibble of 17. For example, 300 maidens gives 300 \ 256 = 1 and 300 - 256 = 44.
                remainder1 = Int(PlayerStatistics(tempform14).intBowlMaidens / 256)
                tempbyte1 = PlayerStatistics(tempform14).intBowlMaidens - remainder1 * 256
                ' Matches keep their two lowest bits in bits 6 and 7 of offset 18 and the rest in
                ' offset 19. For example, 10 matches gives (10 Mod 4) * 4 = 8, so 128 is added to
                ' offset 18, and (10 - 2) / 4 = 2 goes to offset 19.
                remainder4 = (PlayerStatistics(tempform14).intBatMatches Mod 4) * 4
                tempbyte4 = (PlayerStatistics(tempform14).intBatMatches - remainder4 / 4) / 4
                ' Five-wicket hauls keep their two lowest bits in bits 6 and 7 of offset 17 and
                ' the rest in the low nibble of 18. For example, 5 gives 4 * 16 = 64 and 5 \ 4 =
                ' 1.
                remainder2 = (PlayerStatistics(tempform14).intBowl5wi Mod 4) * 4
                remainder6 = Int(PlayerStatistics(tempform14).intBowl5wi / 4)
                ' With 300 maidens, 5 hauls and 10 matches, the bytes become 44, 65, 129 and 2.
                tempbyte2 = remainder2 * 16 + remainder1
                tempbyte3 = remainder4 * 16 + remainder6

                ' All four bytes are written whole, so bits 4 and 5 of offsets 17 and 18 always
                ' end up zero.
                FS.Seek(tempstartingadd + 16, SeekOrigin.Begin)
                BW.Write(tempbyte1)

                FS.Seek(tempstartingadd + 17, SeekOrigin.Begin)
                BW.Write(tempbyte2)
                FS.Seek(tempstartingadd + 18, SeekOrigin.Begin)
                BW.Write(tempbyte3)
                FS.Seek(tempstartingadd + 19, SeekOrigin.Begin)
                BW.Write(tempbyte4)

                ' The averages are computed from the form's text boxes, not from
                ' PlayerStatistics(tempform14), then stored in that entry and shown again
                ' formatted. Text that is not numeric throws, while a zero divisor in Double gives
                ' Infinity or NaN without throwing.
                PlayerStatistics(tempform14).dblBatAverage = txtBatRunsScored.Text / (CDbl(txtBatInnings.Text) - CDbl(txtBatNotOuts.Text))

                txtBatAverage.Text = Format(PlayerStatistics(tempform14).dblBatAverage, "###0.00")

                PlayerStatistics(tempform14).dblBowlAverage = txtBowlRunsConceded.Text / txtBowlWickets.Text

                txtBowlAverage.Text = Format(PlayerStatistics(tempform14).dblBowlAverage, "###0.00")

                ' The strike rate counts balls as overs times 6, using the overs held in
                ' shtbowlovers.
                PlayerStatistics(tempform14).dblBowlSR = (shtbowlovers * 6) / txtBowlWickets.Text
                txtBowlSR.Text = Format(PlayerStatistics(tempform14).dblBowlSR, "##0.0")

                PlayerStatistics(tempform14).dblBowlEconomy = txtBowlRunsConceded.Text / shtbowlovers
                txtBowlEconomy.Text = Format(PlayerStatistics(tempform14).dblBowlEconomy, "##0.00")


                ' This resets tempstartingadd from the block start to the record start, because
                ' the case fields below and the face offsets after the loop are measured from the
                ' record start.
                tempstartingadd = startoffset + absoluteindex * playlen

                Select Case tempform14
                    Case 0

                        ' A trailing "*" marks a not-out score. It is stored as 1024 minus the
                        ' score, with flag nibble 15 instead of 14. For example, "57*" becomes
                        ' 967.
                        st1 = Strings.Right(PlayerStatistics(0).sBatHS, 1)

                        If st1 = "*" Then
                            cb = Len(PlayerStatistics(0).sBatHS)
                            ' The subtraction converts the text to a number, and the result
                            ' replaces sBatHS in the entry as a string.
                            PlayerStatistics(0).sBatHS = 1024 - Strings.Left(PlayerStatistics(0).sBatHS, cb - 1)
                            remainder6 = 15
                        Else
                            remainder6 = 14
                        End If


                        ' The 10-bit value v is split as v \ 64, (v Mod 64) \ 4 and (v Mod 4) * 4.
                        ' For 967 this gives 15, 1 and 12.
                        st1 = PlayerStatistics(0).sBatHS
                        remainder2 = Int(st1 / 64)
                        st1 = st1 Mod 64

                        remainder1 = Int(st1 / 4)
                        st1 = st1 Mod 4

                        remainder3 = st1 * 4


                        ' Offset 140 is read first so its low nibble is kept, while v's two lowest
                        ' bits go into bits 6 and 7.
                        FS.Seek(tempstartingadd + 140, SeekOrigin.Begin)

                        tempbyte8 = BR.ReadByte() Mod 16
                        tempbyte3 = remainder3 * 16 + tempbyte8

                        ' Offset 141 receives v \ 4. For example, 15 * 16 + 1 = 241 for 967, and
                        ' 30 for a score of 120.
                        tempbyte2 = remainder2 * 16 + remainder1

                        ' Offset 142 keeps its high nibble and takes the not-out flag 15 or 14 in
                        ' its low nibble.
                        FS.Seek(tempstartingadd + 142, SeekOrigin.Begin)

                        tempbyte9 = BR.ReadByte()
                        remainder4 = Int(tempbyte9 / 16)

                        tempbyte4 = remainder4 * 16 + remainder6

                        ' The three bytes are written one after another starting at 140, covering
                        ' 140, 141 and 142.
                        FS.Seek(tempstartingadd + 140, SeekOrigin.Begin)
                        BW.Write(tempbyte3)
                        BW.Write(tempbyte2)
                        BW.Write(tempbyte4)
                        ' In mode 0 the best-bowling runs take the whole byte at 152.
                        tempbyte2 = PlayerStatistics(0).bBowlBBIRuns
                        FS.Seek(tempstartingadd + 152, SeekOrigin.Begin)

                        BW.Write(tempbyte2)

                        ' Skill and resilience are stored in this entry so they are packed into
                        ' the word at 108 with its other fields.
                        PlayerStatistics(0).intRemainder2 = scaledown(lblskill.Text)
                        PlayerStatistics(0).intRemainder4 = scaledown(lblresilience.Text)

                        FS.Seek(tempstartingadd + 108, SeekOrigin.Begin)

                        ' The word is (192 + BBI wickets) * 64^4 + R4 * 64^3 + R3 * 64^2 + R2 * 64
                        ' + R1. Each lower field holds 0 to 63; larger values carry into the field
                        ' above. For example, 5, 40, 30, 20 and 10 give 3315721482.
                        templong2 = 192 + PlayerStatistics(0).intBowlBBIwickets
                        templong1 = templong2 * 64 + PlayerStatistics(0).intRemainder4

                        templong2 = templong1 * 64 + PlayerStatistics(0).intRemainder3
                        templong1 = templong2 * 64 + PlayerStatistics(0).intRemainder2
                        templong2 = templong1 * 64 + PlayerStatistics(0).intRemainder1
                        ' Convert.ToUInt32 throws OverflowException when 192 + wickets is 256 or
                        ' more, that is, with 64 or more wickets.
                        tempuint = Convert.ToUInt32(templong2)

                        FS.Seek(tempstartingadd + 108, SeekOrigin.Begin)

                        BW.Write(tempuint)

                    Case 1

                        'Store BBI runs
                        tempbyte2 = PlayerStatistics(1).bBowlBBIRuns

                        ' Runs are split into runs \ 8 and (runs Mod 8) * 2. For example, 45 gives
                        ' 5 and 10.
                        remainder5 = Int(tempbyte2 / 8)

                        remainder3 = (tempbyte2 Mod 8) * 2

                        ' Offset 154 keeps its low nibble and takes the three lowest bits of the
                        ' runs in bits 5 to 7. For 45 this adds 160; offset 155 then gets 5.
                        FS.Seek(tempstartingadd + 154, SeekOrigin.Begin)

                        tempbyte8 = BR.ReadByte()

                        tempbyte8 = tempbyte8 Mod 16

                        tempint3 = remainder3 * 16 + tempbyte8

                        tempbyte2 = tempint3
                        tempbyte3 = remainder5

                        FS.Seek(tempstartingadd + 154, SeekOrigin.Begin)
                        BW.Write(tempbyte2)
                        BW.Write(tempbyte3)

                        'bat hs
                        st1 = Strings.Right(PlayerStatistics(1).sBatHS, 1)
                        ' A not-out score is stored as 256 minus the score, with low-nibble flag 7
                        ' instead of 8. For example, "88*" becomes 168.
                        If st1 = "*" Then
                            cb = Len(PlayerStatistics(1).sBatHS)
                            r = Strings.Left(PlayerStatistics(1).sBatHS, cb - 1)
                            PlayerStatistics(1).sBatHS = 256 - r
                            remainder1 = 7
                        ElseIf st1 <> "*" Then
                            PlayerStatistics(1).sBatHS = PlayerStatistics(1).sBatHS
                            remainder1 = 8
                        End If

                        ' The high nibble of offset 145 is read so only its low nibble, the flag,
                        ' changes.
                        FS.Seek(tempstartingadd + 145, SeekOrigin.Begin)

                        remainder2 = Int(BR.ReadByte() / 16)

                        ' The score goes into the single byte at 144. Any value above 255, such as
                        ' "0*" giving 256, throws on this conversion.
                        tempbyte3 = PlayerStatistics(1).sBatHS

                        tempbyte2 = remainder2 * 16 + remainder1

                        FS.Seek(tempstartingadd + 144, SeekOrigin.Begin)
                        BW.Write(tempbyte3)

                        FS.Seek(tempstartingadd + 145, SeekOrigin.Begin)
                        BW.Write(tempbyte2)

                        FS.Seek(tempstartingadd + 112, SeekOrigin.Begin)

                        ' The word at 112 is packed like the one at 108, with mode 1's
                        ' best-bowling wickets in the lowest 6 bits.
                        templong2 = 192 + PlayerStatistics(1).intRemainder5
                        templong1 = templong2 * 64 + PlayerStatistics(1).intRemainder4

                        templong2 = templong1 * 64 + PlayerStatistics(1).intRemainder3
                        templong1 = templong2 * 64 + PlayerStatistics(1).intRemainder2

                        templong2 = templong1 * 64 + PlayerStatistics(1).intBowlBBIwickets
                        tempuint = Convert.ToUInt32(templong2)

                        FS.Seek(tempstartingadd + 112, SeekOrigin.Begin)

                        BW.Write(tempuint)

                    Case 2

                        st1 = Strings.Right(PlayerStatistics(2).sBatHS, 1)

                        ' A not-out score here is stored as 2048 minus the score and has no flag
                        ' bits. For example, "150*" becomes 1898.
                        If st1 = "*" Then
                            cb = Len(PlayerStatistics(2).sBatHS)
                            r = Strings.Left(PlayerStatistics(2).sBatHS, cb - 1)
                            PlayerStatistics(2).sBatHS = 2048 - r

                        ElseIf st1 <> "*" Then
                            PlayerStatistics(2).sBatHS = PlayerStatistics(2).sBatHS

                        End If


                        ' v is split as v \ 128, (v Mod 128) \ 8 and (v Mod 8) * 2. For 1898 this
                        ' gives 14, 13 and 4.
                        st1 = PlayerStatistics(2).sBatHS
                        remainder2 = Int(st1 / 128)
                        st1 = st1 Mod 128

                        remainder1 = Int(st1 / 8)
                        st1 = st1 Mod 8

                        remainder3 = st1 * 2


                        ' Offset 146 keeps its low nibble and takes v's three lowest bits in bits
                        ' 5 to 7.
                        FS.Seek(tempstartingadd + 146, SeekOrigin.Begin)

                        tempbyte8 = BR.ReadByte() Mod 16
                        tempbyte3 = remainder3 * 16 + tempbyte8

                        ' Offset 147 receives v \ 8. For 1898 that is 14 * 16 + 13 = 237.
                        tempbyte2 = remainder2 * 16 + remainder1

                        FS.Seek(tempstartingadd + 146, SeekOrigin.Begin)

                        BW.Write(tempbyte3)
                        FS.Seek(tempstartingadd + 147, SeekOrigin.Begin)

                        BW.Write(tempbyte2)

                        tempbyte2 = PlayerStatistics(2).bBowlBBIRuns

                        ' The runs are split as runs \ 64 and runs Mod 64. Offset 157 receives
                        ' (runs Mod 64) * 4, leaving its two lowest bits zero. For example, 70
                        ' gives 1 and 24.
                        remainder1 = Int(tempbyte2 / 64)

                        tempbyte2 = tempbyte2 Mod 64

                        remainder3 = Int(tempbyte2 / 4)

                        tempbyte8 = (tempbyte2 Mod 4) * 4

                        tempbyte3 = remainder3 * 16 + tempbyte8


                        ' Offset 158 is read to keep its high nibble; its low nibble receives runs
                        ' \ 64.
                        FS.Seek(tempstartingadd + 158, SeekOrigin.Begin)
                        tempbyte2 = BR.ReadByte()
                        remainder2 = Int(tempbyte2 / 16)

                        tempbyte2 = remainder2 * 16 + remainder1

                        ' The two bytes are written in turn at 157 and 158.
                        FS.Seek(tempstartingadd + 157, SeekOrigin.Begin)

                        BW.Write(tempbyte3)
                        BW.Write(tempbyte2)

                        FS.Seek(tempstartingadd + 112, SeekOrigin.Begin)

                        ' This word holds mode 2's wickets in the second field and mode 1's
                        ' wickets in the lowest field.
                        templong2 = 192 + PlayerStatistics(2).intRemainder5
                        templong1 = templong2 * 64 + PlayerStatistics(2).intRemainder4
                        templong2 = templong1 * 64 + PlayerStatistics(2).intRemainder3

                        templong1 = templong2 * 64 + PlayerStatistics(2).intBowlBBIwickets

                        ' Cases 1, 2 and 3 each write the whole word at 112. Since the loop runs 0
                        ' to 3, only the word from case 3 remains in the record.
                        templong2 = templong1 * 64 + PlayerStatistics(1).intBowlBBIwickets

                        tempuint = Convert.ToUInt32(templong2)

                        FS.Seek(tempstartingadd + 112, SeekOrigin.Begin)

                        BW.Write(tempuint)

                    Case 3

                        ' Mode 3 uses the same 1024-based not-out encoding as mode 0, but its
                        ' flag, 15 or 14, goes in the high nibble of offset 150.
                        st1 = Strings.Right(PlayerStatistics(3).sBatHS, 1)

                        If st1 = "*" Then
                            cb = Len(PlayerStatistics(3).sBatHS)
                            r = Strings.Left(PlayerStatistics(3).sBatHS, cb - 1)
                            PlayerStatistics(3).sBatHS = 1024 - r
                            remainder2 = 15
                        ElseIf st1 <> "*" Then
                            PlayerStatistics(3).sBatHS = PlayerStatistics(3).sBatHS
                            remainder2 = 14
                        End If

                        ' Offset 149 receives (v Mod 64) * 4 and the low nibble of 150 receives v
                        ' \ 64. For example, 200 gives 32 and 14 * 16 + 3 = 227.
                        st1 = PlayerStatistics(3).sBatHS
                        remainder1 = Int(st1 / 64)
                        st1 = st1 Mod 64

                        remainder3 = Int(st1 / 4)
                        st1 = st1 Mod 4

                        tempbyte8 = st1 * 4


                        tempbyte3 = remainder3 * 16 + tempbyte8
                        tempbyte2 = remainder2 * 16 + remainder1

                        ' Both bytes are written whole, with no read of their earlier bits.
                        FS.Seek(tempstartingadd + 149, SeekOrigin.Begin)

                        BW.Write(tempbyte3)
                        FS.Seek(tempstartingadd + 150, SeekOrigin.Begin)

                        BW.Write(tempbyte2)


                        ' In mode 3 the best-bowling runs take the whole byte at 160.
                        tempbyte2 = PlayerStatistics(3).bBowlBBIRuns
                        FS.Seek(tempstartingadd + 160, SeekOrigin.Begin)


                        BW.Write(tempbyte2)

                        FS.Seek(tempstartingadd + 112, SeekOrigin.Begin)

                        ' This is the final word at 112: R5 and R4 of mode 3, then the
                        ' best-bowling wickets of modes 3, 2 and 1.
                        templong2 = 192 + PlayerStatistics(3).intRemainder5
                        templong1 = templong2 * 64 + PlayerStatistics(3).intRemainder4

                        templong2 = templong1 * 64 + PlayerStatistics(3).intBowlBBIwickets
                        templong1 = templong2 * 64 + PlayerStatistics(2).intBowlBBIwickets
                        templong2 = templong1 * 64 + PlayerStatistics(1).intBowlBBIwickets

                        tempuint = Convert.ToUInt32(templong2)

                        FS.Seek(tempstartingadd + 112, SeekOrigin.Begin)

                        BW.Write(tempuint)


                End Select

            Next


            ' tempstartingadd is the record start again here because of the reset inside the loop.
            FS.Seek(tempstartingadd + 212, SeekOrigin.Begin)


            ' The unique face branch clears the top bit of offset 212, picks a random face for the
            ' chosen skin, arranges the face file, sets the face ID to the player ID, and appends
            ' a player element to the XML list.
            If rbnUniqueFace.Checked = True Then
                assignunique()
                ' The byte is read after assignunique(). Its top bit is removed, so for example
                ' 200 becomes 72 and 72 stays 72.
                tempbyte1 = BR.ReadByte()

                If tempbyte1 >= 128 Then
                    tempbyte2 = tempbyte1 - 128
                ElseIf tempbyte1 < 128 Then
                    tempbyte2 = tempbyte1
                End If


                ' rand.Next's upper bound is exclusive, so the picks run 0 to 30, 0 to 23 or 0 to
                ' 15. The seed is the current millisecond, 0 to 999.
                Select Case cbocpskin.SelectedIndex
                    Case 0
                        Dim rand As New Random(DateTime.Now.Millisecond)
                        Dim srctempint As Integer
                        srctempint = rand.Next(0, 31)
                        Call getwhiteface(srctempint)

                    Case 1
                        Dim rand As New Random(DateTime.Now.Millisecond)
                        Dim srctempint As Integer
                        srctempint = rand.Next(0, 24)
                        Call getasianface(srctempint)

                    Case 2
                        Dim rand As New Random(DateTime.Now.Millisecond)
                        Dim srctempint As Integer
                        srctempint = rand.Next(0, 16)


                        Call getdarkface(srctempint)
                End Select

                ' lstfaceid and lstFaceBigfile are matched by position, so the index found for the
                ' face ID selects that face's file name.
                tempint1 = lstfaceid.FindStringExact(updFace.Value)
                lstFaceBigfile.SelectedIndex = tempint1
                strnewfilename = lstFaceBigfile.Text

                ' The player ID is looked up the same way to find the file name this player uses.
                tempint1 = lstfaceid.FindStringExact(txtPlayerID.Text)

                If tempint1 = -1 Then
                    MsgBox("New filename unknown" & vbCrLf & "Use ingame sync method to get filename", vbExclamation)
                    updFace.Value = Me.txtPlayerID.Text

                Else
                    lstFaceBigfile.SelectedIndex = tempint1
                    stroldfilename = lstFaceBigfile.Text

                    ' Files are only moved or extracted when the player's own file is missing. If
                    ' the new file is present it is renamed; otherwise it is extracted from
                    ' data\data.gob.
                    If File.Exists(strCricket07 & stroldfilename) = False Then
                        'old file does not exist
                        'extract new version from data.gob
                        If File.Exists(strCricket07 & strnewfilename) = False Then
                            ' Shell is called with Wait set to True, so the extraction finishes
                            ' before the code continues.
                            Shell("""" & strImpBig & """ /e """ & strCricket07 & "data\data.gob"" """ & strnewfilename & """ """ & strCricket07 & stroldfilename & """", AppWinStyle.MinimizedNoFocus, True)
                        Else
                            File.Move(strCricket07 & strnewfilename, strCricket07 & stroldfilename)
                        End If
                    End If
                End If

                ' The byte at 212, with its top bit cleared, is written back only after the file
                ' handling.
                FS.Seek(tempstartingadd + 212, SeekOrigin.Begin)
                BW.Write(tempbyte2)

                ' In this branch the face ID becomes the player ID, and it is written as a UInt16
                ' at 356.
                updFace.Value = Me.txtPlayerID.Text
                FS.Seek(tempstartingadd + 356, SeekOrigin.Begin)
                tempushort = Convert.ToUInt16(updFace.Value)
                BW.Write(tempushort)


                ' Skin indexes 0, 1 and 2 map to skin codes 1, 2 and 3 for the XML attribute.
                If Me.cbocpskin.SelectedIndex = 0 Then
                    tempbyte3 = 1
                ElseIf Me.cbocpskin.SelectedIndex = 1 Then
                    tempbyte3 = 2
                ElseIf Me.cbocpskin.SelectedIndex = 2 Then
                    tempbyte3 = 3
                End If


                ' This XML file is extracted from data\data.gob the first time, when it is not yet
                ' in the folder.
                Me.strPlayerXML = strCricket07 & "730eef3fd7726e43de955f21083ab000.xml"

                If File.Exists(strPlayerXML) = False Then
                    Call Shell("""" & strImpBig & """ /e """ & strCricket07 & "data\data.gob"" ""730eef3fd7726e43de955f21083ab000.xml"" """ & strPlayerXML & """", AppWinStyle.MinimizedNoFocus, True)
                End If

                Dim Player As XmlDocument = New XmlDocument
                ' With XmlResolver set to Nothing, Load does not fetch external DTDs or entities
                ' named in the file.
                Player.XmlResolver = Nothing
                Player.Load(strPlayerXML)

                Dim tempxmlnode1 As XmlNode = Player.DocumentElement.SelectSingleNode("/config/players")
                Dim xmlplayer As XmlElement

                ' A new element is appended on every unique-face save, and none is removed, so
                ' repeated saves of one player add several entries.
                xmlplayer = Player.CreateElement("player")
                xmlplayer.SetAttribute("medhairstyles", "")
                xmlplayer.SetAttribute("lowhairstyles", "")

                ' location is the face ID just written at 356, which equals the player ID.
                xmlplayer.SetAttribute("location", CStr(tempushort))
                xmlplayer.SetAttribute("name", cboPlayer.Text)
                xmlplayer.SetAttribute("skin", tempbyte3)


                tempxmlnode1 = Player.DocumentElement.SelectSingleNode("/config/players")
                Call tempxmlnode1.AppendChild(xmlplayer)

                ' The XML file is saved before the radio button below is reset.
                Player.Save(strPlayerXML)
                Player = Nothing
                rbncpno.Checked = True
            End If

            ' The generic branch clears the top bit of offset 212, runs the random face pick for
            ' the skin, and writes whatever updFace then holds at 356.
            If Me.rbnGenericFace.Checked = True Then

                FS.Seek(tempstartingadd + 212, SeekOrigin.Begin)

                If Me.rbnGenericFace.Checked = True Then
                    ' The inner test repeats the outer one, so this block always runs whenever the
                    ' outer branch is entered.
                    tempbyte1 = BR.ReadByte()

                    If tempbyte1 >= 128 Then
                        tempbyte2 = tempbyte1 - 128
                    ElseIf tempbyte1 < 128 Then
                        tempbyte2 = tempbyte1
                    End If

                    FS.Seek(tempstartingadd + 212, SeekOrigin.Begin)
                    BW.Write(tempbyte2)
                End If

                ' These three tests are separate Ifs rather than a Select Case, but only one can
                ' match a given SelectedIndex.
                If cbocpskin.SelectedIndex = 0 Then
                    Dim rand As New Random(DateTime.Now.Millisecond)
                    Dim srctempint As Integer
                    srctempint = rand.Next(0, 31)
                    Call getwhiteface(srctempint)
                End If

                If cbocpskin.SelectedIndex = 1 Then
                    Dim rand As New Random(DateTime.Now.Millisecond)
                    Dim srctempint As Integer
                    srctempint = rand.Next(0, 24)
                    Call getasianface(srctempint)
                End If

                If cbocpskin.SelectedIndex = 2 Then
                    Dim rand As New Random(DateTime.Now.Millisecond)
                    Dim srctempint As Integer
                    srctempint = rand.Next(0, 16)

                    Call getdarkface(srctempint)
                End If


                FS.Seek(tempstartingadd + 356, SeekOrigin.Begin)

                tempushort = Convert.ToUInt16(updFace.Value)

                BW.Write(tempushort)


                If rbnNeither.Checked = True Then
                    rbnNeither.Checked = False
                End If
                rbncpno.Checked = True
            End If

            ' All three face options are cleared after each save, so a face is only reassigned
            ' when an option is chosen again.
            rbnUniqueFace.Checked = False
            rbnGenericFace.Checked = False
            rbnNeither.Checked = False


            ' Flush runs only when no exception occurred in the Try.
            BW.Flush()

        Catch Exp As Exception

            ' After the message, the code continues with the part below.
            MessageBox.Show(Exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' This runs after the Try/Catch, so the skill words, traits, name and list refresh below
        ' are written even when the statistics or face part threw. The statistics part leaves
        ' tempstartingadd inside a block when it throws, so it is set back to the record's start.
        tempstartingadd = startoffset + absoluteindex * playlen
        FS.Seek(tempstartingadd + 100, SeekOrigin.Begin)

        ' Each of the five words at 100, 104, 116, 120 and 124 packs five scaledown values as
        ' 6-bit fields under 192. For example, values 1 to 5 in order give 3221225472 + 266240 +
        ' 12288 + 256 + 5.
        templong2 = 192 + scaledown(Me.lbllegside.Text)

        templong1 = templong2 * 64 + scaledown(Me.lblOffside.Text)

        templong2 = templong1 * 64 + scaledown(Me.lblDefence.Text)

        templong1 = templong2 * 64 + scaledown(Me.lblattack.Text)

        templong2 = templong1 * 64 + scaledown(Me.lblconc.Text)

        tempuint = Convert.ToUInt32(templong2)
        FS.Seek(tempstartingadd + 100, SeekOrigin.Begin)
        BW.Write(tempuint)

        ' The two txtunknown fields fill the top two 6-bit fields of the word at 104.
        FS.Seek(tempstartingadd + 104, SeekOrigin.Begin)

        templong2 = 192 + scaledown(Me.txtunknown2.Text)
        templong1 = templong2 * 64 + scaledown(Me.txtunknown1.Text)
        templong2 = templong1 * 64 + scaledown(Me.lblbackfoot.Text)
        templong1 = templong2 * 64 + scaledown(Me.lblfrontfoot.Text)
        templong2 = templong1 * 64 + scaledown(Me.lblstraight.Text)

        tempuint = Convert.ToUInt32(templong2)
        FS.Seek(tempstartingadd + 104, SeekOrigin.Begin)
        BW.Write(tempuint)

        FS.Seek(tempstartingadd + 116, SeekOrigin.Begin)

        templong2 = 192 + scaledown(Me.lblbouncer.Text)
        templong1 = templong2 * 64 + scaledown(Me.lblseam.Text)
        templong2 = templong1 * 64 + scaledown(Me.lblaccuracy.Text)
        templong1 = templong2 * 64 + scaledown(Me.lbldiscipline.Text)
        templong2 = templong1 * 64 + scaledown(Me.txtunknown5.Text)

        tempuint = Convert.ToUInt32(templong2)
        FS.Seek(tempstartingadd + 116, SeekOrigin.Begin)
        BW.Write(tempuint)

        FS.Seek(tempstartingadd + 120, SeekOrigin.Begin)

        templong2 = 192 + scaledown(Me.lblflipper.Text)
        templong1 = templong2 * 64 + scaledown(Me.lblgoogly.Text)
        templong2 = templong1 * 64 + scaledown(Me.lblarmball.Text)
        templong1 = templong2 * 64 + scaledown(Me.lblspin.Text)
        templong2 = templong1 * 64 + scaledown(Me.lblslowerball.Text)

        tempuint = Convert.ToUInt32(templong2)
        FS.Seek(tempstartingadd + 120, SeekOrigin.Begin)
        BW.Write(tempuint)

        FS.Seek(tempstartingadd + 124, SeekOrigin.Begin)

        templong2 = 192 + scaledown(Me.lblagility.Text)
        templong1 = templong2 * 64 + scaledown(Me.lblaccuracy1.Text)
        templong2 = templong1 * 64 + scaledown(Me.lblarmstrength.Text)
        templong1 = templong2 * 64 + scaledown(Me.lbloutswing.Text)
        templong2 = templong1 * 64 + scaledown(Me.lblinswing.Text)

        tempuint = Convert.ToUInt32(templong2)
        FS.Seek(tempstartingadd + 124, SeekOrigin.Begin)
        BW.Write(tempuint)

        'stamina
        Dim shortremainder1 As Short
        Dim shortremainder2 As Short

        ' Only the lowest 6 bits of the 16-bit value at 128 change; the rest are read back and
        ' kept.
        FS.Seek(tempstartingadd + 128, SeekOrigin.Begin)

        ' For example, 50000 splits into 16 in the lowest 6 bits, 13 in the next and 12 above
        ' that; remainder5 is always 0 for a 16-bit value.
        tempint = Convert.ToInt32(BR.ReadUInt16())

        remainder1 = Int(tempint / 64)
        remainder2 = tempint Mod 64

        remainder3 = Int(remainder1 / 64)
        remainder4 = remainder1 Mod 64

        remainder5 = Int(remainder3 / 64)
        remainder6 = remainder3 Mod 64

        ' shortremainder2 rebuilds the value without its low 6 bits, 781 for 50000, so a stamina
        ' of 40 gives 781 * 64 + 40 = 50024.
        shortremainder1 = remainder5 * 64 + remainder6
        shortremainder2 = shortremainder1 * 64 + remainder4
        templong1 = shortremainder2 * 64 + scaledown(Me.lblstamina.Text)

        ' Convert.ToUInt16 throws above 65535. This code is outside the Try, so that exception is
        ' not handled by its Catch.
        tempushort = Convert.ToUInt16(templong1)

        FS.Seek(tempstartingadd + 128, SeekOrigin.Begin)
        BW.Write(tempushort)

        '********************************************************
        'BOWLING DELIVERY STYLES

        Dim strDeliveryStyles As String
        Dim strStraightDrive As String
        Dim strCoverDrive As String
        Dim strSquareDrive As String
        Dim strOnDrive As String
        Dim strLegGlance As String
        Dim strSweep As String
        Dim strLateCut As String
        Dim strSquareCut As String

        ' Each box becomes the character "1" or "0", because an Integer is assigned to a String.
        If chkbowldelivery1.Checked = True Then
            strStraightDrive = 1
        Else : strStraightDrive = 0
        End If

        If chkbowldelivery2.Checked = True Then
            strCoverDrive = 1
        Else : strCoverDrive = 0
        End If

        If chkbowldelivery3.Checked = True Then
            strSquareDrive = 1
        Else : strSquareDrive = 0
        End If

        If chkbowldelivery4.Checked = True Then
            strOnDrive = 1
        Else : strOnDrive = 0
        End If

        If chkbowldelivery5.Checked = True Then
            strLegGlance = 1
        Else : strLegGlance = 0
        End If

        If chkbowldelivery6.Checked = True Then
            strSweep = 1
        Else : strSweep = 0
        End If

        If chkbowldelivery7.Checked = True Then
            strLateCut = 1
        Else : strLateCut = 0
        End If

        If chkbowldelivery8.Checked = True Then
            strSquareCut = 1
        Else : strSquareCut = 0
        End If

        ' The string lists chkbowldelivery8 first and chkbowldelivery1 last. For example, boxes 1
        ' and 3 checked give "00000101".
        strDeliveryStyles = strSquareCut & strLateCut & strSweep & strLegGlance & strOnDrive & strSquareDrive & strCoverDrive & strStraightDrive

        ' Bin2Dec converts the eight-character string into the flag byte.
        tempbyte1 = Bin2Dec(strDeliveryStyles)

        ' The bowling delivery flags go to 352; the wicket-keeper flags, the two BF bytes, and the
        ' two trait bytes follow at 200, 202, 203, 204 and 205.
        FS.Seek(tempstartingadd + 352, SeekOrigin.Begin)
        BW.Write(tempbyte1)

        'wk batting
        Dim strwkglance As String
        Dim strwksweep As String
        Dim strwkshortball As String
        Dim strwkhookshot As String
        Dim strwkconcy As String
        Dim strwkyorker As String
        Dim strwkslowerball As String
        Dim strwkoutsideoff As String

        ' chkwkgoogly fills the last, strwkglance position of the string.
        If chkwkgoogly.Checked = True Then
            strwkglance = 1
        Else : strwkglance = 0
        End If

        If chkwksweep.Checked = True Then
            strwksweep = 1
        Else : strwksweep = 0
        End If


        If chkwkshortball.Checked = True Then
            strwkshortball = 1
        Else : strwkshortball = 0
        End If

        If chkwkhookshot.Checked = True Then
            strwkhookshot = 1
        Else : strwkhookshot = 0
        End If

        If chkwkconc.Checked = True Then
            strwkconcy = 1
        Else : strwkconcy = 0
        End If


        If chkwkyorker.Checked = True Then
            strwkyorker = 1
        Else : strwkyorker = 0
        End If


        If chkwkslowerball.Checked = True Then
            strwkslowerball = 1
        Else : strwkslowerball = 0
        End If

        If chkwkoutsideoff.Checked = True Then
            strwkoutsideoff = 1
        Else : strwkoutsideoff = 0
        End If

        ' chkwkoutsideoff comes first and chkwkgoogly last in the wicket-keeper string.
        strDeliveryStyles = strwkoutsideoff & strwkslowerball & strwkyorker & strwkconcy & strwkhookshot & strwkshortball & strwksweep & strwkglance

        tempbyte1 = Bin2Dec(strDeliveryStyles)

        FS.Seek(tempstartingadd + 200, SeekOrigin.Begin)
        BW.Write(tempbyte1)


        '*******************************************************
        'write BF FILES
        Dim strSquareDrivebf As String
        Dim strCoverDrivebf As String
        Dim strStraightDrivebf As String
        Dim strOnDrivebf As String
        Dim strLegglancebf As String
        Dim strSweepbf As String
        Dim strSquareCutbf As String
        Dim strCoverDrivebf2 As String

        ' chkbfcoverdrive comes first and chksquaredrive last in the string for 202.
        If chksquaredrive.Checked = True Then
            strSquareDrivebf = 1
        Else : strSquareDrivebf = 0
        End If

        If chkcoverdrive.Checked = True Then
            strCoverDrivebf = 1
        Else : strCoverDrivebf = 0
        End If

        If chkstraightdrive.Checked = True Then
            strStraightDrivebf = 1
        Else : strStraightDrivebf = 0
        End If

        If chkondrive.Checked = True Then
            strOnDrivebf = 1
        Else : strOnDrivebf = 0
        End If

        If chklegglance.Checked = True Then
            strLegglancebf = 1
        Else : strLegglancebf = 0
        End If

        If chksweep.Checked = True Then
            strSweepbf = 1
        Else : strSweepbf = 0
        End If

        If chksquarecut.Checked = True Then
            strSquareCutbf = 1
        Else : strSquareCutbf = 0
        End If

        If chkbfcoverdrive.Checked = True Then
            strCoverDrivebf2 = 1
        Else : strCoverDrivebf2 = 0
        End If


        strDeliveryStyles = strCoverDrivebf2 & strSquareCutbf & strSweepbf & strLegglancebf & strOnDrivebf & strStraightDrivebf & strCoverDrivebf & strSquareDrivebf


        tempbyte1 = Bin2Dec(strDeliveryStyles)

        FS.Seek(tempstartingadd + 202, SeekOrigin.Begin)
        BW.Write(tempbyte1)

        Dim strStraightDrivebf2 As String
        Dim strOnDrivebf2 As String
        Dim strGlanceOff As String
        Dim strHook As String
        Dim strPull As String
        Dim strNobody As String
        Dim strNobody2 As String
        Dim strNobody3 As String


        If chkbfstraightdrive.Checked = True Then
            strStraightDrivebf2 = 1
        Else : strStraightDrivebf2 = 0
        End If

        If chkbfondrive.Checked = True Then
            strOnDrivebf2 = 1
        Else : strOnDrivebf2 = 0
        End If

        If chkglanceoffhips.Checked = True Then
            strGlanceOff = 1
        Else : strGlanceOff = 0
        End If

        If chkhook.Checked = True Then
            strHook = 1
        Else : strHook = 0
        End If

        If chkpull.Checked = True Then
            strPull = 1
        Else : strPull = 0
        End If

        ' The three fixed "0" characters take the first three places, so only five boxes control
        ' the byte at 203.
        strNobody = 0
        strNobody2 = 0
        strNobody3 = 0

        ' For example, only hook and pull checked gives "00011000".
        strDeliveryStyles = strNobody3 & strNobody2 & strNobody & strPull & strHook & strGlanceOff & strOnDrivebf2 & strStraightDrivebf2


        tempbyte1 = Bin2Dec(strDeliveryStyles)

        FS.Seek(tempstartingadd + 203, SeekOrigin.Begin)
        BW.Write(tempbyte1)

        Dim strdefwall As String
        Dim strdriver As String
        Dim strtalisman As String
        Dim strslogger As String
        Dim strdemonhooker As String
        Dim strspinexpert As String
        Dim stronedayexpert As String
        Dim strpartnershipbreaker As String

        ' chkpartnershipbreaker comes first and chkdefwall last in the string for 204.
        If chkdefwall.Checked = True Then
            strdefwall = 1
        Else : strdefwall = 0
        End If

        If chkdriver.Checked = True Then
            strdriver = 1
        Else : strdriver = 0
        End If

        If chktalisman.Checked = True Then
            strtalisman = 1
        Else : strtalisman = 0
        End If

        If chkslogger.Checked = True Then
            strslogger = 1
        Else : strslogger = 0
        End If

        If chkdemonhooker.Checked = True Then
            strdemonhooker = 1
        Else : strdemonhooker = 0
        End If

        If chkspinexpert.Checked = True Then
            strspinexpert = 1
        Else : strspinexpert = 0
        End If

        If chkonedayexpert.Checked = True Then
            stronedayexpert = 1
        Else : stronedayexpert = 0
        End If

        If chkpartnershipbreaker.Checked = True Then
            strpartnershipbreaker = 1
        Else : strpartnershipbreaker = 0
        End If


        strDeliveryStyles = strpartnershipbreaker & stronedayexpert & strspinexpert & strdemonhooker & strslogger & strtalisman & strdriver & strdefwall

        tempbyte1 = Bin2Dec(strDeliveryStyles)

        FS.Seek(tempstartingadd + 204, SeekOrigin.Begin)
        BW.Write(tempbyte1)

        Dim strStrikeBowler As String
        Dim strMiser As String
        Dim strTrickster As String
        Dim strWorkHorse As String
        Dim strBullet As String
        Dim strVelcro As String
        Dim strAcrobat As String
        Dim strInjuryFree As String


        ' chkinjuryfree comes first and chkstrikebowler last in the string for 205.
        If chkstrikebowler.Checked = True Then
            strStrikeBowler = 1
        Else : strStrikeBowler = 0
        End If

        If chkmiser.Checked = True Then
            strMiser = 1
        Else : strMiser = 0
        End If

        If chktrickster.Checked = True Then
            strTrickster = 1
        Else : strTrickster = 0
        End If

        If chkworkhorse.Checked = True Then
            strWorkHorse = 1
        Else : strWorkHorse = 0
        End If

        If chkbullet.Checked = True Then
            strBullet = 1
        Else : strBullet = 0
        End If

        If chkvelcro.Checked = True Then
            strVelcro = 1
        Else : strVelcro = 0
        End If

        If chkacrobat.Checked = True Then
            strAcrobat = 1
        Else : strAcrobat = 0
        End If

        If chkinjuryfree.Checked = True Then
            strInjuryFree = 1
        Else : strInjuryFree = 0
        End If

        strDeliveryStyles = strInjuryFree & strAcrobat & strVelcro & strBullet & strWorkHorse & strTrickster & strMiser & strStrikeBowler

        tempbyte1 = Bin2Dec(strDeliveryStyles)

        FS.Seek(tempstartingadd + 205, SeekOrigin.Begin)
        BW.Write(tempbyte1)

        ' These calls run after all the flag bytes are written and before the name is written.
        Call savepersonalinfo()

        multiplechange()
        squadchangersave()


        Dim cda() As Char = New Char(0 To 15) {}
        Dim cda1() As Char = New Char(0 To 15) {}
        Dim tempstr As String

        ' The name is padded with null characters to 16. A name longer than 16 makes the String
        ' constructor throw, outside the Try.
        tempstr = txtplayernametoedit.Text & New String(vbNullChar, 16 - txtplayernametoedit.Text.Length)

        cda = tempstr.ToCharArray

        ' The 16 characters are written at record offset 4.
        FS.Seek(tempstartingadd + 4, SeekOrigin.Begin)
        BW.Write(cda)

        ' The two lists are rebuilt from the file only when the name in cboPlayer differs from the
        ' edited name.
        If cboPlayer.Text <> txtplayernametoedit.Text Then
            Me.lstplayers.Items.Clear()
            Me.lstmasterlist.Items.Clear()

            Dim cdtemp(0 To 16) As Char
            ' The loop reads 1200 records, indexes 0 to 1199, taking the 16 name characters at
            ' offset 4 of each.
            For intcd1 = 0 To 1199
                FS.Seek(startoffset + 4 + intcd1 * playlen, SeekOrigin.Begin)
                cdtemp = BR.ReadChars(16)

                'repopulating form - remove old new - add new old
                lstplayers.Items.Add(Convert.ToString(cdtemp))

                lstmasterlist.Items.Add(Convert.ToString(cdtemp))
            Next

        End If

        Dim tempform24 As Short
        Dim tempform25 As Short
        Dim tempform26 As Short
        ' tempr is the filtered-list position found before the Try, or cboPlayer's selection when
        ' a record was already chosen.
        tempform24 = tempr

        tempform25 = cboStatisticsMode.SelectedIndex

        tempform26 = MyComboBox.SelectedIndex


        ' The entry is replaced in place so the combo keeps its order; a tempr of -1 makes
        ' RemoveAt throw.
        cboPlayer.Items.RemoveAt(tempform24)

        cboPlayer.Items.Insert(tempform24, txtplayernametoedit.Text)

        ' Setting -1 first makes the next assignment an actual change, even when the index is the
        ' same, so any SelectedIndexChanged handler runs again.
        MyComboBox.SelectedIndex = -1
        MyComboBox.SelectedIndex = tempform26

        ' The player and statistics-mode selections are restored after the list change.
        cboPlayer.SelectedIndex = tempform24
        cboStatisticsMode.SelectedIndex = tempform25

    End Sub


End Class
