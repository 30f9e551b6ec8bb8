' Fills the player editor form from one fixed-length record in the open data file each time
' cboPlayer's selection changes. The record's start is worked out from startoffset, absoluteindex
' and playlen. The shared FS stream is then sought to absolute offsets inside that record, and BR
' reads the raw values. Packed 32-bit words are split into 6-bit groups, two fields straddle byte
' and nibble boundaries, and flag bytes are expanded into check boxes. Most numbers go through
' scaleup before reaching a label and its matching trackbar, and the helpers setfilterids,
' personalinfo, buildbigfilenames, bowlingabilitiestoshow and StatsSwitcher run at fixed points
' around these reads.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every value shown here comes from an offset relative to num, so the Seek offsets below are,
    ''' in effect, the layout of one player record.
    ''' </summary>
    Private Sub cboPlayer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPlayer.SelectedIndexChanged

        Dim bowlbyte As Byte
        Dim catchingscaled As Integer

        Dim buffer As UInt32
        Dim first26 As Double
        Dim remainder As Integer
        Dim quotient As Double

        Dim remainder5 As Integer

        Dim buffer64 As Long

        Dim bowlinggroupings As Integer

        ' absoeditswitch is reused as scratch space: first it holds the decoded speed, then each
        ' flag byte, then the length of that byte's binary string.
        Dim absoeditswitch As Integer

        absoeditswitch = 0

        setfilterids()

        Dim num As Integer


        ' An absoluteindex of -1 is mapped to 0, so num below never lands one playlen before
        ' startoffset.
        If absoluteindex = -1 Then
            absoluteindex = 0
        End If


        ' Start of the selected record. For example, with absoluteindex 2, the field at +211 is
        ' read from startoffset + 2 * playlen + 211.
        num = startoffset + (absoluteindex * playlen)

        personalinfo()


        buildbigfilenames()

        ' Each read below is preceded by an absolute Seek, so the position left in FS by the
        ' helpers above or by earlier reads does not matter.
        FS.Seek(num, SeekOrigin.Begin)
        ' BinaryReader reads little-endian, so the two bytes at the record start give a signed ID;
        ' raw values above 32767 appear negative.
        txtPlayerID.Text = CStr(BR.ReadInt16)

        FS.Seek(num + 211, SeekOrigin.Begin)
        ' The byte read (0 to 255) must lie within updBat's Minimum and Maximum, and the same
        ' number is then used as an index into lstBat, so lstBat needs at least that many plus one
        ' entries.
        updBat.Value = CDec(BR.ReadByte)
        lstBat.SelectedIndex = Convert.ToInt32(updBat.Value)

        FS.Seek(num + 356, SeekOrigin.Begin)
        ' The unsigned 16-bit value must fall inside updFace's range or the assignment throws.
        updFace.Value = BR.ReadUInt16


        FS.Seek(num + 100, SeekOrigin.Begin)
        buffer = BR.ReadUInt32()
        ' Long holds every UInt32 value, and each one converts exactly to Double, so the Int(x /
        ' 64) steps below act as exact integer division.
        buffer64 = Convert.ToInt64(buffer)
        ' first26 and quotient take turns holding the running quotient. Each step
        ' must divide the one the previous step wrote, so reordering or mixing up these lines
        ' shifts every later attribute by a group.
        first26 = Int(buffer64 / 64)
        ' The word at +100 holds five 6-bit groups, lowest first; bits 30 and 31 are not shown.
        ' Example: 4227 gives 4227 Mod 64 = 3 for concentration, then 66 Mod 64 = 2 for attack,
        ' then 1 for defence, and 0 for offside and legside.
        remainder = CInt(buffer64 Mod 64)
        ' scaleup's result must fall inside each trackbar's range, because setting TrackBar.Value
        ' outside Minimum..Maximum throws.
        lblconc.Text = CStr(scaleup(remainder))
        tkbConcentration.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblattack.Text = CStr(scaleup(remainder5))
        tkbAttack.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lblDefence.Text = CStr(scaleup(remainder))
        tkbDefence.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblOffside.Text = CStr(scaleup(remainder5))
        tkbOffside.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lbllegside.Text = CStr(scaleup(remainder))
        tkbLegside.Value = scaleup(remainder)


        ' Same five-group split for the word at +104. The fourth and fifth groups go only to text
        ' boxes, with no trackbar.
        FS.Seek(num + 104, SeekOrigin.Begin)
        buffer = BR.ReadUInt32()
        buffer64 = Convert.ToInt64(buffer)
        first26 = Int(buffer64 / 64)
        remainder = CInt(buffer64 Mod 64)
        lblstraight.Text = CStr(scaleup(remainder))
        tkbStraight.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblfrontfoot.Text = CStr(scaleup(remainder5))
        tkbfrontfoot.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lblbackfoot.Text = CStr(scaleup(remainder))
        tkbbackfoot.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        txtunknown1.Text = CStr(scaleup(remainder5))
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        txtunknown2.Text = CStr(scaleup(remainder))

        ' In the word at +108, the second group (bits 6–11) feeds skill and the fourth (bits
        ' 18–23) feeds resilience; the divisions in between still have to run so that those groups
        ' line up.
        FS.Seek(num + 108, SeekOrigin.Begin)
        buffer = BR.ReadUInt32()
        buffer64 = Convert.ToInt64(buffer)
        first26 = Int(buffer64 / 64)
        remainder = CInt(buffer64 Mod 64)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblskill.Text = CStr(scaleup(remainder5))
        tkbskill.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblresilience.Text = CStr(scaleup(remainder5))
        tkbresilience.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)


        ' Word at +116, split the same way: the lowest group goes to txtunknown5, and the next
        ' four go to discipline, accuracy, seam and bouncer.
        FS.Seek(num + 116, SeekOrigin.Begin)
        buffer = BR.ReadUInt32()
        buffer64 = Convert.ToInt64(buffer)
        first26 = Int(buffer64 / 64)
        remainder = CInt(buffer64 Mod 64)
        txtunknown5.Text = CStr(scaleup(remainder))
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lbldiscipline.Text = CStr(scaleup(remainder5))
        tkbdiscipline.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lblaccuracy.Text = CStr(scaleup(remainder))
        tkbaccuracy.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblseam.Text = CStr(scaleup(remainder5))
        tkbseam.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lblbouncer.Text = CStr(scaleup(remainder))
        tkbbouncer.Value = scaleup(remainder)

        ' Word at +120: slower ball, spin, arm ball, googly and flipper, from the lowest group
        ' upward.
        FS.Seek(num + 120, SeekOrigin.Begin)
        buffer = BR.ReadUInt32()
        buffer64 = Convert.ToInt64(buffer)
        first26 = Int(buffer64 / 64)
        remainder = CInt(buffer64 Mod 64)
        lblslowerball.Text = CStr(scaleup(remainder))
        tkbslowerball.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblspin.Text = CStr(scaleup(remainder5))
        tkbspin.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lblarmball.Text = CStr(scaleup(remainder))
        tkbarmball.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblgoogly.Text = CStr(scaleup(remainder5))
        tkbgoogly.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lblflipper.Text = CStr(scaleup(remainder))
        tkbflipper.Value = scaleup(remainder)

        ' Word at +124: inswing, outswing, arm strength, accuracy1 and agility, from the lowest
        ' group upward.
        FS.Seek(num + 124, SeekOrigin.Begin)
        buffer = BR.ReadUInt32()
        buffer64 = Convert.ToInt64(buffer)
        first26 = Int(buffer64 / 64)
        remainder = CInt(buffer64 Mod 64)
        lblinswing.Text = CStr(scaleup(remainder))
        tkbinswing.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lbloutswing.Text = CStr(scaleup(remainder5))
        tkboutswing.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lblarmstrength.Text = CStr(scaleup(remainder))
        tkbarmstrength.Value = scaleup(remainder)
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        lblaccuracy1.Text = CStr(scaleup(remainder5))
        tkbaccuracy1.Value = scaleup(remainder5)
        first26 = Int(quotient / 64)
        remainder = CInt(quotient Mod 64)
        lblagility.Text = CStr(scaleup(remainder))
        tkbagility.Value = scaleup(remainder)


        ' Bytes 128 and 129 must be parsed
        FS.Seek(num + 128, SeekOrigin.Begin)
        bowlinggroupings = Convert.ToInt32(BR.ReadUInt16())
        first26 = Int(bowlinggroupings / 64) ' Get first 10 bits
        remainder = bowlinggroupings Mod 64 ' Gets last 6 bits
        quotient = Int(first26 / 64)
        remainder5 = CInt(first26 Mod 64)
        ' Only the low 6 bits of the 16-bit value reach the form. For example, 261 gives 261 Mod
        ' 64 = 5 as stamina's raw value.
        lblstamina.Text = CStr(scaleup(remainder))
        tkbstamina.Value = scaleup(remainder)

        FS.Seek(num + 134, SeekOrigin.Begin)
        Dim bowlspeedbytenotsplit As Byte
        Dim bowlspeedtwonybblesplit As Byte
        ' Speed straddles two bytes. Its low five bits come from byte +134 (high nibble and bit
        ' 3), and its top bit is bit 0 of byte +135.
        bowlspeedtwonybblesplit = BR.ReadByte()
        first26 = Int(bowlspeedtwonybblesplit / 16)
        remainder = bowlspeedtwonybblesplit Mod 16
        ' Byte +135 is read twice, once here for speed and again below for catching; the two reads
        ' use different bits.
        FS.Seek(num + 135, SeekOrigin.Begin)
        bowlspeedbytenotsplit = BR.ReadByte()
        quotient = Int(bowlspeedbytenotsplit / 16)
        remainder5 = bowlspeedbytenotsplit Mod 16

        ' The three terms rebuild bits 3 to 8 of the little-endian word at +134, that is (word >>
        ' 3) And 63. Example: bytes 90 and 49 give high nibble 5, low nibble 10 (at least 8, so
        ' +1) and 49 Mod 16 Mod 2 = 1, so speed = 32 + 10 + 1 = 43. Likewise 12634 >> 3 = 1579,
        ' and 1579 And 63 = 43.
        If remainder >= 8 Then
            absoeditswitch = CInt((32 * (remainder5 Mod 2)) + (2 * first26) + 1)
        ElseIf remainder < 8 Then
            absoeditswitch = CInt((32 * (remainder5 Mod 2)) + (2 * first26))
        End If
        lblspeed.Text = CStr(scaleup(absoeditswitch))
        tkbspeed.Value = scaleup(absoeditswitch)

        ' This reads the catching attribute
        FS.Seek(num + 135, SeekOrigin.Begin)
        bowlbyte = BR.ReadByte()
        ' 8 * high nibble + Int(low nibble / 2) equals the byte shifted right by one. It uses bits
        ' 1–7, since bit 0 went into speed.
        first26 = Int(bowlbyte / 16)
        remainder = bowlbyte Mod 16
        ' The result is at most 8 * 15 + 7 = 127, so CByte cannot overflow. Example: 49 gives 3 *
        ' 8 + Int(1 / 2) = 24.
        bowlbyte = CByte((8 * first26) + Int(remainder / 2))
        catchingscaled = scaleup(bowlbyte)
        lblcatching.Text = CStr(catchingscaled)
        tkbcatching.Value = catchingscaled

        ' Called only after speed, catching and every bowling trackbar have been set from the
        ' record.
        bowlingabilitiestoshow()


        FS.Seek(num + 352, SeekOrigin.Begin)
        ' The byte at +352 holds eight delivery flags.
        absoeditswitch = BR.ReadByte
        Dim str16 As String
        str16 = Dec2Bin(absoeditswitch)
        ' absoeditswitch now holds the number of characters Dec2Bin returned, which picks how many
        ' zeros to add below.
        absoeditswitch = Len(str16)

        ' Strings of 1 to 7 characters are left-padded with zeros to eight, so Mid positions 1 to
        ' 8 all exist. Any other length is left exactly as Dec2Bin returned it.
        Select Case absoeditswitch
            Case 1
                str16 = "0000000" & str16
            Case 2
                str16 = "000000" & str16
            Case 3
                str16 = "00000" & str16
            Case 4
                str16 = "0000" & str16
            Case 5
                str16 = "000" & str16
            Case 6
                str16 = "00" & str16
            Case 7
                str16 = "0" & str16
        End Select

        Dim cbit As String
        Dim dbit As String
        Dim ebit As String
        Dim fbit As String
        Dim gbit As String
        Dim hbit As String
        Dim ibit As String
        Dim jbit As String

        ' cbit is the first character and jbit the last, so the check boxes are filled from the
        ' string's right end: jbit drives chkbowldelivery1 and cbit drives chkbowldelivery8.
        cbit = Mid(str16, 1, 1)
        dbit = Mid(str16, 2, 1)
        ebit = Mid(str16, 3, 1)
        fbit = Mid(str16, 4, 1)
        gbit = Mid(str16, 5, 1)
        hbit = Mid(str16, 6, 1)
        ibit = Mid(str16, 7, 1)
        jbit = Mid(str16, 8, 1)
        ' Because this is If/ElseIf with no Else, a character other than "1" or "0", such as an
        ' empty Mid result, leaves the box as it was from the previous player.
        If jbit = "1" Then
            chkbowldelivery1.Checked = True
        ElseIf jbit = "0" Then
            chkbowldelivery1.Checked = False
        End If
        If ibit = "1" Then
            chkbowldelivery2.Checked = True
        ElseIf ibit = "0" Then
            chkbowldelivery2.Checked = False
        End If
        If hbit = "1" Then
            chkbowldelivery3.Checked = True
        ElseIf hbit = "0" Then
            chkbowldelivery3.Checked = False
        End If
        If gbit = "1" Then
            chkbowldelivery4.Checked = True
        ElseIf gbit = "0" Then
            chkbowldelivery4.Checked = False
        End If
        If fbit = "1" Then
            chkbowldelivery5.Checked = True
        ElseIf fbit = "0" Then
            chkbowldelivery5.Checked = False
        End If
        If ebit = "1" Then
            chkbowldelivery6.Checked = True
        ElseIf ebit = "0" Then
            chkbowldelivery6.Checked = False
        End If
        If dbit = "1" Then
            chkbowldelivery7.Checked = True
        ElseIf dbit = "0" Then
            chkbowldelivery7.Checked = False
        End If
        If cbit = "1" Then
            chkbowldelivery8.Checked = True
        ElseIf cbit = "0" Then
            chkbowldelivery8.Checked = False
        End If


        ' The flag byte at +200 is expanded with the same padding and the same right-to-left
        ' mapping, this time onto the weakness check boxes.
        FS.Seek(num + 200, SeekOrigin.Begin)
        absoeditswitch = BR.ReadByte
        str16 = Dec2Bin(absoeditswitch)
        absoeditswitch = Len(str16)

        Select Case absoeditswitch
            Case 1
                str16 = "0000000" & str16
            Case 2
                str16 = "000000" & str16
            Case 3
                str16 = "00000" & str16
            Case 4
                str16 = "0000" & str16
            Case 5
                str16 = "000" & str16
            Case 6
                str16 = "00" & str16
            Case 7
                str16 = "0" & str16
        End Select

        cbit = Mid(str16, 1, 1)
        dbit = Mid(str16, 2, 1)
        ebit = Mid(str16, 3, 1)
        fbit = Mid(str16, 4, 1)
        gbit = Mid(str16, 5, 1)
        hbit = Mid(str16, 6, 1)
        ibit = Mid(str16, 7, 1)
        jbit = Mid(str16, 8, 1)
        If jbit = "1" Then
            chkwkgoogly.Checked = True
        ElseIf jbit = "0" Then
            chkwkgoogly.Checked = False
        End If
        If ibit = "1" Then
            chkwksweep.Checked = True
        ElseIf ibit = "0" Then
            chkwksweep.Checked = False
        End If
        If hbit = "1" Then
            chkwkshortball.Checked = True
        ElseIf hbit = "0" Then
            chkwkshortball.Checked = False
        End If
        If gbit = "1" Then
            chkwkhookshot.Checked = True
        ElseIf gbit = "0" Then
            chkwkhookshot.Checked = False
        End If
        If fbit = "1" Then
            chkwkconc.Checked = True
        ElseIf fbit = "0" Then
            chkwkconc.Checked = False
        End If
        If ebit = "1" Then
            chkwkyorker.Checked = True
        ElseIf ebit = "0" Then
            chkwkyorker.Checked = False
        End If
        If dbit = "1" Then
            chkwkslowerball.Checked = True
        ElseIf dbit = "0" Then
            chkwkslowerball.Checked = False
        End If
        If cbit = "1" Then
            chkwkoutsideoff.Checked = True
        ElseIf cbit = "0" Then
            chkwkoutsideoff.Checked = False
        End If


        ' Flag byte at +202: eight batting-shot check boxes. chksquaredrive takes the last
        ' character and chkbfcoverdrive the first.
        FS.Seek(num + 202, SeekOrigin.Begin)
        absoeditswitch = BR.ReadByte
        str16 = Dec2Bin(absoeditswitch)
        absoeditswitch = Len(str16)

        Select Case absoeditswitch
            Case 1
                str16 = "0000000" & str16
            Case 2
                str16 = "000000" & str16
            Case 3
                str16 = "00000" & str16
            Case 4
                str16 = "0000" & str16
            Case 5
                str16 = "000" & str16
            Case 6
                str16 = "00" & str16
            Case 7
                str16 = "0" & str16
        End Select

        cbit = Mid(str16, 1, 1)
        dbit = Mid(str16, 2, 1)
        ebit = Mid(str16, 3, 1)
        fbit = Mid(str16, 4, 1)
        gbit = Mid(str16, 5, 1)
        hbit = Mid(str16, 6, 1)
        ibit = Mid(str16, 7, 1)
        jbit = Mid(str16, 8, 1)
        If jbit = "1" Then
            chksquaredrive.Checked = True
        ElseIf jbit = "0" Then
            chksquaredrive.Checked = False
        End If
        If ibit = "1" Then
            chkcoverdrive.Checked = True
        ElseIf ibit = "0" Then
            chkcoverdrive.Checked = False
        End If
        If hbit = "1" Then
            chkstraightdrive.Checked = True
        ElseIf hbit = "0" Then
            chkstraightdrive.Checked = False
        End If
        If gbit = "1" Then
            chkondrive.Checked = True
        ElseIf gbit = "0" Then
            chkondrive.Checked = False
        End If
        If fbit = "1" Then
            chklegglance.Checked = True
        ElseIf fbit = "0" Then
            chklegglance.Checked = False
        End If
        If ebit = "1" Then
            chksweep.Checked = True
        ElseIf ebit = "0" Then
            chksweep.Checked = False
        End If
        If dbit = "1" Then
            chksquarecut.Checked = True
        ElseIf dbit = "0" Then
            chksquarecut.Checked = False
        End If
        If cbit = "1" Then
            chkbfcoverdrive.Checked = True
        ElseIf cbit = "0" Then
            chkbfcoverdrive.Checked = False
        End If


        ' In the flag byte at +203, only the last five characters (jbit back to fbit) set check
        ' boxes.
        FS.Seek(num + 203, SeekOrigin.Begin)
        absoeditswitch = BR.ReadByte
        str16 = Dec2Bin(absoeditswitch)
        absoeditswitch = Len(str16)

        Select Case absoeditswitch
            Case 1
                str16 = "0000000" & str16
            Case 2
                str16 = "000000" & str16
            Case 3
                str16 = "00000" & str16
            Case 4
                str16 = "0000" & str16
            Case 5
                str16 = "000" & str16
            Case 6
                str16 = "00" & str16
            Case 7
                str16 = "0" & str16
        End Select

        cbit = Mid(str16, 1, 1)
        dbit = Mid(str16, 2, 1)
        ebit = Mid(str16, 3, 1)
        fbit = Mid(str16, 4, 1)
        gbit = Mid(str16, 5, 1)
        hbit = Mid(str16, 6, 1)
        ibit = Mid(str16, 7, 1)
        jbit = Mid(str16, 8, 1)
        If jbit = "1" Then
            chkbfstraightdrive.Checked = True
        ElseIf jbit = "0" Then
            chkbfstraightdrive.Checked = False
        End If
        If ibit = "1" Then
            chkbfondrive.Checked = True
        ElseIf ibit = "0" Then
            chkbfondrive.Checked = False
        End If
        If hbit = "1" Then
            chkglanceoffhips.Checked = True
        ElseIf hbit = "0" Then
            chkglanceoffhips.Checked = False
        End If
        If gbit = "1" Then
            chkhook.Checked = True
        ElseIf gbit = "0" Then
            chkhook.Checked = False
        End If
        If fbit = "1" Then
            chkpull.Checked = True
        ElseIf fbit = "0" Then
            chkpull.Checked = False
        End If


        ' Flag byte at +204: eight trait check boxes, from chkdefwall (last character) to
        ' chkpartnershipbreaker (first).
        FS.Seek(num + 204, SeekOrigin.Begin)
        absoeditswitch = BR.ReadByte
        str16 = Dec2Bin(absoeditswitch)
        absoeditswitch = Len(str16)

        Select Case absoeditswitch
            Case 1
                str16 = "0000000" & str16
            Case 2
                str16 = "000000" & str16
            Case 3
                str16 = "00000" & str16
            Case 4
                str16 = "0000" & str16
            Case 5
                str16 = "000" & str16
            Case 6
                str16 = "00" & str16
            Case 7
                str16 = "0" & str16
        End Select

        cbit = Mid(str16, 1, 1)
        dbit = Mid(str16, 2, 1)
        ebit = Mid(str16, 3, 1)
        fbit = Mid(str16, 4, 1)
        gbit = Mid(str16, 5, 1)
        hbit = Mid(str16, 6, 1)
        ibit = Mid(str16, 7, 1)
        jbit = Mid(str16, 8, 1)
        If jbit = "1" Then
            chkdefwall.Checked = True
        ElseIf jbit = "0" Then
            chkdefwall.Checked = False
        End If
        If ibit = "1" Then
            chkdriver.Checked = True
        ElseIf ibit = "0" Then
            chkdriver.Checked = False
        End If
        If hbit = "1" Then
            chktalisman.Checked = True
        ElseIf hbit = "0" Then
            chktalisman.Checked = False
        End If
        If gbit = "1" Then
            chkslogger.Checked = True
        ElseIf gbit = "0" Then
            chkslogger.Checked = False
        End If
        If fbit = "1" Then
            chkdemonhooker.Checked = True
        ElseIf fbit = "0" Then
            chkdemonhooker.Checked = False
        End If
        If ebit = "1" Then
            chkspinexpert.Checked = True
        ElseIf ebit = "0" Then
            chkspinexpert.Checked = False
        End If
        If dbit = "1" Then
            chkonedayexpert.Checked = True
        ElseIf dbit = "0" Then
            chkonedayexpert.Checked = False
        End If
        If cbit = "1" Then
            chkpartnershipbreaker.Checked = True
        ElseIf cbit = "0" Then
            chkpartnershipbreaker.Checked = False
        End If


        ' Flag byte at +205: eight more trait check boxes, from chkstrikebowler (last character)
        ' to chkinjuryfree (first).
        FS.Seek(num + 205, SeekOrigin.Begin)
        absoeditswitch = BR.ReadByte
        str16 = Dec2Bin(absoeditswitch)
        absoeditswitch = Len(str16)

        Select Case absoeditswitch
            Case 1
                str16 = "0000000" & str16
            Case 2
                str16 = "000000" & str16
            Case 3
                str16 = "00000" & str16
            Case 4
                str16 = "0000" & str16
            Case 5
                str16 = "000" & str16
            Case 6
                str16 = "00" & str16
            Case 7
                str16 = "0" & str16
        End Select

        cbit = Mid(str16, 1, 1)
        dbit = Mid(str16, 2, 1)
        ebit = Mid(str16, 3, 1)
        fbit = Mid(str16, 4, 1)
        gbit = Mid(str16, 5, 1)
        hbit = Mid(str16, 6, 1)
        ibit = Mid(str16, 7, 1)
        jbit = Mid(str16, 8, 1)
        If jbit = "1" Then
            chkstrikebowler.Checked = True
        ElseIf jbit = "0" Then
            chkstrikebowler.Checked = False
        End If
        If ibit = "1" Then
            chkmiser.Checked = True
        ElseIf ibit = "0" Then
            chkmiser.Checked = False
        End If
        If hbit = "1" Then
            chktrickster.Checked = True
        ElseIf hbit = "0" Then
            chktrickster.Checked = False
        End If
        If gbit = "1" Then
            chkworkhorse.Checked = True
        ElseIf gbit = "0" Then
            chkworkhorse.Checked = False
        End If
        If fbit = "1" Then
            chkbullet.Checked = True
        ElseIf fbit = "0" Then
            chkbullet.Checked = False
        End If
        If ebit = "1" Then
            chkvelcro.Checked = True
        ElseIf ebit = "0" Then
            chkvelcro.Checked = False
        End If
        If dbit = "1" Then
            chkacrobat.Checked = True
        ElseIf dbit = "0" Then
            chkacrobat.Checked = False
        End If
        If cbit = "1" Then
            chkinjuryfree.Checked = True
        ElseIf cbit = "0" Then
            chkinjuryfree.Checked = False
        End If


        Dim countsearch As Byte
        countsearch = 0
        ' The exit test comes after the body, so StatsSwitcher is called with 0, 1, 2 and 3, four
        ' calls in all, before the test sees 4.
        Do
            StatsSwitcher(countsearch)
            countsearch = CByte(countsearch + 1)
        Loop Until countsearch = 4

        ' Assigning a ComboBox the SelectedIndex it already has raises no SelectedIndexChanged.
        ' For that reason, when mode 0 is already selected, StatsSwitcher(0) is called directly;
        ' otherwise the index is changed to 0.
        If cboStatisticsMode.SelectedIndex = 0 Then
            StatsSwitcher(0)
        Else
            cboStatisticsMode.SelectedIndex = 0
        End If

        ' Keeps the filter list on the same position as cboPlayer, but only when it already has a
        ' selection. cboPlayer's index must also be valid in cbofilterids, or the assignment
        ' throws.
        If cbofilterids.SelectedIndex <> -1 Then
            cbofilterids.SelectedIndex = cboPlayer.SelectedIndex
        End If

    End Sub


End Class
