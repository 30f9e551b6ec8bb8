' Loads one player record from a binary stream into the form's controls, and writes those controls
' back into the same record. A record starts at startoffset + absoluteindex * playlen, and most
' fields sit at fixed byte offsets packed as two 4-bit halves, read with value / 16 and value Mod
' 16 and rebuilt with high * 16 + low. personalinfo reads the batting, bowling, fielding, birth
' date, player type, nationality and appearance fields, and savepersonalinfo reverses each mapping
' through BW. Every read or write is preceded by a Seek on FS, because the other helpers move the
' shared stream position. The track bar handlers copy values into labels, and savepersonalinfo
' reads the speed and catching values back from those labels rather than from the track bars.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.File
Imports System.Diagnostics.Process

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Personal"
    ''' <summary>
    ''' Showing the unique-face controls also ticks sunscreamc, and switching away hides it and
    ''' unticks it, so its state always follows this radio button.
    ''' </summary>
    Private Sub rbnUniqueFace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnUniqueFace.CheckedChanged
        cbocpskin.Visible = rbnUniqueFace.Checked
        sunscreamc.Visible = rbnUniqueFace.Checked
        sunscreamc.Checked = rbnUniqueFace.Checked
    End Sub
    Private Sub rbnGenericFace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnGenericFace.CheckedChanged
        cbocpskin.Visible = rbnGenericFace.Checked
    End Sub
    ''' <summary>
    ''' Each track bar handler here copies its Integer value into its label; Option Strict Off lets
    ''' the number convert to text implicitly.
    ''' </summary>
    Private Sub tkbConcentration_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbConcentration.ValueChanged
        lblconc.Text = tkbConcentration.Value
    End Sub
    Private Sub tkbAttack_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbAttack.ValueChanged
        lblattack.Text = tkbAttack.Value
    End Sub
    Private Sub tkbDefence_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbDefence.ValueChanged
        lblDefence.Text = tkbDefence.Value
    End Sub
    Private Sub tkbOffside_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbOffside.ValueChanged
        lblOffside.Text = tkbOffside.Value
    End Sub
    Private Sub tkbLegside_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbLegside.ValueChanged
        lbllegside.Text = tkbLegside.Value
    End Sub
    Private Sub tkbStraight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbStraight.ValueChanged
        lblstraight.Text = tkbStraight.Value
    End Sub
    Private Sub tkbfrontfoot_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbfrontfoot.ValueChanged
        lblfrontfoot.Text = tkbfrontfoot.Value
    End Sub
    Private Sub tkbbackfoot_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbbackfoot.ValueChanged
        lblbackfoot.Text = tkbbackfoot.Value
    End Sub
    Private Sub tkbskill_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbskill.ValueChanged
        lblskill.Text = tkbskill.Value
    End Sub
    Private Sub tkbresilience_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbresilience.ValueChanged
        lblresilience.Text = tkbresilience.Value
    End Sub
    ''' <summary>
    ''' Only the low nibble of byte 132, the bowling type code, is passed on to
    ''' bowlingabilitiestoshow_module. For example, a byte of 35 splits into high nibble 2 and low
    ''' nibble 3, and the module receives 3.
    ''' </summary>
    Private Sub bowlingabilitiestoshow()
        ' An index of -1 means no player is selected, so the first record is used; this also
        ' changes the shared absoluteindex field for later calls.
        If absoluteindex = -1 Then absoluteindex = 0
        Dim playeroffset As Integer = startoffset + (absoluteindex * playlen)
        Dim upper As Double
        Dim lower As Integer
        Dim outabl As Byte
        FS.Seek(playeroffset + 132, SeekOrigin.Begin)
        outabl = BR.ReadByte
        upper = Int(outabl / 16)
        lower = outabl Mod 16
        bowlingabilitiestoshow_module(lower)
    End Sub

#End Region


#Region "Bowling"


    Private Sub tkbaccuracy_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbaccuracy.ValueChanged
        lblaccuracy.Text = tkbaccuracy.Value
    End Sub

    Private Sub tkbdiscipline_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbdiscipline.ValueChanged
        lbldiscipline.Text = tkbdiscipline.Value
    End Sub

    Private Sub tkbseam_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbseam.ValueChanged
        lblseam.Text = tkbseam.Value
    End Sub

    Private Sub tkbbouncer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbbouncer.ValueChanged
        lblbouncer.Text = tkbbouncer.Value
    End Sub

    Private Sub tkbslowerball_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbslowerball.ValueChanged
        lblslowerball.Text = tkbslowerball.Value
    End Sub

    Private Sub tkbarmball_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbarmball.ValueChanged
        lblarmball.Text = tkbarmball.Value
    End Sub

    Private Sub tkbgoogly_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbgoogly.ValueChanged
        lblgoogly.Text = tkbgoogly.Value
    End Sub

    Private Sub tkbflipper_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbflipper.ValueChanged
        lblflipper.Text = tkbflipper.Value

    End Sub

    Private Sub tkbinswing_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbinswing.ValueChanged
        lblinswing.Text = tkbinswing.Value
    End Sub

    Private Sub tkboutswing_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkboutswing.ValueChanged
        lbloutswing.Text = tkboutswing.Value
    End Sub

    Private Sub tkbarmstrength_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbarmstrength.ValueChanged
        lblarmstrength.Text = tkbarmstrength.Value
    End Sub

    Private Sub tkbagility_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbagility.ValueChanged
        lblagility.Text = tkbagility.Value
    End Sub

    Private Sub tkbstamina_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbstamina.ValueChanged
        lblstamina.Text = tkbstamina.Value
    End Sub


#End Region

#Region "Fielding"


    Private Sub tkbaccuracy1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbaccuracy1.ValueChanged
        lblaccuracy1.Text = tkbaccuracy1.Value
    End Sub

    ''' <summary>
    ''' savepersonalinfo rescales lblspeed.Text, not the track bar, so this label must stay in step
    ''' with the track bar for the run speed to be saved.
    ''' </summary>
    Private Sub tkbspeed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbspeed.ValueChanged
        lblspeed.Text = tkbspeed.Value
    End Sub

    ''' <summary>
    ''' savepersonalinfo reads lblcatching.Text when it builds byte 135, so this label is the value
    ''' that gets stored.
    ''' </summary>
    Private Sub tkbcatching_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbcatching.ValueChanged
        lblcatching.Text = tkbcatching.Value
    End Sub
#End Region


    ''' <summary>
    ''' Fills the personal, fielding and appearance controls from one record. Each field is located
    ''' by seeking to its offset, then decoded into nibbles or bits and mapped through fixed tables
    ''' to combo box indexes. A combination outside a table leaves the control as it was. The method
    ''' calls commentarynames partway through, and it sets sccheck, which savepersonalinfo later
    ''' compares against.
    ''' </summary>
    Private Sub personalinfo()

        If absoluteindex = -1 Then absoluteindex = 0
        Dim outbat, outbowl, playeroffset As Integer
        Dim batupper, bowlupper As Double
        Dim batlower, bowllower As Integer

        playeroffset = startoffset + (absoluteindex * playlen)
        Dim bat, field As Byte

        '*************************************************************
        '************BATTING**************


        FS.Seek(playeroffset + 130, SeekOrigin.Begin)
        ' The batting stance uses the high nibble of byte 130 and both nibbles of byte 131; the
        ' low nibble of byte 130 is not used here and is kept as it is on save.
        bat = BR.ReadByte
        batupper = Int(bat / 16)
        batlower = bat Mod 16

        FS.Seek(playeroffset + 131, SeekOrigin.Begin)
        field = BR.ReadByte
        bowlupper = Int(field / 16)
        bowllower = field Mod 16

        ' A high nibble of 8 in byte 130 gives the reverse positions (1 or 2), and 0 gives the
        ' orthodox ones (0 or 3). In byte 131, a high nibble of 1 selects style 2, a low-nibble
        ' value of 8 selects style 1, and bit 0 selects the trailing-arm position. For example,
        ' bytes 128 and 9 give style 1 and position 2.
        Select Case batupper
            Case 0
                Select Case bowlupper
                    Case 0
                        Select Case bowllower
                            Case 0
                                'right grip, Leading arm right, orthodox
                                cbobatstyle.SelectedIndex = 0
                                cbobatpos.SelectedIndex = 0
                            Case 1
                                'right grip, trailing arm right, orthodox
                                cbobatstyle.SelectedIndex = 0
                                cbobatpos.SelectedIndex = 3
                            Case 8
                                'left grip, Leading arm right, orthodox
                                cbobatstyle.SelectedIndex = 1
                                cbobatpos.SelectedIndex = 0
                            Case 9
                                'left grip, trailing arm right, orthodox
                                cbobatstyle.SelectedIndex = 1
                                cbobatpos.SelectedIndex = 3
                        End Select
                    Case 1
                        Select Case bowllower
                            Case 0
                                'right grip, Leading arm left, orthodox
                                cbobatstyle.SelectedIndex = 2
                                cbobatpos.SelectedIndex = 0
                            Case 1
                                'right grip, trailing arm left, orthodox
                                cbobatstyle.SelectedIndex = 2
                                cbobatpos.SelectedIndex = 3
                        End Select
                End Select
            Case 8
                Select Case bowlupper
                    Case 0
                        Select Case bowllower
                            Case 0
                                'right grip, Leading arm right, Reverse
                                cbobatstyle.SelectedIndex = 0
                                cbobatpos.SelectedIndex = 1
                            Case 1
                                'right grip, trailing arm right, Reverse
                                cbobatstyle.SelectedIndex = 0
                                cbobatpos.SelectedIndex = 2
                            Case 8
                                'left grip, Leading arm right, Reverse
                                cbobatstyle.SelectedIndex = 1
                                cbobatpos.SelectedIndex = 1
                            Case 9
                                'left grip, trailing arm right, Reverse
                                cbobatstyle.SelectedIndex = 1
                                cbobatpos.SelectedIndex = 2
                        End Select
                    Case 1
                        Select Case bowllower
                            Case 0
                                'right grip, Leading arm left, Reverse
                                cbobatstyle.SelectedIndex = 2
                                cbobatpos.SelectedIndex = 1
                            Case 1
                                'right grip, trailing arm left, Reverse
                                cbobatstyle.SelectedIndex = 2
                                cbobatpos.SelectedIndex = 2
                        End Select
                End Select

        End Select
        '************BOWLING******************

        FS.Seek(playeroffset + 132, SeekOrigin.Begin)
        ' Byte 132 holds the bowling style in the high nibble (0 to 2) and the type in the low
        ' nibble, where type index = 9 - nibble. For example, 19 gives style 1 and type index 6.
        bat = BR.ReadByte
        batupper = Int(bat / 16)
        batlower = bat Mod 16

        Select Case batupper
            Case 0
                cbobowlstyle.SelectedIndex = 0
            Case 1
                cbobowlstyle.SelectedIndex = 1
            Case 2
                cbobowlstyle.SelectedIndex = 2
        End Select

        Select Case batlower
            Case 0
                cbobowltype.SelectedIndex = 9
            Case 1
                cbobowltype.SelectedIndex = 8
            Case 2
                cbobowltype.SelectedIndex = 7
            Case 3
                cbobowltype.SelectedIndex = 6
            Case 4
                cbobowltype.SelectedIndex = 5
            Case 5
                cbobowltype.SelectedIndex = 4
            Case 6
                cbobowltype.SelectedIndex = 3
            Case 7
                cbobowltype.SelectedIndex = 2
            Case 8
                cbobowltype.SelectedIndex = 1
            Case 9
                cbobowltype.SelectedIndex = 0

        End Select

        '***************FIELDING******************
        FS.Seek(playeroffset + 133, SeekOrigin.Begin)
        ' Byte 133 stores the primary fielding position in bits 2-3 of its low nibble, and bit 0
        ' of its high nibble picks the odd-index half. The hand bits sit in bits 0-1 of the low
        ' nibble, and the secondary position in bits 2-3 of the high nibble. Bit 0 of byte 134's
        ' low nibble completes the secondary position.
        bat = BR.ReadByte
        batupper = Int(bat / 16)
        batlower = bat Mod 16

        FS.Seek(playeroffset + 134, SeekOrigin.Begin)
        field = BR.ReadByte
        bowlupper = Int(field / 16)
        bowllower = field Mod 16


        ' Low nibble groups 0-3, 4-7, 8-11 and 12-15 map to indexes 0, 4, 1, 5 when the high
        ' nibble is even, and to 2, 6, 3, 7 when it is odd. This mirrors the bowltype and
        ' fieldtype table in savepersonalinfo.
        Dim mod2 As Byte = batupper Mod 2
        If batlower >= 0 And batlower <= 3 And mod2 = 0 Then
            cbofieldprimary.SelectedIndex = 0
        ElseIf batlower >= 4 And batlower <= 7 And mod2 = 0 Then
            cbofieldprimary.SelectedIndex = 4
        ElseIf batlower >= 8 And batlower <= 11 And mod2 = 0 Then
            cbofieldprimary.SelectedIndex = 1
        ElseIf batlower >= 12 And batlower <= 15 And mod2 = 0 Then
            cbofieldprimary.SelectedIndex = 5
        ElseIf batlower >= 0 And batlower <= 3 And mod2 = 1 Then
            cbofieldprimary.SelectedIndex = 2
        ElseIf batlower >= 4 And batlower <= 7 And mod2 = 1 Then
            cbofieldprimary.SelectedIndex = 6
        ElseIf batlower >= 8 And batlower <= 11 And mod2 = 1 Then
            cbofieldprimary.SelectedIndex = 3
        ElseIf batlower >= 12 And batlower <= 15 And mod2 = 1 Then
            cbofieldprimary.SelectedIndex = 7
        End If

        ' After the Mod 4, bit 1 of the value is the fielding hand and bit 0 is the batting hand;
        ' for example, 2 means fielding hand 1 and batting hand 0.
        batlower = batlower Mod 4
        Select Case batlower
            Case 0
                cbofieldhand.SelectedIndex = 0
                cbobathand.SelectedIndex = 0
            Case 1
                cbofieldhand.SelectedIndex = 0
                cbobathand.SelectedIndex = 1
            Case 2
                cbofieldhand.SelectedIndex = 1
                cbobathand.SelectedIndex = 0
            Case 3
                cbofieldhand.SelectedIndex = 1
                cbobathand.SelectedIndex = 1
        End Select


        ' And binds tighter than Or in VB, so each test reads as (nibble = a And even) Or (nibble
        ' = b And even). The high nibble of byte 133 is the secondary base (0, 4, 8 or 12) plus
        ' the primary parity bit, so each pair such as 4/5 maps to one index. Values such as 2 or
        ' 3 match nothing.
        mod2 = bowllower Mod 2
        If batupper = 0 And mod2 = 0 Or batupper = 1 And mod2 = 0 Then
            cbofieldsecondary.SelectedIndex = 0
        ElseIf batupper = 4 And mod2 = 0 Or batupper = 5 And mod2 = 0 Then
            cbofieldsecondary.SelectedIndex = 4
        ElseIf batupper = 8 And mod2 = 0 Or batupper = 9 And mod2 = 0 Then
            cbofieldsecondary.SelectedIndex = 1
        ElseIf batupper = 12 And mod2 = 0 Or batupper = 13 And mod2 = 0 Then
            cbofieldsecondary.SelectedIndex = 5

            'for odd range
        ElseIf batupper = 0 And mod2 = 1 Or batupper = 1 And mod2 = 1 Then
            cbofieldsecondary.SelectedIndex = 2
        ElseIf batupper = 4 And mod2 = 1 Or batupper = 5 And mod2 = 1 Then
            cbofieldsecondary.SelectedIndex = 6
        ElseIf batupper = 8 And mod2 = 1 Or batupper = 9 And mod2 = 1 Then
            cbofieldsecondary.SelectedIndex = 3
        ElseIf batupper = 12 And mod2 = 1 Or batupper = 13 And mod2 = 1 Then
            cbofieldsecondary.SelectedIndex = 7
        End If

        '****** FOR DATE OF BIRTH******

        FS.Seek(playeroffset + 348, SeekOrigin.Begin)
        ' The three ReadByte calls move forward from one seek, through day (348), month (349,
        ' stored zero-based) and year (350, stored as years after 1900). For example, bytes 15, 2
        ' and 85 show as 15, 3 and 1985.
        txtdobday.Text = BR.ReadByte
        txtdobmonth.Text = BR.ReadByte + 1
        txtdobyear.Text = CDbl("1900") + BR.ReadByte

        '*********RETIRED AND PLAYER TYPE******
        FS.Seek(playeroffset + 351, SeekOrigin.Begin)
        ' The low nibble of byte 351 holds the player type as index + 1 (1 to 10). A 0 or a value
        ' of 11 to 15 leaves the combo box unchanged, and the high nibble is kept as it is on
        ' save.
        field = BR.ReadByte
        bowllower = field Mod 16

        Select Case bowllower
            Case 10
                cboplayertype.SelectedIndex = 9
            Case 1
                cboplayertype.SelectedIndex = 0
            Case 2
                cboplayertype.SelectedIndex = 1
            Case 3
                cboplayertype.SelectedIndex = 2
            Case 4
                cboplayertype.SelectedIndex = 3
            Case 5
                cboplayertype.SelectedIndex = 4
            Case 6
                cboplayertype.SelectedIndex = 5
            Case 7
                cboplayertype.SelectedIndex = 6
            Case 8
                cboplayertype.SelectedIndex = 7
            Case 9
                cboplayertype.SelectedIndex = 8
        End Select

        '*****PLAYER TYPE NAME AND COMMENTARY ID**********

        txtplayernametoedit.Text = cboPlayer.Text

        ' commentarynames seeks to offset 2 and moves the shared stream position, which is why the
        ' nationality read below seeks again first.
        commentarynames()


        '***************NATIONALITY***********************
        'nationality
        FS.Seek(playeroffset + 216, SeekOrigin.Begin)
        ' Nationality is a 4-byte integer at offset 216 with one bit set per country, and 0 maps
        ' to index 18. The index order does not follow the bit order (16384 is index 0, 65536 is
        ' index 11). A value with more than one bit set, or with 32768, matches no case.
        outbat = BR.ReadInt32


        Select Case outbat
            Case 0
                cbonationality.SelectedIndex = 18
            Case 1
                cbonationality.SelectedIndex = 1
            Case 2
                cbonationality.SelectedIndex = 2
            Case 4
                cbonationality.SelectedIndex = 3
            Case 8
                cbonationality.SelectedIndex = 4
            Case 16
                cbonationality.SelectedIndex = 5
            Case 32
                cbonationality.SelectedIndex = 6
            Case 64
                cbonationality.SelectedIndex = 7
            Case 128
                cbonationality.SelectedIndex = 8
            Case 256
                cbonationality.SelectedIndex = 9
            Case 512
                cbonationality.SelectedIndex = 10
            Case 1024
                cbonationality.SelectedIndex = 12
            Case 2048
                cbonationality.SelectedIndex = 13
            Case 4096
                cbonationality.SelectedIndex = 14
            Case 8192
                cbonationality.SelectedIndex = 15
            Case 16384
                cbonationality.SelectedIndex = 0
            Case 65536
                cbonationality.SelectedIndex = 11
            Case 131072
                cbonationality.SelectedIndex = 16
            Case 262144
                cbonationality.SelectedIndex = 17
        End Select

        '************APPERENCE TAB*************
        cboheadwear.SelectedIndex = 0
        ' In byte 212, the high nibble bits are 8 = the rbncpyes option, 4 = headwear 3, 2 = towel
        ' and 1 = wristband. The low nibble bits are 8 = headwear 2, 4 = headwear 1, 2 = suncream
        ' and 1 = shades. Each bit is peeled from the top by dividing and subtracting. For
        ' example, 166 gives rbncpyes, towel, headwear 1 and suncream.
        FS.Seek(playeroffset + 212, SeekOrigin.Begin)
        bat = BR.ReadByte
        batupper = Int(bat / 16)
        batlower = bat Mod 16
        outbat = Int(batupper / 8)
        If outbat = 1 Then
            rbncpyes.Checked = True
        ElseIf outbat = 0 Then
            rbncpno.Checked = True
        End If
        batupper = batupper - outbat * 8
        outbowl = Int(batupper / 4)
        'headwear here
        If outbowl = 1 Then
            cboheadwear.SelectedIndex = 3
        End If
        batupper = batupper - outbowl * 4

        outbat = Int(batupper / 2)
        If outbat = 1 Then
            chktowel.Checked = True
        Else : chktowel.Checked = False
        End If
        batupper = batupper - outbat * 2

        outbowl = Int(batupper / 1)
        If outbowl = 1 Then
            chkwristband.Checked = True
        Else : chkwristband.Checked = False
        End If

        ' Headwear is set in the order 3, then 2, then 1, so when several headwear bits are set
        ' the last one matched, the lowest index, is what the combo box shows.
        outbat = Int(batlower / 8)

        If outbat = 1 Then
            cboheadwear.SelectedIndex = 2
        End If
        batlower = batlower - outbat * 8
        outbowl = Int(batlower / 4)
        If outbowl = 1 Then
            cboheadwear.SelectedIndex = 1
        End If
        batlower = batlower - outbowl * 4
        outbat = Int(batlower / 2)
        If outbat = 1 Then
            ' sccheck keeps the suncream state as it was loaded, so savepersonalinfo can tell
            ' whether the user changed it.
            chksuncream.Checked = True : sccheck = True
        Else
            chksuncream.Checked = False : sccheck = False
        End If
        batlower = batlower - outbat * 2
        outbowl = Int(batlower / 1)
        If outbowl = 1 Then
            chkshades.Checked = True
        Else : chkshades.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Writes the controls back into the record through BW, rebuilding each packed byte from the
    ''' combo box indexes with the inverse of the tables in personalinfo. Bytes 130 and 351 are read
    ''' first so that their unedited nibble is kept, and the commentary name is saved through
    ''' commentarynamestosave. If the suncream choice differs from the loaded sccheck, the face
    ''' lists are rebuilt and the face selection is refreshed.
    ''' </summary>
    Private Sub savepersonalinfo()

        If absoluteindex = -1 Then absoluteindex = 0
        Dim playeroffset, outbat, outbyte, outint, bowltype, fieldtype As Integer
        Dim bowlstyle, fieldstyle, bowlfield, batupper As Double


        playeroffset = startoffset + (absoluteindex * playlen)

        ' bowltype gets the primary position bits (0, 4, 8 or 12) for the low nibble of byte 133,
        ' and fieldtype gets the odd-index flag that becomes bit 0 of the high nibble.
        Select Case cbofieldprimary.SelectedIndex
            Case 0
                bowltype = 0
                fieldtype = 0
            Case 1
                bowltype = 8
                fieldtype = 0
            Case 2
                bowltype = 0
                fieldtype = 1
            Case 3
                bowltype = 8
                fieldtype = 1
            Case 4
                bowltype = 4
                fieldtype = 0
            Case 5
                bowltype = 12
                fieldtype = 0
            Case 6
                bowltype = 4
                fieldtype = 1
            Case 7
                bowltype = 12
                fieldtype = 1

        End Select

        ' The hand choices add bit 0 (batting hand) and bit 1 (fielding hand) to the low nibble.
        If cbofieldhand.SelectedIndex = 0 And cbobathand.SelectedIndex = 0 Then
            'right hand support with right hand bat
            bowltype = bowltype
        ElseIf cbofieldhand.SelectedIndex = 0 And cbobathand.SelectedIndex = 1 Then
            'right hand support with left hand handle
            bowltype = bowltype + 1
        ElseIf cbofieldhand.SelectedIndex = 1 And cbobathand.SelectedIndex = 0 Then
            'left hand support with right hand handle
            bowltype = bowltype + 2
        ElseIf cbofieldhand.SelectedIndex = 1 And cbobathand.SelectedIndex = 1 Then
            bowltype = bowltype + 3
        End If

        ' fieldstyle gets bits 2-3 of byte 133's high nibble, and outbyte is the secondary
        ' position's odd flag, which goes into bit 0 of byte 134's low nibble.
        Select Case cbofieldsecondary.SelectedIndex
            Case 0
                fieldstyle = 0
                outbyte = 0
            Case 1
                fieldstyle = 8
                outbyte = 0
            Case 2
                fieldstyle = 0
                outbyte = 1
            Case 3
                fieldstyle = 8
                outbyte = 1
            Case 4
                fieldstyle = 4
                outbyte = 0
            Case 5
                fieldstyle = 12
                outbyte = 0
            Case 6
                fieldstyle = 4
                outbyte = 1
            Case 7
                fieldstyle = 12
                outbyte = 1
        End Select

        fieldstyle = fieldstyle + fieldtype

        ' Example: primary 3 (8 and 1), fielding hand 1 with batting hand 0 (+2, giving 10), and
        ' secondary 4 (4 and 0, so fieldstyle 4 + 1 = 5). The byte is 5 * 16 + 10 = 90, which
        ' personalinfo reads back as the same three choices.
        bowlfield = fieldstyle * 16 + bowltype

        FS.Seek(playeroffset + 133, SeekOrigin.Begin)
        BW.Write(CByte(bowlfield))

        'Hold Style and Run Speed
        outint = scaledown(CInt(lblspeed.Text))

        ' The rescaled speed is split three ways. Bit 0 goes to bit 3 of byte 134's low nibble,
        ' (value Mod 32) / 2 goes to byte 134's high nibble, and value / 32 is carried into byte
        ' 135. For example, 45 gives 1, then 6 (from 44 Mod 32 = 12), then 1, so byte 134 = 6 * 16
        ' + 8 + outbyte.
        Dim Bit0of105 As Byte = outint Mod 2
        outint = outint - Bit0of105

        Dim part1 As Byte = CByte(Int(outint / 32))
        Dim part2 As Byte = outint Mod 32

        Dim bowlgr As Double = part2 / 2



        Dim bowlau As Integer = Bit0of105 * 8 + outbyte

        ' part2 is even and at most 30, so bowlgr is a whole number from 0 to 15, and the product
        ' fits the high nibble. Byte 134 is rewritten whole, so its other low-nibble bits become
        ' 0.
        Dim part22 As Byte = CByte(bowlgr * 16 + bowlau)

        FS.Seek(playeroffset + 134, SeekOrigin.Begin)
        BW.Write(part22)

        'then catching of the player
        Dim catch1 As Integer
        catch1 = scaledown(CInt(lblcatching.Text))

        ' Byte 135 holds catching / 8 in its high nibble, and (catching Mod 8) * 2 plus the
        ' carried speed part in its low nibble. For example, catching 21 with a carry of 1 gives 2
        ' * 16 + 11 = 43.
        Dim partp3 As Byte = CByte(Int(catch1 / 8))

        Dim partp4 As Byte = (catch1 Mod 8) * 2 + part1

        part1 = CByte(partp3 * 16 + partp4)

        FS.Seek(playeroffset + 135, SeekOrigin.Begin)
        BW.Write(part1)

        'for 132
        Select Case cbobowltype.SelectedIndex

            Case 0
                bowltype = 9

            Case 1
                bowltype = 8

            Case 2
                bowltype = 7

            Case 3
                bowltype = 6

            Case 4
                bowltype = 5

            Case 5
                bowltype = 4

            Case 6
                bowltype = 3

            Case 7
                bowltype = 2

            Case 8
                bowltype = 1

            Case 9
                bowltype = 0

        End Select

        Select Case cbobowlstyle.SelectedIndex
            Case 0
                bowlstyle = 0

            Case 1
                bowlstyle = 1

            Case 2
                bowlstyle = 2

        End Select

        ' Rebuilds byte 132 as style * 16 + (9 - type index); for example, style 1 with type index
        ' 6 gives 19, matching the decoding in personalinfo.
        FS.Seek(playeroffset + 132, SeekOrigin.Begin)
        part1 = bowlstyle * 16 + bowltype
        BW.Write(part1)

        'nationality 
        Select Case cbonationality.SelectedIndex

            ' Inverse of the nationality table in personalinfo: each index maps back to its
            ' single-bit value, and index 18 maps to 0.
            Case 1
                outint = 1

            Case 2
                outint = 2

            Case 3
                outint = 4

            Case 4
                outint = 8

            Case 5
                outint = 16

            Case 6
                outint = 32

            Case 7
                outint = 64

            Case 8
                outint = 128

            Case 9
                outint = 256

            Case 10
                outint = 512

            Case 12
                outint = 1024

            Case 13
                outint = 2048

            Case 14
                outint = 4096

            Case 15
                outint = 8192

            Case 0
                outint = 16384

            Case 11
                outint = 65536

            Case 16
                outint = 131072

            Case 17
                outint = 262144
            Case 18
                outint = 0
        End Select

        FS.Seek(playeroffset + 216, SeekOrigin.Begin)
        ' outint is an Integer, so BW.Write stores 4 bytes at offset 216, matching the ReadInt32
        ' in personalinfo.
        BW.Write(outint)

        ' This sets the high nibble of byte 130: 8 for the reverse positions 1 and 2, and 0 for
        ' the orthodox positions 0 and 3.
        Select Case cbobatpos.SelectedIndex
            Case 0
                bowlstyle = 0

            Case 1
                bowlstyle = 8

            Case 2
                bowlstyle = 8

            Case 3
                bowlstyle = 0

        End Select

        ' Byte 131 gets 0, 8 or 16 for style 0, 1 or 2, plus 1 for the trailing-arm positions 2
        ' and 3. For example, style 2 with position 3 writes 17, which personalinfo reads as high
        ' nibble 1 and low nibble 1.
        If cbobatstyle.SelectedIndex = 0 And cbobatpos.SelectedIndex = 0 Or _
            cbobatstyle.SelectedIndex = 0 And cbobatpos.SelectedIndex = 1 Then
            bowltype = 0

        ElseIf cbobatstyle.SelectedIndex = 1 And cbobatpos.SelectedIndex = 0 Or _
            cbobatstyle.SelectedIndex = 1 And cbobatpos.SelectedIndex = 1 Then
            bowltype = 8

        ElseIf cbobatstyle.SelectedIndex = 2 And cbobatpos.SelectedIndex = 0 Or _
            cbobatstyle.SelectedIndex = 2 And cbobatpos.SelectedIndex = 1 Then
            bowltype = 16

        ElseIf cbobatstyle.SelectedIndex = 0 And cbobatpos.SelectedIndex = 3 Or _
            cbobatstyle.SelectedIndex = 0 And cbobatpos.SelectedIndex = 2 Then
            bowltype = 1

        ElseIf cbobatstyle.SelectedIndex = 1 And cbobatpos.SelectedIndex = 3 Or _
            cbobatstyle.SelectedIndex = 1 And cbobatpos.SelectedIndex = 2 Then
            bowltype = 9

        ElseIf cbobatstyle.SelectedIndex = 2 And cbobatpos.SelectedIndex = 3 Or _
            cbobatstyle.SelectedIndex = 2 And cbobatpos.SelectedIndex = 2 Then
            bowltype = 17

        End If

        ' Read-modify-write: the low nibble already in byte 130 is kept, and only the high nibble
        ' is replaced.
        FS.Seek(playeroffset + 130, SeekOrigin.Begin)
        part1 = BR.ReadByte
        fieldstyle = part1 Mod 16

        part1 = CByte(bowlstyle * 16 + fieldstyle)
        ' ReadByte moved the position one byte forward, so the stream must seek back before
        ' writing or the next byte would be overwritten.
        FS.Seek(playeroffset + 130, SeekOrigin.Begin)
        BW.Write(part1)

        'bowltype 
        part1 = bowltype
        FS.Seek(playeroffset + 131, SeekOrigin.Begin)
        BW.Write(part1)

        'writing 348 for dob

        part1 = CByte(txtdobday.Text)
        ' The dates go back in their stored forms: zero-based month and years after 1900. CByte
        ' throws an OverflowException for text outside 0 to 255 after that adjustment, for example
        ' a year before 1900.
        FS.Seek(playeroffset + 348, SeekOrigin.Begin)
        BW.Write(part1)

        part1 = CByte(txtdobmonth.Text - 1)
        FS.Seek(playeroffset + 349, SeekOrigin.Begin)
        BW.Write(part1)

        part1 = CByte(txtdobyear.Text - 1900)
        FS.Seek(playeroffset + 350, SeekOrigin.Begin)
        BW.Write(part1)


        'to read 351   
        Select Case cboplayertype.SelectedIndex
            ' The player type is stored as index + 1 in the low nibble of byte 351.
            Case 0
                fieldstyle = 1
            Case 1
                fieldstyle = 2
            Case 2
                fieldstyle = 3
            Case 3
                fieldstyle = 4
            Case 4
                fieldstyle = 5
            Case 5
                fieldstyle = 6
            Case 6
                fieldstyle = 7
            Case 7
                fieldstyle = 8
            Case 8
                fieldstyle = 9
            Case 9
                fieldstyle = 10

        End Select

        ' The existing byte is read so its high nibble survives; for example, an old byte of 53
        ' with index 7 becomes 3 * 16 + 8 = 56.
        FS.Seek(playeroffset + 351, SeekOrigin.Begin)
        part1 = BR.ReadByte

        batupper = Int(part1 / 16)
        part2 = CByte(batupper * 16 + fieldstyle)

        FS.Seek(playeroffset + 351, SeekOrigin.Begin)
        BW.Write(part2)

        'commentary name
        commentarynamestosave()


        ' Rebuilds byte 212 with the same bit layout that personalinfo decodes. Only one headwear
        ' index can be selected, so at most one of part9, part3 and part4 is non-zero, and index 0
        ' sets none.
        Dim part3, part4, part5, part6, part7, part8, part9, part10 As Byte

        'for rabt
        If rbncpyes.Checked Then
            part8 = 8
        ElseIf rbncpno.Checked Then
            part8 = 0
        End If

        'for head wear
        If cboheadwear.SelectedIndex = 3 Then
            part9 = 4
        Else
            part9 = 0
        End If

        'for wristband
        If chkwristband.Checked Then
            part7 = 1
        Else
            part7 = 0
        End If

        'for towel
        If chktowel.Checked Then
            part6 = 2
        Else
            part6 = 0
        End If


        'for batting
        If cboheadwear.SelectedIndex = 1 Then
            part3 = 4
        Else
            part3 = 0
        End If

        If cboheadwear.SelectedIndex = 2 Then
            part4 = 8
        Else
            part4 = 0
        End If

        If chkshades.Checked Then
            part5 = 1
        Else
            part5 = 0
        End If

        'for suncream
        If chksuncream.Checked Then
            part10 = 2
        Else
            part10 = 0
        End If

        ' outint becomes the high nibble (8, 4, 2, 1) and outbat the low nibble (8, 4, 2, 1); for
        ' example, rbncpyes, towel, headwear 1 and suncream give 10 and 6, or 166.
        outint = (part8 + part9) + (part6) + (part7)
        outbat = (part4 + part3) + (part10) + (part5)

        'outbyte is written to 212
        outbyte = (outint * 16) + outbat

        FS.Seek(playeroffset + 212, SeekOrigin.Begin)
        BW.Write(CByte(outbyte))

        'suncream checks

        If chksuncream.Checked = True And sccheck = False Then
            ' Suncream was turned on since loading. Setting updFace to 65535 and back changes its
            ' value twice, so its ValueChanged handling runs again even though the final value is
            ' the same. That needs a Maximum of at least 65535. The face id text is then looked up
            ' in lstfaceid, and the index found, or -1, is selected in lstFaceBigfile.
            buildbigfilenames()
            outbat = CInt(updFace.Value)
            updFace.Value = 65535
            updFace.Value = CInt(outbat)
            outbat = lstfaceid.FindStringExact(updFace.Value)
            lstFaceBigfile.SelectedIndex = outbat

        ElseIf chksuncream.Checked = False And sccheck = True Then
            ' Suncream was turned off since loading, so the same face list refresh runs.
            buildbigfilenames()
            outbat = CInt(updFace.Value)
            updFace.Value = 65535
            updFace.Value = CInt(outbat)
            outbat = lstfaceid.FindStringExact(updFace.Value)
            lstFaceBigfile.SelectedIndex = outbat
        End If

    End Sub

#Region "tkbs"

    Private Sub tkbspin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbspin.ValueChanged
        lblspin.Text = tkbspin.Value
    End Sub

    ''' <summary>
    ''' setfilterids runs first, then the 2-byte value at offset 2 of the record is passed to
    ''' commentarynames_module.
    ''' </summary>
    Private Sub commentarynames()

        setfilterids()

        If absoluteindex = -1 Then absoluteindex = 0

        Dim playeroffset As Integer

        playeroffset = startoffset + (absoluteindex * playlen)
        '*****reading from 2*****
        Dim namesector As Integer
        FS.Seek(playeroffset + 2, SeekOrigin.Begin)
        namesector = BR.ReadUInt16

        commentarynames_module(CUShort(namesector))
    End Sub
    ''' <summary>
    ''' The UInt16 from commentarynamestosave_module is written as 2 bytes at offset 2, the same
    ''' field that commentarynames reads with ReadUInt16.
    ''' </summary>
    Private Sub commentarynamestosave()

        If absoluteindex = -1 Then absoluteindex = 0


        Dim playeroffset As Integer
        Dim namesector As UInt16
        playeroffset = startoffset + (absoluteindex * playlen)
        namesector = commentarynamestosave_module()
        FS.Seek(playeroffset + 2, SeekOrigin.Begin)
        BW.Write(namesector)
    End Sub

#End Region


End Class
