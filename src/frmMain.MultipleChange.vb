Option Strict On
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Applies one edit to one ability in all 1101 player records, writing each record straight
    ''' into the open file as it goes. Nothing is staged, so a failure partway through leaves the
    ''' earlier records already changed.
    ''' </summary>
    Private Sub multiplechange()
        ' a to h hold single ability values after scaleup. The Double and Integer groups are
        ' scratch space for the base-64 splits and are reused across steps.
        Dim a, c, d, e, f, g, h As Byte
        ' b1 and c1 take turns as the running quotient during each base-64 split. In the catching
        ' and speed passes, b1 instead holds the high nibble of the byte just read, a value from 0
        ' to 15.
        Dim b1 As Double
        ' i1 gets the remainder on the first, third and fifth division of a word, which gives
        ' fields c, e and g. In the speed passes it is the low nibble of byte 134, whose bit 3 is
        ' speed bit 0.
        Dim i1 As Integer
        ' c1 is a Double because Int returns a Double for a Double argument. In the stamina split
        ' it ends as the 16-bit value divided by 4096, which is bits 12–15.
        Dim c1 As Double
        ' i2 gets the remainder on the second and fourth divisions, which gives fields d and f. In
        ' the speed passes it is the low nibble of byte 135, and only its bit 0 counts, as speed
        ' bit 5.
        Dim i2 As Integer
        Dim d1 As Double
        Dim i3 As Integer
        ' a1 and a2 alternate as the partial sum while a word is rebuilt from g down to c. A Long
        ' holds every total up to the UInt32 limit of 4294967295, so only the final
        ' Convert.ToUInt32 can overflow.
        Dim a1, a2 As Long
        Dim a4 As Long
        ' a5 holds the word as read, then the rebuilt word that replaces it. In between, a4
        ' carries the arithmetic.
        Dim a5 As UInt32
        ' a6 holds the rebuilt stamina value as a Long, so that Convert.ToUInt16 can check its
        ' range before it becomes a7.
        Dim a6 As Long
        ' a7 is written with Write(UInt16), which puts exactly two bytes back, at record bytes 128
        ' and 129.
        Dim a7 As UInt16
        Dim ai As Integer
        ' In the catching passes, e1 carries the byte just read, then the unpacked value, and
        ' finally bit 0 of byte 135, while e3 and e4 are the high and low nibbles of the new byte.
        ' In the speed passes, e1 is speed bit 0, e2 the speed value, e3 the old byte 135 where it
        ' is decoded and then twice the bits 1–4 value, and e4 speed bit 5.
        Dim e1, e2, e3, e4 As Byte
        ' f1 and f2 rebuild the upper ten bits of the stamina value. f2 is at most 15 × 64 + 63 =
        ' 1023, well inside the Short range.
        Dim f1, f2 As Short
        ' g2 holds speed bits 1–4 as a number from 0 to 15. It is a Double because / on two Bytes
        ' yields a Double, which Option Strict On won't narrow without a conversion.
        Dim g2 As Double
        ' g3 becomes the low nibble of byte 134: the old bit 0, plus 8 when speed bit 0 is set, so
        ' it is always 0, 1, 8 or 9.
        Dim g3 As Integer

        ' Index 0 is the entry that does nothing. Any other index, including -1 when nothing is
        ' selected, still rewrites words 25–31 of every record.
        If cboattribute.SelectedIndex = 0 Then
        Else
            ' Every word 25–31 of every record is decoded and written back, even though the chosen
            ' ability lives in one field of one word, and word 28 has no case at all. Fields that
            ' are not edited still go through scaleup and back through scaledown. Those two calls
            ' must return each stored value unchanged for the other abilities to keep their
            ' values.
            For wordindex As Integer = 25 To 31
                ' The range is inclusive, so 1101 records are processed.
                For playerid As Integer = 0 To 1100
                    ' Each record is playlen bytes long, counted from startoffset. Word n of a
                    ' record starts 4 × n bytes in, so words 25–31 cover bytes 100–127. The
                    ' stamina bytes at 128 and the catching and speed bytes at 134 and 135 lie
                    ' after them, so the three passes never write over one another.
                    FS.Seek(startoffset + playerid * playlen + 4 * wordindex, SeekOrigin.Begin)
                    ' ReadUInt32 and Write(UInt32) both use little-endian order, so a word written
                    ' back has the same byte layout it was read with.
                    a5 = BR.ReadUInt32
                    ' Widening to Long keeps the base-64 arithmetic free of sign problems, and any
                    ' UInt32 fits.
                    a4 = Convert.ToInt64(a5)
                    ' Peel off five 6-bit fields, lowest first: c is bits 0–5, d bits 6–11, e bits
                    ' 12–17, f bits 18–23 and g bits 24–29. b1 and c1 take turns holding the
                    ' remaining quotient, and i1 and i2 take turns holding the remainder. Int
                    ' floors the Double quotient, and the result is exact because the word is
                    ' below 2^32.
                    b1 = Int(a4 / 64)
                    ' a4 Mod 64 is a Long from 0 to 63, which Convert.ToInt32 narrows for scaleup.
                    ' For the word 3394366002 it is 50, the raw c field, and b1 above is 53036968.
                    i1 = Convert.ToInt32(a4 Mod 64)
                    ' Each raw field goes through scaleup before any edit, and the edits and the
                    ' 100 cap work on that scaled value.
                    c = CByte(scaleup(i1))
                    ' Second division: 53036968 gives c1 = 828702 and i2 = 40, the raw d field of
                    ' the example word.
                    c1 = Int(b1 / 64)
                    i2 = Convert.ToInt32(b1 Mod 64)
                    ' CByte needs scaleup to return a value from 0 to 255 for each field.
                    ' Otherwise OverflowException ends the change at this record.
                    d = CByte(scaleup(i2))
                    ' Third division: 828702 gives b1 = 12948 and i1 = 30, the raw e field.
                    b1 = Int(c1 / 64)
                    i1 = Convert.ToInt32(c1 Mod 64)
                    e = CByte(scaleup(i1))
                    ' Fourth division: 12948 gives c1 = 202 and i2 = 20, the raw f field.
                    c1 = Int(b1 / 64)
                    i2 = Convert.ToInt32(b1 Mod 64)
                    f = CByte(scaleup(i2))
                    ' Fifth division: 202 gives b1 = 3 and i1 = 10, the raw g field. The 3 left in
                    ' b1 is the word's top two bits.
                    b1 = Int(c1 / 64)
                    i1 = Convert.ToInt32(c1 Mod 64)
                    ' All five fields of each of the seven words go through scaleup on every
                    ' record, 5 × 7 × 1101 = 38535 calls per change, whichever ability is picked.
                    g = CByte(scaleup(i1))
                    ' The attribute index picks both the word and the field: 1–5 are word 25, 6–8
                    ' word 26, 9–10 word 27, 11–14 word 29, 15–19 word 30 and 20–24 word 31.
                    ' Indexes 25–27 are handled after this loop. When the index doesn't belong to
                    ' the current word, all of that word's fields are written back as read.
                    Select Case wordindex
                        ' Word 25 holds concentration in c, attack in d, defence in e, offside in
                        ' f and legside in g.
                        Case 25
                            ' cboattribute is read again for every record and word, 7 × 1101 =
                            ' 7707 times. Nothing inside the loops changes its selection before
                            ' the reset at the end, so each read gives the same index.
                            Select Case cboattribute.SelectedIndex
                                ' Concentration is field c, the low six bits of word 25 at record
                                ' bytes 100–103. Because the word is little-endian, that is the
                                ' low six bits of byte 100. In the example word, 3394366002 Mod 64
                                ' = 50.
                                Case 1
                                    ' cbochoice picks the edit. 0 sets the value, 1 lowers it with
                                    ' a floor of 0, 2 raises it with a cap of 100, and 3
                                    ' multiplies it by the factor in lblscaleabilities with a cap
                                    ' of 100. Any other index leaves the value as read. Every
                                    ' attribute below follows the same four rules.
                                    Select Case cbochoice.SelectedIndex
                                        ' Under set, the stored scaled-up value plays no part. If
                                        ' updvalue holds a fractional Decimal, CByte rounds it
                                        ' with halves going to even, so 72.5 becomes 72.
                                        Case 0
                                            ' Set takes updvalue as it stands, with no cap at 100.
                                            ' Its range comes from the control's limits, and CByte
                                            ' throws OverflowException above 255.
                                            c = CByte(updvalue.Value)
                                            ' The notice is raised on the first record only, so it
                                            ' appears once per run instead of 1101 times. OK applies
                                            ' the edit to every record, including the first; Cancel
                                            ' ends the change before this word is written.
                                            If playerid = 0 Then
                                                If MsgBox("This will set all concentration abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Example of the floor with a scaled c of 60: lowering by
                                        ' 60 meets the >= test and gives 0, while lowering by 59
                                        ' gives 1 through CByte.
                                        Case 1
                                            ' Comparing before subtracting keeps the result at 0
                                            ' or more, because CByte of a negative value would
                                            ' throw OverflowException. Example: lowering by 15
                                            ' takes 10 to 0 and 40 to 25.
                                            If updvalue.Value >= c Then
                                                c = 0
                                            Else
                                                c = CByte(c - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all concentration abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Example with a scaled c of 99: raising by 1 reaches 100
                                        ' through the >= test, and raising by 0 keeps 99 through
                                        ' the second branch.
                                        Case 2
                                            ' The sum is checked as Decimal before CByte, so it
                                            ' caps at 100 without overflowing a byte. Example: 90
                                            ' raised by 15 gives 100.
                                            If updvalue.Value + c >= 100 Then
                                                c = 100
                                            Else
                                                c = CByte(c + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all concentration abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Example with a factor of 0.5: scaled values of 100, 51
                                        ' and 1 become 50, 25 and 0.
                                        Case 3
                                            ' The factor is parsed from the label text with CDbl,
                                            ' in the current culture, on every record. Text that
                                            ' is not a number throws InvalidCastException. Int
                                            ' truncates, so 45 × 1.1 = 49.5 becomes 49. CByte runs
                                            ' before the cap, so the product must lie between 0
                                            ' and 255.
                                            c = CByte(Int(c * CDbl(lblscaleabilities.Text)))
                                            ' The cap runs after truncation. A factor of 2 takes
                                            ' 60 to 120 and then down to 100, while 50 lands on
                                            ' exactly 100 and is kept.
                                            If c > 100 Then
                                                c = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all concentration abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Attack is field d, bits 6–11 of word 25. In bytes, that is the
                                ' top two bits of byte 100 plus the low four bits of byte 101. In
                                ' the example word it is (3394366002 \ 64) Mod 64 = 40.
                                Case 2
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 75 gives d = 75 on all 1101
                                        ' records. That 75 then goes through scaledown along with
                                        ' the other four fields.
                                        Case 0
                                            d = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all attack abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled d of 30 lowered by 45 takes the
                                        ' first branch because 45 >= 30, giving 0 instead of a
                                        ' negative byte.
                                        Case 1
                                            If updvalue.Value >= d Then
                                                d = 0
                                            Else
                                                d = CByte(d - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all attack abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled d of 55 raised by 45 sums to
                                        ' exactly 100, which the >= test sends to the cap branch.
                                        Case 2
                                            If updvalue.Value + d >= 100 Then
                                                d = 100
                                            Else
                                                d = CByte(d + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all attack abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 1.25 takes 64 to 80, and
                                        ' takes 88 to 110, which the cap lowers to 100.
                                        Case 3
                                            d = CByte(Int(d * CDbl(lblscaleabilities.Text)))
                                            If d > 100 Then
                                                d = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all attack abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Defence is field e, bits 12–17 of word 25. That is the top four
                                ' bits of byte 101 plus the low two bits of byte 102. In the
                                ' example word it is (3394366002 \ 4096) Mod 64 = 30.
                                Case 3
                                    Select Case cbochoice.SelectedIndex
                                        ' Set gives every record the same defence. The record's
                                        ' own scaled value, read just before, is replaced.
                                        Case 0
                                            e = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all defence abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lowering by 0 never changes e. A stored 0 meets the >=
                                        ' test and stays 0, and any larger value comes back from
                                        ' CByte(e - 0) as itself.
                                        Case 1
                                            If updvalue.Value >= e Then
                                                e = 0
                                            Else
                                                e = CByte(e - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all defence abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled e of 97 raised by 2 gives 99 in
                                        ' the second branch, and raised by 3 it reaches 100 in the
                                        ' first.
                                        Case 2
                                            If updvalue.Value + e >= 100 Then
                                                e = 100
                                            Else
                                                e = CByte(e + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all defence abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' A factor of 1 keeps e, since Int of a whole number
                                        ' changes nothing. A factor of 0 gives 0 on every record.
                                        Case 3
                                            e = CByte(Int(e * CDbl(lblscaleabilities.Text)))
                                            If e > 100 Then
                                                e = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all defence abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Offside is field f, bits 18–23 of word 25, which are the top six
                                ' bits of byte 102. In the example word it is (3394366002 \
                                ' 262144) Mod 64 = 20.
                                Case 4
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 100 gives f = 100 on every
                                        ' record, because set writes exactly the requested value.
                                        Case 0
                                            f = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all offside abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled f of 75 lowered by 5 gives 70
                                        ' through the second branch, because 5 is below 75.
                                        Case 1
                                            If updvalue.Value >= f Then
                                                f = 0
                                            Else
                                                f = CByte(f - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all offside abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled f of 96 raised by 3 gives 99
                                        ' through CByte. The cap branch only runs once the sum
                                        ' reaches 100.
                                        Case 2
                                            If updvalue.Value + f >= 100 Then
                                                f = 100
                                            Else
                                                f = CByte(f + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all offside abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.25 on 99 gives 24.75, which
                                        ' Int truncates to 24.
                                        Case 3
                                            f = CByte(Int(f * CDbl(lblscaleabilities.Text)))
                                            If f > 100 Then
                                                f = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all offside abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Legside is field g, bits 24–29 of word 25, which are the low six
                                ' bits of byte 103, just below the two top bits. In the example
                                ' word it is (3394366002 \ 16777216) Mod 64 = 10.
                                Case 5
                                    Select Case cbochoice.SelectedIndex
                                        ' Set applies updvalue to g for records 0 to 1100 alike.
                                        ' For word 25, the notice below comes before anything is
                                        ' written, so Cancel there leaves the file as it was.
                                        Case 0
                                            g = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all legside abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled g of 12 lowered by 12 meets the
                                        ' >= test exactly and becomes 0.
                                        Case 1
                                            If updvalue.Value >= g Then
                                                g = 0
                                            Else
                                                g = CByte(g - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all legside abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled g of 0 raised by 100 meets the
                                        ' >= test and becomes 100 in the cap branch.
                                        Case 2
                                            If updvalue.Value + g >= 100 Then
                                                g = 100
                                            Else
                                                g = CByte(g + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all legside abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 3 on 40 gives 120, capped to
                                        ' 100, and on 30 it gives 90.
                                        Case 3
                                            g = CByte(Int(g * CDbl(lblscaleabilities.Text)))
                                            If g > 100 Then
                                                g = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all legside abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                            End Select
                        ' Word 26 holds straight in c, front foot in d and back foot in e. Its f
                        ' and g are only passed through.
                        Case 26
                            ' Word 26 lies at record bytes 104–107. Its pass begins only after
                            ' word 25 has been read and rewritten in all 1101 records, because the
                            ' word loop is the outer one.
                            Select Case cboattribute.SelectedIndex
                                ' Straight is field c of word 26, the low six bits of byte 104. It
                                ' comes from the same first division that gives concentration in
                                ' word 25.
                                Case 6
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 45 gives c = 45 for straight
                                        ' on every record.
                                        Case 0
                                            c = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                ' When this notice appears, word 25 of every record
                                                ' has already been rewritten with its own fields, so
                                                ' Cancel here stops the change after that first
                                                ' pass.
                                                If MsgBox("This will set all straight abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled c of 20 lowered by 7 gives 13
                                        ' through CByte.
                                        Case 1
                                            If updvalue.Value >= c Then
                                                c = 0
                                            Else
                                                c = CByte(c - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all straight abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled c of 100 raised by 0 still meets
                                        ' the >= test, so the cap branch sets it to 100.
                                        Case 2
                                            If updvalue.Value + c >= 100 Then
                                                c = 100
                                            Else
                                                c = CByte(c + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all straight abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 1.1 on 91 gives about 100.1,
                                        ' which truncates to 100 and passes the cap. On 92 it
                                        ' gives about 101.2, which truncates to 101 and is then
                                        ' capped to 100.
                                        Case 3
                                            c = CByte(Int(c * CDbl(lblscaleabilities.Text)))
                                            If c > 100 Then
                                                c = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all straight abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Front foot is field d of word 26, bits 6–11, spread over bytes
                                ' 104 and 105. It comes from the second division.
                                Case 7
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 90 gives d = 90 for front
                                        ' foot on every record.
                                        Case 0
                                            d = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all front foot abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled d of 64 lowered by 1 gives 63.
                                        Case 1
                                            If updvalue.Value >= d Then
                                                d = 0
                                            Else
                                                d = CByte(d - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all front foot abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled d of 80 raised by 19 gives 99 in
                                        ' the second branch, and raised by 20 it reaches 100 in
                                        ' the first.
                                        Case 2
                                            If updvalue.Value + d >= 100 Then
                                                d = 100
                                            Else
                                                d = CByte(d + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all front foot abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.25 on 64 gives exactly 16.
                                        Case 3
                                            d = CByte(Int(d * CDbl(lblscaleabilities.Text)))
                                            If d > 100 Then
                                                d = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all front foot abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Back foot is field e of word 26, bits 12–17, spread over bytes
                                ' 105 and 106. It comes from the third division.
                                Case 8
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 33 gives e = 33 on every
                                        ' record.
                                        Case 0
                                            e = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all back foot abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled e of 90 lowered by 100 meets the
                                        ' >= test and gives 0.
                                        Case 1
                                            If updvalue.Value >= e Then
                                                e = 0
                                            Else
                                                e = CByte(e - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all back foot abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled e of 45 raised by 45 gives 90.
                                        Case 2
                                            If updvalue.Value + e >= 100 Then
                                                e = 100
                                            Else
                                                e = CByte(e + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all back foot abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 1.5 on 50 gives 75.
                                        Case 3
                                            e = CByte(Int(e * CDbl(lblscaleabilities.Text)))
                                            If e > 100 Then
                                                e = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all back foot abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                            End Select
                        ' Word 27 holds skill in d and resilience in f. Its c, e and g are only
                        ' passed through.
                        Case 27
                            ' Word 27 lies at record bytes 108–111. StatsSwitcher reads the same
                            ' word at +108 for format 0, showing d as intRemainder2, f as
                            ' intRemainder4 and g as the best-bowling wickets. The skill and
                            ' resilience edited here and that wickets field therefore share one
                            ' word.
                            Select Case cboattribute.SelectedIndex
                                ' Skill is field d of word 27, bits 6–11. StatsSwitcher loads
                                ' scaledown of lblskill into intRemainder2 before it reads this
                                ' same field from the word.
                                Case 9
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 50 gives d = 50 for skill on
                                        ' every record.
                                        Case 0
                                            d = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all skill abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled d of 35 lowered by 10 gives 25.
                                        Case 1
                                            If updvalue.Value >= d Then
                                                d = 0
                                            Else
                                                d = CByte(d - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all skill abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled d of 62 raised by 40 is 102,
                                        ' which the >= test turns into 100.
                                        Case 2
                                            If updvalue.Value + d >= 100 Then
                                                d = 100
                                            Else
                                                d = CByte(d + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all skill abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.125 on 100 gives 12.5,
                                        ' which Int truncates to 12.
                                        Case 3
                                            d = CByte(Int(d * CDbl(lblscaleabilities.Text)))
                                            If d > 100 Then
                                                d = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all skill abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Resilience is field f of word 27, bits 18–23, the top six bits
                                ' of byte 110. StatsSwitcher puts scaledown of lblresilience into
                                ' intRemainder4 before reading the same field.
                                Case 10
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 10 gives f = 10 for
                                        ' resilience on every record.
                                        Case 0
                                            f = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all resilience abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled f of 100 lowered by 25 gives 75.
                                        Case 1
                                            If updvalue.Value >= f Then
                                                f = 0
                                            Else
                                                f = CByte(f - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all resilience abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled f of 0 raised by 37 gives 37.
                                        Case 2
                                            If updvalue.Value + f >= 100 Then
                                                f = 100
                                            Else
                                                f = CByte(f + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all resilience abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 2 on 49 gives 98, and on 51
                                        ' it gives 102, which is capped to 100.
                                        Case 3
                                            f = CByte(Int(f * CDbl(lblscaleabilities.Text)))
                                            If f > 100 Then
                                                f = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all resilience abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                            End Select
                        ' Word 29 holds discipline in d, accuracy in e, seam in f and bouncer in
                        ' g. Its c is only passed through.
                        Case 29
                            ' Word 29 lies at record bytes 116–119, after word 28, which has no
                            ' case here. Its pass starts once words 25 to 28 have been rewritten
                            ' for every record.
                            Select Case cboattribute.SelectedIndex
                                ' Discipline is field d of word 29, bits 6–11, spread over bytes
                                ' 116 and 117.
                                Case 11
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 60 gives d = 60 for
                                        ' discipline on every record.
                                        Case 0
                                            d = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all disclipline abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled d of 5 lowered by 3 gives 2.
                                        Case 1
                                            If updvalue.Value >= d Then
                                                d = 0
                                            Else
                                                d = CByte(d - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all disclipline abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled d of 73 raised by 27 reaches
                                        ' exactly 100 through the >= test.
                                        Case 2
                                            If updvalue.Value + d >= 100 Then
                                                d = 100
                                            Else
                                                d = CByte(d + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all disclipline abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.75 on 55 gives 41.25, which
                                        ' truncates to 41.
                                        Case 3
                                            d = CByte(Int(d * CDbl(lblscaleabilities.Text)))
                                            If d > 100 Then
                                                d = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all discipline abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Accuracy is field e of word 29, bits 12–17, spread over bytes
                                ' 117 and 118.
                                Case 12
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 85 gives e = 85 for accuracy
                                        ' on every record.
                                        Case 0
                                            e = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all accuracy abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled e of 50 lowered by 49 gives 1,
                                        ' and lowered by 50 it gives 0.
                                        Case 1
                                            If updvalue.Value >= e Then
                                                e = 0
                                            Else
                                                e = CByte(e - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all accuracy abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled e of 10 raised by 85 gives 95.
                                        Case 2
                                            If updvalue.Value + e >= 100 Then
                                                e = 100
                                            Else
                                                e = CByte(e + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all accuracy abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 1.5 on 33 gives 49.5, which
                                        ' truncates to 49.
                                        Case 3
                                            e = CByte(Int(e * CDbl(lblscaleabilities.Text)))
                                            If e > 100 Then
                                                e = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all accuracy abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Seam is field f of word 29, bits 18–23, the top six bits of byte
                                ' 118.
                                Case 13
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 70 gives f = 70 for seam on
                                        ' every record.
                                        Case 0
                                            f = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all seam abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled f of 88 lowered by 8 gives 80.
                                        Case 1
                                            If updvalue.Value >= f Then
                                                f = 0
                                            Else
                                                f = CByte(f - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all seam abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled f of 99 raised by 99 is 198. The
                                        ' Decimal >= test sends it to 100 before any byte
                                        ' arithmetic takes place.
                                        Case 2
                                            If updvalue.Value + f >= 100 Then
                                                f = 100
                                            Else
                                                f = CByte(f + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all seam abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.5 on 77 gives 38.5, which
                                        ' truncates to 38.
                                        Case 3
                                            f = CByte(Int(f * CDbl(lblscaleabilities.Text)))
                                            If f > 100 Then
                                                f = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all seam abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Bouncer is field g of word 29, bits 24–29, the low six bits of
                                ' byte 119 and the highest field below the two top bits.
                                Case 14
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 25 gives g = 25 for bouncer
                                        ' on every record.
                                        Case 0
                                            g = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all bouncer abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled g of 41 lowered by 40 gives 1.
                                        Case 1
                                            If updvalue.Value >= g Then
                                                g = 0
                                            Else
                                                g = CByte(g - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all bouncer abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled g of 50 raised by 49 gives 99.
                                        Case 2
                                            If updvalue.Value + g >= 100 Then
                                                g = 100
                                            Else
                                                g = CByte(g + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all bouncer abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 3 on 33 gives 99, and on 34
                                        ' it gives 102, which is capped to 100.
                                        Case 3
                                            g = CByte(Int(g * CDbl(lblscaleabilities.Text)))
                                            If g > 100 Then
                                                g = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all bouncer abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                            End Select
                        ' Word 30 holds slower ball, spin, arm ball, googly and flipper, in c
                        ' through g.
                        Case 30
                            ' Word 30 lies at record bytes 120–123. Like words 25 and 31, it has
                            ' all five of its fields editable.
                            Select Case cboattribute.SelectedIndex
                                ' Slower ball is field c of word 30, the low six bits of byte 120.
                                Case 15
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 55 gives c = 55 for slower
                                        ' ball on every record.
                                        Case 0
                                            c = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all slower ball abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled c of 15 lowered by 16 meets the
                                        ' >= test and gives 0.
                                        Case 1
                                            If updvalue.Value >= c Then
                                                c = 0
                                            Else
                                                c = CByte(c - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all slower ball abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled c of 64 raised by 36 reaches
                                        ' exactly 100.
                                        Case 2
                                            If updvalue.Value + c >= 100 Then
                                                c = 100
                                            Else
                                                c = CByte(c + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all slower ball abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 1.25 on 70 gives 87.5, which
                                        ' truncates to 87.
                                        Case 3
                                            c = CByte(Int(c * CDbl(lblscaleabilities.Text)))
                                            If c > 100 Then
                                                c = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all slower ball abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Spin is field d of word 30, bits 6–11, spread over bytes 120 and
                                ' 121.
                                Case 16
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 65 gives d = 65 for spin on
                                        ' every record.
                                        Case 0
                                            d = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all spin abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled d of 100 lowered by 1 gives 99.
                                        Case 1
                                            If updvalue.Value >= d Then
                                                d = 0
                                            Else
                                                d = CByte(d - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all spin abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled d of 42 raised by 42 gives 84.
                                        Case 2
                                            If updvalue.Value + d >= 100 Then
                                                d = 100
                                            Else
                                                d = CByte(d + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all spin abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.25 on 3 gives 0.75, which
                                        ' truncates to 0.
                                        Case 3
                                            d = CByte(Int(d * CDbl(lblscaleabilities.Text)))
                                            If d > 100 Then
                                                d = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all spin abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Arm ball is field e of word 30, bits 12–17, spread over bytes
                                ' 121 and 122.
                                Case 17
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 20 gives e = 20 for arm ball
                                        ' on every record.
                                        Case 0
                                            e = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all arm ball abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled e of 77 lowered by 70 gives 7.
                                        Case 1
                                            If updvalue.Value >= e Then
                                                e = 0
                                            Else
                                                e = CByte(e - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all arm ball abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled e of 91 raised by 8 gives 99,
                                        ' and raised by 9 it gives 100.
                                        Case 2
                                            If updvalue.Value + e >= 100 Then
                                                e = 100
                                            Else
                                                e = CByte(e + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all arm ball abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' With any factor, a scaled 0 stays 0, so scaling never
                                        ' lifts a field that starts at zero.
                                        Case 3
                                            e = CByte(Int(e * CDbl(lblscaleabilities.Text)))
                                            If e > 100 Then
                                                e = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all arm ball abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Googly is field f of word 30, bits 18–23, the top six bits of
                                ' byte 122.
                                Case 18
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 5 gives f = 5 for googly on
                                        ' every record.
                                        Case 0
                                            f = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all googly abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled f of 12 lowered by 2 gives 10.
                                        Case 1
                                            If updvalue.Value >= f Then
                                                f = 0
                                            Else
                                                f = CByte(f - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all googly abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled f of 60 raised by 50 is 110,
                                        ' which the >= test turns into 100.
                                        Case 2
                                            If updvalue.Value + f >= 100 Then
                                                f = 100
                                            Else
                                                f = CByte(f + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all googly abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 1.5 on 66 gives 99, and on 67
                                        ' it gives 100.5, which truncates to 100.
                                        Case 3
                                            f = CByte(Int(f * CDbl(lblscaleabilities.Text)))
                                            If f > 100 Then
                                                f = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all googly abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Flipper is field g of word 30, bits 24–29, the low six bits of
                                ' byte 123.
                                Case 19
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 95 gives g = 95 for flipper
                                        ' on every record.
                                        Case 0
                                            g = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all flipper abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled g of 8 lowered by 100 gives 0.
                                        Case 1
                                            If updvalue.Value >= g Then
                                                g = 0
                                            Else
                                                g = CByte(g - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all flipper abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled g of 1 raised by 98 gives 99.
                                        Case 2
                                            If updvalue.Value + g >= 100 Then
                                                g = 100
                                            Else
                                                g = CByte(g + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all flipper abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.5 on 3 gives 1.5, which
                                        ' truncates to 1.
                                        Case 3
                                            g = CByte(Int(g * CDbl(lblscaleabilities.Text)))
                                            If g > 100 Then
                                                g = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all flipper abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                            End Select
                        ' Word 31 holds inswing, outswing, arm strength, fielding accuracy and
                        ' agility, in c through g.
                        Case 31
                            ' Word 31 lies at record bytes 124–127, the last of the seven words.
                            ' Stamina starts at byte 128, right after it.
                            Select Case cboattribute.SelectedIndex
                                ' Inswing is field c of word 31, the low six bits of byte 124.
                                Case 20
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 40 gives c = 40 for inswing
                                        ' on every record.
                                        Case 0
                                            c = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all inswing abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled c of 40 lowered by 25 gives 15.
                                        Case 1
                                            If updvalue.Value >= c Then
                                                c = 0
                                            Else
                                                c = CByte(c - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all inswing abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled c of 95 raised by 4 gives 99.
                                        Case 2
                                            If updvalue.Value + c >= 100 Then
                                                c = 100
                                            Else
                                                c = CByte(c + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all inswing abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 1.25 on 80 gives exactly 100,
                                        ' which the cap test keeps.
                                        Case 3
                                            c = CByte(Int(c * CDbl(lblscaleabilities.Text)))
                                            If c > 100 Then
                                                c = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all inswing abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Outswing is field d of word 31, bits 6–11, spread over bytes 124
                                ' and 125.
                                Case 21
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 35 gives d = 35 for outswing
                                        ' on every record.
                                        Case 0
                                            d = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all outswing abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled d of 3 lowered by 3 gives 0
                                        ' through the >= test.
                                        Case 1
                                            If updvalue.Value >= d Then
                                                d = 0
                                            Else
                                                d = CByte(d - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all outswing abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled d of 33 raised by 33 gives 66.
                                        Case 2
                                            If updvalue.Value + d >= 100 Then
                                                d = 100
                                            Else
                                                d = CByte(d + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all outswing abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.75 on 100 gives exactly 75.
                                        Case 3
                                            d = CByte(Int(d * CDbl(lblscaleabilities.Text)))
                                            If d > 100 Then
                                                d = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all outswing abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Arm strength is field e of word 31, bits 12–17, spread over
                                ' bytes 125 and 126.
                                Case 22
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 100 gives e = 100 for arm
                                        ' strength on every record.
                                        Case 0
                                            e = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all arm strength abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled e of 52 lowered by 12 gives 40.
                                        Case 1
                                            If updvalue.Value >= e Then
                                                e = 0
                                            Else
                                                e = CByte(e - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all arm strength abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled e of 100 raised by 5 is 105,
                                        ' which is capped to 100.
                                        Case 2
                                            If updvalue.Value + e >= 100 Then
                                                e = 100
                                            Else
                                                e = CByte(e + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all arm strength abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 2 on 25 gives 50.
                                        Case 3
                                            e = CByte(Int(e * CDbl(lblscaleabilities.Text)))
                                            If e > 100 Then
                                                e = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all arm strength abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Fielding accuracy is field f of word 31, bits 18–23, the top six
                                ' bits of byte 126.
                                Case 23
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 15 gives f = 15 for fielding
                                        ' accuracy on every record.
                                        Case 0
                                            f = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all fielding accuracy abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled f of 26 lowered by 13 gives 13.
                                        Case 1
                                            If updvalue.Value >= f Then
                                                f = 0
                                            Else
                                                f = CByte(f - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all fielding accuracy abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled f of 76 raised by 24 reaches
                                        ' exactly 100.
                                        Case 2
                                            If updvalue.Value + f >= 100 Then
                                                f = 100
                                            Else
                                                f = CByte(f + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all fielding accuracy abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 0.5 on 100 gives 50.
                                        Case 3
                                            f = CByte(Int(f * CDbl(lblscaleabilities.Text)))
                                            If f > 100 Then
                                                f = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all fielding accuracy abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                                ' Agility is field g of word 31, bits 24–29, the low six bits of
                                ' byte 127, the last byte of the word block.
                                Case 24
                                    Select Case cbochoice.SelectedIndex
                                        ' Set example: an updvalue of 88 gives g = 88 for agility
                                        ' on every record.
                                        Case 0
                                            g = CByte(updvalue.Value)
                                            If playerid = 0 Then
                                                If MsgBox("This will set all agility abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Lower example: a scaled g of 9 lowered by 10 gives 0.
                                        Case 1
                                            If updvalue.Value >= g Then
                                                g = 0
                                            Else
                                                g = CByte(g - updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will reduce all agility abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Raise example: a scaled g of 48 raised by 51 gives 99.
                                        Case 2
                                            If updvalue.Value + g >= 100 Then
                                                g = 100
                                            Else
                                                g = CByte(g + updvalue.Value)
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will increase all agility abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                        ' Scale example: a factor of 3 on 20 gives 60.
                                        Case 3
                                            g = CByte(Int(g * CDbl(lblscaleabilities.Text)))
                                            If g > 100 Then
                                                g = 100
                                            End If
                                            If playerid = 0 Then
                                                If MsgBox("This will scale all agility abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                            End If
                                    End Select
                            End Select
                    End Select
                    ' Word 28, at record bytes 112–115, reaches this point with all five fields
                    ' only passed through scaleup. StatsSwitcher reads this word at +112 and shows
                    ' its c, d and e fields as the best-bowling wickets for formats 1, 2 and 3.
                    FS.Seek(startoffset + playerid * playlen + 4 * wordindex, SeekOrigin.Begin)
                    ' 192 is 3 × 64, and after four more × 64 steps it becomes 3 × 2^30. So bits
                    ' 30 and 31 of every rewritten word are set to 1, whatever they held when
                    ' read.
                    a1 = 192 + scaledown(g)
                    ' Each field must be 0–63 after scaledown. A larger value carries into the
                    ' field above. In g, it pushes the total past the UInt32 range, so
                    ' Convert.ToUInt32 throws OverflowException.
                    a2 = a1 * 64 + scaledown(f)
                    ' g goes in first so that four more multiplications by 64 lift it to bits
                    ' 24–29, while c, added last, stays at bits 0–5.
                    a1 = a2 * 64 + scaledown(e)
                    a2 = a1 * 64 + scaledown(d)
                    ' Example with raw fields g = 10, f = 20, e = 30, d = 40, c = 50: the steps
                    ' give 202, 12948, 828702, 53036968, then 3394366002.
                    a1 = a2 * 64 + scaledown(c)
                    ' With the top pair fixed at 3, the largest total is 4294967295, reached when
                    ' all five fields scale down to 63. In that case, every byte of the word is
                    ' 255.
                    a5 = Convert.ToUInt32(a1)
                    ' Reading moved the position 4 bytes past the word. Seeking back makes the
                    ' write replace the word just read.
                    FS.Seek(startoffset + playerid * playlen + 4 * wordindex, SeekOrigin.Begin)
                    ' Write(UInt32) stores the word low byte first, so the two forced top bits
                    ' land in the word's fourth byte. That is record byte 103 for word 25, rising
                    ' by 4 per word up to byte 127 for word 31.
                    BW.Write(a5)
                Next
            Next
            ' This pass walks every record whatever the selection, and only attribute 25 writes
            ' anything.
            For playerid As Integer = 0 To 1100
                ' ai is read on each record but does not change inside the loop.
                ai = cboattribute.SelectedIndex
                ' For any index other than 25, this loop only reads the combo box, so this pass
                ' leaves the file alone.
                Select Case ai
                    ' Stamina lives at record bytes 128–129, starting right after word 31 ends at
                    ' byte 127.
                    Case 25
                        ' Stamina is the low 6 bits of the 16-bit value at byte 128 of the record.
                        ' The upper 10 bits hold something else and are carried through unchanged.
                        FS.Seek(startoffset + playerid * playlen + 128, SeekOrigin.Begin)
                        ' ReadUInt16 reads little-endian, so the stamina bits are the low six bits
                        ' of byte 128.
                        i3 = Convert.ToInt32(BR.ReadUInt16)
                        b1 = Int(i3 / 64)
                        i1 = Convert.ToInt32(i3 Mod 64)
                        c1 = Int(b1 / 64)
                        i2 = Convert.ToInt32(b1 Mod 64)
                        ' Only the low field is used from this first read. h is stamina after
                        ' scaleup, before the edit.
                        h = CByte(scaleup(i1))
                        ' An edit index outside 0–3 leaves h at its scaled-up value, and the value
                        ' is still rewritten below.
                        Select Case cbochoice.SelectedIndex
                            Case 0
                                ' Set example: an updvalue of 80 gives h = 80 on every record.
                                h = CByte(updvalue.Value)
                                If playerid = 0 Then
                                    If MsgBox("This will set all stamina abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                End If
                            ' Example: a scaled h of 30 lowered by 12 gives 18.
                            Case 1
                                ' The floor, cap and scale rules match the word fields exactly.
                                If updvalue.Value >= h Then
                                    h = 0
                                Else
                                    h = CByte(h - updvalue.Value)
                                End If
                                If playerid = 0 Then
                                    If MsgBox("This will reduce all stamina abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                End If
                            Case 2
                                ' Example: 85 raised by 20 is 105, which is at least 100, so h
                                ' becomes 100.
                                If updvalue.Value + h >= 100 Then
                                    h = 100
                                Else
                                    h = CByte(h + updvalue.Value)
                                End If
                                If playerid = 0 Then
                                    If MsgBox("This will increase all stamina abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                End If
                            Case 3
                                ' Example: a factor of 0.5 on 85 gives 42.5, which truncates to
                                ' 42.
                                h = CByte(Int(h * CDbl(lblscaleabilities.Text)))
                                If h > 100 Then
                                    h = 100
                                End If
                                If playerid = 0 Then
                                    If MsgBox("This will scale all stamina abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                                End If
                        End Select
                        ' The value is read again so its upper 10 bits can be put back around the
                        ' new stamina.
                        FS.Seek(startoffset + playerid * playlen + 128, SeekOrigin.Begin)
                        ' Nothing has been written to bytes 128–129 since the first read, so this
                        ' read returns the same 16-bit value.
                        i3 = Convert.ToInt32(BR.ReadUInt16)
                        b1 = Int(i3 / 64)
                        i1 = Convert.ToInt32(i3 Mod 64)
                        c1 = Int(b1 / 64)
                        i2 = Convert.ToInt32(b1 Mod 64)
                        ' The 16-bit value splits into i1 = bits 0–5, i2 = bits 6–11 and i3 = bits
                        ' 12–15. d1 is always 0 because the value is below 65536. i3 is reused for
                        ' the third field once the whole value has been split.
                        d1 = Int(c1 / 64)
                        i3 = Convert.ToInt32(c1 Mod 64)
                        ' f2 comes back as the original value with its low 6 bits dropped.
                        ' Example: 4660 gives i1 = 52, i2 = 8, i3 = 1 and f2 = 72, so the result
                        ' is 4608 plus the new stamina.
                        f1 = Convert.ToInt16(Int(d1) * 64 + i3)
                        f2 = CShort(f1 * 64 + i2)
                        ' scaledown(h) must be 0–63, or it adds into bit 6 and above. The total
                        ' must stay below 65536 for Convert.ToUInt16.
                        a6 = f2 * 64 + scaledown(h)
                        ' Convert.ToUInt16 throws above 65535. With all ten upper bits set, so
                        ' that f2 = 1023, and a scaled-down stamina of 63, the total is exactly
                        ' 65535.
                        a7 = Convert.ToUInt16(a6)
                        FS.Seek(startoffset + playerid * playlen + 128, SeekOrigin.Begin)
                        ' Only bytes 128–129 change. The next record's seek is computed afresh
                        ' from startoffset.
                        BW.Write(a7)
                End Select
            Next
            ' Catching and speed are packed into bytes 134 and 135 rather than into the 6-bit
            ' words. Each needs its own read, edit and write per record.
            Select Case cboattribute.SelectedIndex
                ' Catching is a 7-bit raw value in bits 1–7 of record byte 135, so it ranges from
                ' 0 to 127, one bit wider than the word fields.
                Case 26
                    Select Case cbochoice.SelectedIndex
                        ' Set needs no decode, because the new catching value is the same for
                        ' every record. Only bit 0 of each byte 135 is taken from the file.
                        Case 0
                            ' For catching and speed, the notice comes before the loop, so it is
                            ' shown once without a record check.
                            If MsgBox("This will set all catching abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                            For playerid As Integer = 0 To 1100
                                ' The result does not change from one record to the next, since
                                ' updvalue stays the same throughout the loop.
                                a = CByte(scaledown(Convert.ToInt32(updvalue.Value)))
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                e1 = BR.ReadByte
                                ' Bit 0 of byte 135 carries speed bit 5, so it is kept as read.
                                ' Catching occupies bits 1–7 only, and the speed passes change
                                ' nothing but bit 0. That is how the two abilities share the byte
                                ' without disturbing each other.
                                If e1 Mod 2 = 0 Then
                                    e1 = 0
                                ElseIf e1 Mod 2 = 1 Then
                                    e1 = 1
                                End If
                                ' Pack catching with a \ 8 in the high nibble and a Mod 8 in bits
                                ' 1–3. Together these equal 2 × a, plus the kept bit 0. Example: a
                                ' = 45 with bit 0 set gives e3 = 5, e4 = 11 and byte 91. a must be
                                ' 127 or less, or the CByte on the packed byte overflows.
                                e3 = CByte(Int(a / 8))
                                ' Packing 127 with bit 0 clear gives e3 = 15, e4 = 14 and byte
                                ' 254. With bit 0 set, the same value gives 255, the largest byte.
                                e4 = CByte((a Mod 8) * 2 + e1)
                                a = CByte(e3 * 16 + e4)

                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                ' Only byte 135 is written, so byte 134 keeps the speed bits it
                                ' holds.
                                BW.Write(a)
                            Next
                        ' Lowering, unlike set, starts from each record's own catching value, so
                        ' records keep their differences except where the floor at 0 is reached.
                        Case 1
                            If MsgBox("This will reduce all catching abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                            For playerid As Integer = 0 To 1100
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                e1 = BR.ReadByte
                                ' Unpack catching as high nibble × 8 plus low nibble \ 2, which is
                                ' the byte shifted right by one. Example: byte 91 gives 5 × 8 + 5
                                ' = 45, and bit 0 is dropped.
                                b1 = Int(e1 / 16)
                                i1 = Convert.ToInt32(e1 Mod 16)
                                ' Decoding byte 100: high nibble 6 and low nibble 4 give 48 + 2 =
                                ' 50, with bit 0 clear. Byte 37 gives 16 + 2 = 18, with bit 0 set.
                                e1 = CByte((b1 * 8) + Int(i1 / 2))
                                ' scaleup receives the raw value from 0 to 127 here, and its
                                ' result must fit in a byte for CByte.
                                a = CByte(scaleup(e1))
                                ' Example: a scaled 50 lowered by 20 gives 30, and lowered by 50
                                ' or more it gives 0.
                                If updvalue.Value >= a Then
                                    a = 0
                                Else
                                    a = CByte(a - updvalue.Value)
                                End If
                                ' The edited value goes back through scaledown before packing, so
                                ' the result has to be 0–127 to fit bits 1–7.
                                a = CByte(scaledown(a))
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                ' Byte 135 is read a second time only for bit 0. Nothing has been
                                ' written to it since the first read, so this is the same byte.
                                e1 = BR.ReadByte
                                If e1 Mod 2 = 0 Then
                                    e1 = 0
                                ElseIf e1 Mod 2 = 1 Then
                                    e1 = 1
                                End If
                                ' Packing 50 with bit 0 clear gives e3 = 6, e4 = 4 and byte 100,
                                ' the byte the decode example began with.
                                e3 = CByte(Int(a / 8))
                                e4 = CByte((a Mod 8) * 2 + e1)
                                a = CByte(e3 * 16 + e4)

                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                BW.Write(a)
                            Next
                        Case 2
                            ' The notice for raising comes first, before any record is read, and
                            ' Cancel leaves byte 135 untouched in every record.
                            If MsgBox("This will increase all catching abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                            For playerid As Integer = 0 To 1100
                                ' The decode, edit and encode are the same as for lowering; only
                                ' the edit step differs.
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                e1 = BR.ReadByte
                                b1 = Int(e1 / 16)
                                i1 = Convert.ToInt32(e1 Mod 16)
                                e1 = CByte((b1 * 8) + Int(i1 / 2))
                                a = CByte(scaleup(e1))
                                ' This is the same cap as the word fields, written with > instead
                                ' of >=. Both give 100 at the limit.
                                If a + updvalue.Value > 100 Then
                                    a = 100
                                Else
                                    ' Example: a scaled 70 raised by 25 gives 95. Raised by 30, it
                                    ' gives 100 in this branch, and any larger raise takes the cap
                                    ' branch to 100.
                                    a = CByte(a + updvalue.Value)
                                End If
                                a = CByte(scaledown(a))
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                e1 = BR.ReadByte
                                If e1 Mod 2 = 0 Then
                                    e1 = 0
                                ElseIf e1 Mod 2 = 1 Then
                                    e1 = 1
                                End If
                                ' Packing 18 with bit 0 set gives e3 = 2, e4 = 5 and byte 37.
                                e3 = CByte(Int(a / 8))
                                e4 = CByte((a Mod 8) * 2 + e1)
                                a = CByte(e3 * 16 + e4)

                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                BW.Write(a)
                            Next
                        Case 3
                            If MsgBox("This will scale all catching abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                            For playerid As Integer = 0 To 1100
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                e1 = BR.ReadByte
                                b1 = Int(e1 / 16)
                                i1 = Convert.ToInt32(e1 Mod 16)
                                e1 = CByte((b1 * 8) + Int(i1 / 2))
                                a = CByte(scaleup(e1))
                                ' The factor is parsed and truncated as in the word scaling, and
                                ' the product again has to fit in a byte before the cap.
                                a = CByte(Int(a * CDbl(lblscaleabilities.Text)))
                                ' Example: a factor of 1.5 takes a scaled 80 to 120, which is
                                ' capped to 100, and takes 60 to 90.
                                If a > 100 Then
                                    a = 100
                                End If
                                a = CByte(scaledown(a))
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                e1 = BR.ReadByte
                                If e1 Mod 2 = 0 Then
                                    e1 = 0
                                ElseIf e1 Mod 2 = 1 Then
                                    e1 = 1
                                End If
                                e3 = CByte(Int(a / 8))
                                e4 = CByte((a Mod 8) * 2 + e1)
                                a = CByte(e3 * 16 + e4)

                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                BW.Write(a)
                            Next
                    End Select
                ' Speed is a 6-bit raw value split across record bytes 134 and 135. Each record
                ' takes two writes, byte 134 first and then byte 135.
                Case 27
                    Select Case cbochoice.SelectedIndex
                        ' Set needs no decode of the stored speed. Only bit 0 of byte 134 and bits
                        ' 1–7 of byte 135 come from the file.
                        Case 0
                            If MsgBox("This will set all speed abilites to " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                            For playerid As Integer = 0 To 1100
                                ' The result does not change from one record to the next, since
                                ' updvalue stays the same throughout the loop.
                                e2 = CByte(scaledown(Convert.ToInt32(updvalue.Value)))
                                ' Split the raw speed value into its stored pieces. e1 is bit 0,
                                ' e4 is bit 5 and g2 is bits 1–4 as a 0–15 number. Example: 53
                                ' gives e1 = 1, e2 = 52, e4 = 1, e3 = 20, g2 = 10. e3 is even once
                                ' e1 is taken off, so the halving into g2 is exact.
                                e1 = CByte(e2 Mod 2)
                                e2 = CByte(e2 - e1)
                                ' For a raw value below 64, e4 is 0 or 1. Raw 33 gives e1 = 1, e2
                                ' = 32, e4 = 1, e3 = 0 and g2 = 0.
                                e4 = CByte(Int(e2 / 32))
                                e3 = CByte(e2 Mod 32)
                                g2 = e3 / 2
                                ' Bytes 134 and 135 are separate, so writing byte 134 before
                                ' reading byte 135 changes neither result.
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                ' The old byte 134 is read only to keep its bit 0, which speed
                                ' does not use.
                                a = BR.ReadByte
                                If a Mod 2 = 0 Then
                                    g3 = 0
                                Else
                                    g3 = 1
                                End If
                                ' e1 is speed bit 0 and is stored in bit 3 of byte 134, so 8 is
                                ' added when it is set.
                                If e1 Mod 2 = 0 Then
                                    g3 = g3 + 0
                                ElseIf e1 Mod 2 = 1 Then
                                    g3 = g3 + 8
                                End If
                                ' Byte 134 is rebuilt from g2 in the high nibble, speed bit 0 in
                                ' bit 3 and its own previous bit 0. Bits 1 and 2 are always
                                ' written as 0. Example: g2 = 10, old byte odd, e1 = 1 gives 160 +
                                ' 9 = 169, the same byte the decode example started from.
                                a = CByte(g2 * 16 + g3)
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                BW.Write(a)

                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                a = BR.ReadByte
                                ' Only bit 0 of byte 135 belongs to speed. This sets it to e4 and
                                ' leaves bits 1–7, which hold catching, as they were. e4 has to be
                                ' 0 or 1. If scaledown returned 64 or more, e4 would be 2 or more,
                                ' no branch would match, and byte 135 would be written back
                                ' unchanged.
                                If a Mod 2 = 0 And e4 = 0 Then
                                    a = a
                                ElseIf a Mod 2 = 0 And e4 = 1 Then
                                    a = CByte(a + 1)
                                ElseIf a Mod 2 = 1 And e4 = 0 Then
                                    a = CByte(a - 1)
                                ElseIf a Mod 2 = 1 And e4 = 1 Then
                                    a = a
                                End If
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                BW.Write(a)

                            Next
                        ' Lowering starts from each record's stored speed, decoded from both
                        ' bytes, instead of the single shared value that set uses.
                        Case 1
                            If MsgBox("This will reduce all speed abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                            For playerid As Integer = 0 To 1100
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                ' Example: byte 134 = 137 splits into b1 = 8 and i1 = 9.
                                a = BR.ReadByte
                                b1 = Int(a / 16)
                                i1 = Convert.ToInt32(a Mod 16)
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                ' e3 holds the whole of byte 135 here, but only its bit 0, taken
                                ' through i2 Mod 2, counts toward speed.
                                e3 = BR.ReadByte
                                c1 = Int(e3 / 16)
                                i2 = Convert.ToInt32(e3 Mod 16)
                                ' Speed is a 6-bit value spread over two bytes. Bit 5 is bit 0 of
                                ' byte 135, bits 1–4 are the high nibble of byte 134, and bit 0 is
                                ' bit 3 of byte 134. Example: byte 134 = 169 (high nibble 10, low
                                ' nibble 9) with byte 135 odd gives 32 + 20 + 1 = 53.
                                If i1 >= 8 Then
                                    ' Example: byte 134 = 137 with an even byte 135 gives 0 + 16 +
                                    ' 1 = 17.
                                    a = CByte((32 * (i2 Mod 2)) + (b1 * 2) + 1)
                                ElseIf i1 < 8 Then
                                    ' Example: byte 134 = 240 has a low nibble of 0, so with an
                                    ' odd byte 135 the value is 32 + 30 = 62.
                                    a = CByte((32 * (i2 Mod 2)) + (b1 * 2))
                                End If

                                ' scaleup receives the raw 6-bit speed value, just as the word
                                ' fields do.
                                e2 = CByte(scaleup(a))

                                ' Example: a scaled 40 lowered by 15 gives 25.
                                If updvalue.Value >= e2 Then
                                    e2 = 0
                                Else
                                    e2 = CByte(e2 - updvalue.Value)
                                End If

                                ' From here on, the value is re-encoded into bytes 134 and 135
                                ' exactly as the set case does it.
                                e2 = CByte(scaledown(e2))

                                ' Encoding raw 62 gives e1 = 0, e2 = 62, e4 = 1, e3 = 30 and g2 =
                                ' 15.
                                e1 = CByte(e2 Mod 2)
                                e2 = CByte(e2 - e1)
                                e4 = CByte(Int(e2 / 32))
                                e3 = CByte(e2 Mod 32)
                                g2 = e3 / 2
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                a = BR.ReadByte
                                If a Mod 2 = 0 Then
                                    g3 = 0
                                Else
                                    g3 = 1
                                End If
                                If e1 Mod 2 = 0 Then
                                    g3 = g3 + 0
                                ElseIf e1 Mod 2 = 1 Then
                                    g3 = g3 + 8
                                End If
                                ' For raw 62, g3 gets no 8, so byte 134 becomes 240 plus the old
                                ' bit 0, and byte 135 is then made odd.
                                a = CByte(g2 * 16 + g3)
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                BW.Write(a)

                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                a = BR.ReadByte
                                ' As in the set case, only bit 0 of byte 135 is brought into line
                                ' with e4.
                                If a Mod 2 = 0 And e4 = 0 Then
                                    a = a
                                ElseIf a Mod 2 = 0 And e4 = 1 Then
                                    a = CByte(a + 1)
                                ElseIf a Mod 2 = 1 And e4 = 0 Then
                                    a = CByte(a - 1)
                                ElseIf a Mod 2 = 1 And e4 = 1 Then
                                    a = a
                                End If
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                BW.Write(a)

                            Next
                        ' Raising shows its notice once, then reads, edits and writes bytes 134
                        ' and 135 for each record in turn.
                        Case 2
                            If MsgBox("This will increase all speed abilites by " & updvalue.Value, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                            For playerid As Integer = 0 To 1100
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                a = BR.ReadByte
                                b1 = Int(a / 16)
                                i1 = Convert.ToInt32(a Mod 16)
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                e3 = BR.ReadByte
                                c1 = Int(e3 / 16)
                                i2 = Convert.ToInt32(e3 Mod 16)
                                If i1 >= 8 Then
                                    a = CByte((32 * (i2 Mod 2)) + (b1 * 2) + 1)
                                ElseIf i1 < 8 Then
                                    a = CByte((32 * (i2 Mod 2)) + (b1 * 2))
                                End If

                                ' Speed is decoded exactly as in the lowering case.
                                e2 = CByte(scaleup(a))

                                ' Example: a scaled 90 raised by 10 gives 100 through the second
                                ' branch, and raised by 11 it takes the cap branch.
                                If e2 + updvalue.Value > 100 Then
                                    e2 = 100
                                Else
                                    e2 = CByte(e2 + updvalue.Value)
                                End If

                                e2 = CByte(scaledown(e2))

                                ' Encoding raw 17 gives e1 = 1, e2 = 16, e4 = 0, e3 = 16 and g2 =
                                ' 8. Byte 134 therefore becomes 136 or 137, depending on its old
                                ' bit 0.
                                e1 = CByte(e2 Mod 2)
                                e2 = CByte(e2 - e1)
                                e4 = CByte(Int(e2 / 32))
                                e3 = CByte(e2 Mod 32)
                                g2 = e3 / 2
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                a = BR.ReadByte
                                If a Mod 2 = 0 Then
                                    g3 = 0
                                Else
                                    g3 = 1
                                End If
                                If e1 Mod 2 = 0 Then
                                    g3 = g3 + 0
                                ElseIf e1 Mod 2 = 1 Then
                                    g3 = g3 + 8
                                End If
                                a = CByte(g2 * 16 + g3)
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                BW.Write(a)

                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                a = BR.ReadByte
                                ' For raw 17, e4 is 0, so an odd byte 135 loses 1 and an even one
                                ' stays as it is.
                                If a Mod 2 = 0 And e4 = 0 Then
                                    a = a
                                ElseIf a Mod 2 = 0 And e4 = 1 Then
                                    a = CByte(a + 1)
                                ElseIf a Mod 2 = 1 And e4 = 0 Then
                                    a = CByte(a - 1)
                                ElseIf a Mod 2 = 1 And e4 = 1 Then
                                    a = a
                                End If
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                BW.Write(a)

                            Next
                        ' Scaling parses the factor from lblscaleabilities once per record, as the
                        ' other scale edits do.
                        Case 3
                            If MsgBox("This will scale all speed abilites by " & lblscaleabilities.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
                            For playerid As Integer = 0 To 1100
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                a = BR.ReadByte
                                b1 = Int(a / 16)
                                i1 = Convert.ToInt32(a Mod 16)
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                e3 = BR.ReadByte
                                c1 = Int(e3 / 16)
                                i2 = Convert.ToInt32(e3 Mod 16)
                                If i1 >= 8 Then
                                    a = CByte((32 * (i2 Mod 2)) + (b1 * 2) + 1)
                                ElseIf i1 < 8 Then
                                    a = CByte((32 * (i2 Mod 2)) + (b1 * 2))
                                End If

                                e2 = CByte(scaleup(a))

                                ' Same parse, truncation and byte-range rule as the other scale
                                ' edits.
                                e2 = CByte(Int(e2 * CDbl(lblscaleabilities.Text)))
                                ' Example: a factor of 0.75 on 90 gives 67.5, which truncates to
                                ' 67.
                                If e2 > 100 Then
                                    e2 = 100
                                End If

                                e2 = CByte(scaledown(e2))

                                ' Encoding raw 9 gives e1 = 1, e2 = 8, e4 = 0, e3 = 8 and g2 = 4,
                                ' so byte 134 becomes 72 or 73.
                                e1 = CByte(e2 Mod 2)
                                e2 = CByte(e2 - e1)
                                e4 = CByte(Int(e2 / 32))
                                e3 = CByte(e2 Mod 32)
                                g2 = e3 / 2
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                a = BR.ReadByte
                                If a Mod 2 = 0 Then
                                    g3 = 0
                                Else
                                    g3 = 1
                                End If
                                If e1 Mod 2 = 0 Then
                                    g3 = g3 + 0
                                ElseIf e1 Mod 2 = 1 Then
                                    g3 = g3 + 8
                                End If
                                a = CByte(g2 * 16 + g3)
                                FS.Seek(startoffset + playerid * playlen + 134, SeekOrigin.Begin)
                                BW.Write(a)

                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                a = BR.ReadByte
                                If a Mod 2 = 0 And e4 = 0 Then
                                    a = a
                                ElseIf a Mod 2 = 0 And e4 = 1 Then
                                    a = CByte(a + 1)
                                ElseIf a Mod 2 = 1 And e4 = 0 Then
                                    a = CByte(a - 1)
                                ElseIf a Mod 2 = 1 And e4 = 1 Then
                                    a = a
                                End If
                                FS.Seek(startoffset + playerid * playlen + 135, SeekOrigin.Begin)
                                BW.Write(a)

                            Next
                    End Select
            End Select
            ' Both lists return to index 0. For the attribute list that is the no-op entry, so
            ' running this again changes nothing until a new ability is chosen.
            cboattribute.SelectedIndex = 0
            ' These resets run only when no notice was cancelled and nothing threw, since both of
            ' those leave the method earlier. cbochoice index 0 is the set edit, so picking only a
            ' new ability afterwards runs a set.
            cbochoice.SelectedIndex = 0
        End If

    End Sub

End Class
