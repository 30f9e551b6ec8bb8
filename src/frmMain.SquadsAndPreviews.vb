' Drives the squad, team and preview tabs of the main form by reading and writing a game data file
' through the shared FS stream and its BR/BW reader and writer. Player records sit at startoffset
' plus a fixed playlen stride. Squad blocks sit at squadoffset plus 2808 bytes per team. Several
' list boxes (names, IDs, shirt numbers, captain choices) must stay index-parallel, and
' cboplayerid, cbofilterids and MyListBox are used as lookup tables that map between list
' positions and player IDs. Previews go through external conversion to DDS or BMP and then through
' FreeImage to a PNG that a PictureBox loads from disk.
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing
Imports System.Xml

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the squad-changer tab. It fills cboplayerid with every player ID and MyListBox with
    ''' every name and flag, in record order, so an index in one matches the other. It then lists 63
    ''' team names and shows the first team.
    ''' </summary>
    Private Sub squadchangerload()

        cboteams.Items.Clear()
        cboplayerid.Items.Clear()
        Dim f, h As Int32
        Dim shtID As Int16
        Dim chrname(15) As Char

        ' Adding the control to TabPage10 right after the form re-parents it, so it ends up hosted
        ' on the tab page.
        Me.Controls.Add(MyListBox)
        TabPage10.Controls.Add(MyListBox)
        MyListBox.ImageList = ImageList1

        With MyListBox
            .Location = New Point(200, 36)
            .Size = New Size(140, 186)
        End With

        ' Removing before adding keeps repeated loads from attaching the click handler more than
        ' once.
        RemoveHandler MyListBox.Click, AddressOf MyListBox_ClickEvent
        AddHandler MyListBox.Click, AddressOf MyListBox_ClickEvent
        ' The loop covers 1200 player records. Each record holds its Int16 ID at offset 0, its
        ' 16-char name at offset 4 and its Int32 nationality flag at offset 216.
        For h = 0 To 1199 'Cricket Editor
            FS.Seek((startoffset + h * playlen + 216), SeekOrigin.Begin)
            f = BR.ReadInt32
            ' Called for its side effect: it sets the shared imageindex that the list item below
            ' uses for its flag icon.
            imagenationalities(f)
            FS.Seek((startoffset + h * playlen), SeekOrigin.Begin)
            shtID = BR.ReadInt16
            cboplayerid.Items.Add(shtID)
            ' The ID takes two bytes, so skipping two more lands on the name at record offset 4.
            FS.Seek(2, SeekOrigin.Current) '/* fixes last value */
            chrname = BR.ReadChars(16)
            MyListBox.Items.Add(New ListBoxIconItem(Convert.ToString(TrimPlayerName(chrname)), imageindex))

        Next

        Dim teamname(20) As Char
        Dim i As Integer
        For i = 0 To 62 'number of teams

            ' Team name storage differs by platform. Any other consoletype value leaves teamname
            ' as it was from the previous pass.
            If consoletype = "PC" Then
                teamname = getteams(i) 'PC
            ElseIf consoletype = "PS2" Then
                teamname = getPS2teams(i) 'PS2
            End If

            cboteams.Items.Add(Convert.ToString(teamname))
        Next

        ' Setting the index raises cboteams_SelectedIndexChanged, which also rebuilds the squad
        ' and reads team names.
        cboteams.SelectedIndex = 0
        generateteam()
        lstteamplayers.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Reads the selected team's squad block. Player IDs are Int16 values at block offset 2*i for
    ''' 20 slots, and the captain ID is at offset 46. Shirt numbers are bytes at block offset
    ''' 2784+i, because (squadoffset-28)+(team+1)*2808+4 equals squadoffset+team*2808+2784. For team
    ''' 2, slot 3, that is squadoffset+5616+2784+3 = squadoffset+8403.
    ''' </summary>
    Private Sub generateteam()
        lstteamplayers.Items.Clear()
        lstteamplayerids.Items.Clear()
        cbocaptain.Items.Clear()
        lstplayernumbers.Items.Clear()
        Dim shtoffsetCounter As Integer
        Dim i As Integer
        shtoffsetCounter = cboteams.SelectedIndex
        For i = 0 To 19
            FS.Seek((squadoffset + (shtoffsetCounter) * 2808 + 2 * i), SeekOrigin.Begin)
            shtID = BR.ReadInt16
            lstteamplayerids.Items.Add(shtID)
            ' getnames warns about unknown IDs while getnames1 is silent, so each missing player
            ' produces only one warning even though both lists look it up.
            lstteamplayers.Items.Add(Convert.ToString(getnames(shtID)))
            cbocaptain.Items.Add(Convert.ToString(getnames1(shtID)))

            FS.Seek(((squadoffset - 28) + (cboteams.SelectedIndex + 1) * 2808 + 4 + i), SeekOrigin.Begin)
            lstplayernumbers.Items.Add(BR.ReadByte)

        Next

        FS.Seek((squadoffset + (shtoffsetCounter) * 2808 + 46), SeekOrigin.Begin)
        shtID = BR.ReadInt16
        ' The captain combo shows the name only. Its selected index is not set here.
        cbocaptain.Text = getnames1(shtID)
        lblsquadnumber.Text = lstteamplayers.Items.Count.ToString & "/20"
    End Sub

    ''' <summary>
    ''' Turns a player ID into a name by finding the ID's position in cboplayerid and reading
    ''' lstmasterlist at that same position. This relies on both lists holding entries in the same
    ''' order. An ID not found returns "" and shows a warning.
    ''' </summary>
    Function getnames(ByVal shtID As Short) As String
        Dim intindex As Integer
        If cboplayerid.FindStringExact(shtID) = -1 Then
            getnames = ""
            MessageBox.Show("Imported player with ID: " & shtID & " is not in this roster." & vbCrLf & "Please remove him from the team before playing", "error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            intindex = cboplayerid.FindStringExact(Convert.ToString(shtID))
            getnames = lstmasterlist.Items.Item(intindex).ToString
        End If
    End Function

    ''' <summary>
    ''' Same lookup as getnames but without the warning. An unknown ID yields "".
    ''' </summary>
    Function getnames1(ByVal shtID As Short) As String
        Dim intindex As Integer
        If cboplayerid.FindStringExact(shtID) = -1 Then
            getnames1 = ""
        Else
            intindex = cboplayerid.FindStringExact(Convert.ToString(shtID))
            getnames1 = lstmasterlist.Items.Item(intindex).ToString
        End If
    End Function

    Private Sub cboteams_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboteams.KeyDown
        generateteam()
        lstteamplayers.SelectedIndex = 0 'added this line on 5.04.3
    End Sub

    Private Sub cboteams_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboteams.KeyUp
        generateteam()
        lstteamplayers.SelectedIndex = 0 'added this line on 5.04.3
    End Sub

    ''' <summary>
    ''' Changing team rebuilds the squad lists and selects the first player so the linked lists and
    ''' shirt-number box refresh.
    ''' </summary>
    Private Sub cboteams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboteams.SelectedIndexChanged
        generateteam()
        getteamnames()
        lstteamplayers.SelectedIndex = 0 'added this line on 5.04.3
    End Sub

    ''' <summary>
    ''' Drops the selected player from the name, ID and captain lists, but leaves lstplayernumbers
    ''' unchanged so shirt numbers stay on their slots. squadindex records the emptied slot so the
    ''' next insert lands there.
    ''' </summary>
    Private Sub btnout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnout.Click
        Dim playerindex As Integer
        playerindex = lstteamplayers.SelectedIndex

        lstteamplayers.Items.RemoveAt(playerindex)
        lstteamplayerids.Items.RemoveAt(playerindex)
        lstteamplayers.SelectedIndex = 0 'added on 5.04.3
        cbocaptain.Items.RemoveAt(playerindex)
        squadindex = playerindex
        cbocaptain.Update()
        lblsquadnumber.Text = lstteamplayers.Items.Count.ToString & "/20"
    End Sub

    ''' <summary>
    ''' Adds the player highlighted in MyListBox at the slot last vacated (squadindex). The squad is
    ''' capped at 20, so the insert is refused once 20 are listed.
    ''' </summary>
    Private Sub btnin_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If lstteamplayers.Items.Count > 19 Then
            MessageBox.Show("Squad has too many players", "Error", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Warning)
        Else
            ' MyListBox and cbofilterids are filled in the same order, so this picks the ID of the
            ' highlighted player. Its position in cboplayerid then indexes lstmasterlist for the
            ' name.
            cbofilterids.SelectedIndex = MyListBox.SelectedIndex
            lstmasterlist.SelectedIndex = cboplayerid.FindStringExact(cbofilterids.Text)
            Dim str1 As String
            str1 = lstmasterlist.Text
            lstteamplayers.Items.Insert(squadindex, str1)
            cbocaptain.Items.Insert(squadindex, str1)
            lstteamplayerids.Items.Insert(squadindex, cbofilterids.Text)
            cbocaptain.Update()
            lblsquadnumber.Text = lstteamplayers.Items.Count.ToString & "/20"
        End If

    End Sub

    ''' <summary>
    ''' Steps the shared intindex back by one, selects that entry in cboplayerid and copies its text
    ''' into the shared shtID.
    ''' </summary>
    Private Function getid(ByVal index As Integer) As Short
        intindex = intindex - 1
        cboplayerid.SelectedIndex = intindex
        shtID = cboplayerid.Text
    End Function

    ''' <summary>
    ''' Moves the selected player one slot up in all three parallel lists so ID, name and shirt
    ''' number stay aligned.
    ''' </summary>
    Private Sub btnup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnup.Click
        Dim i As Short

        With lstteamplayers
            If .SelectedIndex < 0 Then Exit Sub
            i = CShort(.SelectedIndex) 'finds out index of selected item
            If i = 0 Then Exit Sub 'already first item

            ' Inserting a copy at i-1 pushes the original to i+1, which is then removed. For i =
            ' 3, the copy goes to 2, the original shifts to 4, and index 4 is removed.
            .Items.Insert((CInt(i) - 1), .Text) 'inserts a file above it
            .Items.RemoveAt((CInt(i) + 1)) 'removes the item from its original place
            .SetSelected((CInt(i) - 1), True) 'select it based on its index in the lstbox
        End With


        With lstteamplayerids

            ' Reselecting i is needed because the lstteamplayers selection handler has already
            ' moved this list's selection to i-1, and .Text must refer to the item being moved.
            .SelectedIndex = i
            .Items.Insert((CInt(i) - 1), .Text) 'inserts a file above it
            .Items.RemoveAt((CInt(i) + 1)) 'removes the item from its original place
            .SetSelected((CInt(i) - 1), True) 'select it based on its index in the lstbox
        End With

        With lstplayernumbers

            .SelectedIndex = i
            .Items.Insert((CInt(i) - 1), .Text)
            .Items.RemoveAt((CInt(i) + 1))
            .SetSelected((CInt(i) - 1), True)

        End With

        ' Shows the moved player's shirt number. The list text is converted to the updown's
        ' decimal value.
        updplayernumber.Value = lstplayernumbers.Text

    End Sub

    ''' <summary>
    ''' Moves the selected player one slot down in all three parallel lists. It saves the item,
    ''' removes it, inserts a placeholder one slot lower and overwrites the placeholder with the
    ''' saved item. For i = 2: item 2 is saved, item 3 slides to 2, the placeholder goes in at 3 and
    ''' becomes the saved item.
    ''' </summary>
    Private Sub btndown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btndown.Click
        Dim i As Short
        Dim at1, at2, at3 As Object

        With lstteamplayers
            If .SelectedIndex < 0 Then Exit Sub
            i = .SelectedIndex
            If i = .Items.Count - 1 Then Exit Sub 'if its last index
            at1 = .Items(.SelectedIndex)
            .Items.RemoveAt(CInt(i))
            .Items.Insert((i + 1), .Text)
            .SetSelected((i + 1), True)
            .Items(.SelectedIndex) = at1
            .SetSelected((i + 1), True)
        End With

        With lstteamplayerids
            ' Reselecting i is needed because the lstteamplayers handler has already moved this
            ' list's selection.
            .SelectedIndex = i
            at2 = .Items(.SelectedIndex)
            .Items.RemoveAt(CInt(i))
            .Items.Insert((i + 1), .Text)
            .SetSelected((i + 1), True)
            .Items(.SelectedIndex) = at2
            .SetSelected((i + 1), True)
        End With

        With lstplayernumbers

            .SelectedIndex = i
            at3 = .Items(.SelectedIndex)
            .Items.RemoveAt(CInt(i))
            .Items.Insert((i + 1), .Text)
            .SetSelected((i + 1), True)
            .Items(.SelectedIndex) = at3
            .SetSelected((i + 1), True)

        End With

        updplayernumber.Value = lstplayernumbers.Text

    End Sub

    ''' <summary>
    ''' Keeps the ID and shirt-number lists on the same row as the name list, and highlights the
    ''' player in MyListBox if the current nationality filter contains that ID.
    ''' </summary>
    Private Sub lstteamplayers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstteamplayers.SelectedIndexChanged

        lstteamplayerids.SelectedIndex = lstteamplayers.SelectedIndex
        lstplayernumbers.SelectedIndex = lstteamplayers.SelectedIndex
        Dim playerindex As Integer
        playerindex = cbofilterids.FindStringExact(lstteamplayerids.Text)
        If playerindex = -1 Then 'if player not in list (error with XML/main data_)
            MyListBox.SelectedIndex = -1
        Else
            MyListBox.SelectedIndex = playerindex
        End If

        ' After a removal the numbers list may have no selection, so it falls back to the last
        ' vacated slot.
        If lstplayernumbers.SelectedIndex = -1 Then
            lstplayernumbers.SelectedIndex = squadindex
        End If

        updplayernumber.Value = lstplayernumbers.Text

    End Sub

    ''' <summary>
    ''' Commits the edited shirt number for the selected slot, then writes the whole squad back only
    ''' when exactly 20 players are listed. It expects a player to be selected, since the index is
    ''' stored in a Byte.
    ''' </summary>
    Private Sub squadchangersave()

        Dim i As Integer
        Dim boffsetcounter As Integer
        Dim bytssonumbers As Byte
        Dim index As Byte
        index = lstteamplayers.SelectedIndex
        bytssonumbers = updplayernumber.Value
        Me.lstplayernumbers.Items.RemoveAt(index)
        Me.lstplayernumbers.Items.Insert(index, bytssonumbers)

        If lstteamplayers.Items.Count = 20 Then

            For i = 0 To 19
                shtID = lstteamplayerids.Items.Item(i)
                boffsetcounter = cboteams.SelectedIndex
                ' Same block layout that generateteam reads: IDs at 2*i and shirt numbers at block
                ' offset 2784+i.
                FS.Seek(((squadoffset) + (boffsetcounter) * 2808 + 2 * i), SeekOrigin.Begin)
                BW.Write(shtID)
                FS.Seek(((squadoffset - 28) + (boffsetcounter + 1) * 2808 + 4 + i), SeekOrigin.Begin)
                bytssonumbers = lstplayernumbers.Items.Item(i)
                BW.Write(bytssonumbers)
            Next

            'writes captain
            Dim playerindex As Integer
            ' cbocaptain is index-parallel to the squad. Reading back the ID just written at that
            ' slot gives the captain's ID, so this step must follow the loop above.
            playerindex = cbocaptain.SelectedIndex
            FS.Seek((squadoffset + (boffsetcounter) * 2808 + 2 * playerindex), SeekOrigin.Begin)
            shtID = BR.ReadInt16

            FS.Seek((squadoffset + (boffsetcounter) * 2808 + 46), SeekOrigin.Begin)
            BW.Write(shtID)
            lstteamplayers.SelectedIndex = 0 'causes lstteamplayers_selectedindexchanged to be triggered
        Else
            MsgBox("Squad has incorrect number of players", MsgBoxStyle.Exclamation)
        End If
    End Sub

#Region "teameditor section"

    ''' <summary>
    ''' The bowling-type list is in reverse order relative to the ability index: selection 0 maps to
    ''' 9, and selection 9 maps to 0.
    ''' </summary>
    Private Sub cbobowltype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbobowltype.SelectedIndexChanged
        Dim bowltypeindex As Integer

        bowltypeindex = 9 - cbobowltype.SelectedIndex
        bowlingabilitiestoshow_module(bowltypeindex)

    End Sub

    ''' <summary>
    ''' Builds the head asset path from the face number, adding "z" when sun cream is on (for
    ''' example, 41000 becomes players/heads/41000z). It hashes that path into the archive file name
    ''' and, when previews are enabled, converts the DDS to face.png for the picture box.
    ''' </summary>
    Private Sub updFace_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles updFace.ValueChanged
        Dim strFace As String


        If Me.chksuncream.Checked = True Then
            strFace = "players/heads/" & Me.updFace.Value.ToString & "z"
        Else
            strFace = "players/heads/" & Me.updFace.Value.ToString
        End If

        strFace = getMD5Hash(strFace) & ".big"
        Try
            PicFace.Image = Nothing
            If blnPreview = True Then

                Dim filein As String
                Dim fileout As String
                'convert type to png
                Dim binfo As IntPtr
                RemoveTemporaryFiles(True, False)
                filein = BIGtoDDS(strFace)
                fileout = strAppPath & "face.png"
                binfo = FreeImage_Load(FREE_IMAGE_FORMAT.FIF_DDS, filein, 0)
                Dim blnresult As Integer
                ' FreeImage_Save returns 0 when it fails. The picture box still points to face.png
                ' either way.
                blnresult = FreeImage_Save(FREE_IMAGE_FORMAT.FIF_PNG, binfo, fileout, 0)
                If blnresult = 0 Then
                    MessageBox.Show("error while trying to preview face")
                End If
                FreeImage_Unload(binfo)
                PicFace.ImageLocation = fileout
                ' showface holds the hashed file name of the face being shown.
                showface.Items.Clear()
                showface.Items.Add(strFace)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "squadchangersection"

    ''' <summary>
    ''' Exports the first 48 bytes of the selected team's squad block: the 20 player IDs (40 bytes)
    ''' and bytes 40 to 47, which include the captain ID at 46. Shirt numbers at block offset 2784
    ''' are not included.
    ''' </summary>
    Private Sub btnteamexport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnteamexport.Click
        Dim dr As DialogResult
        With SaveFileDialog1
            .Reset()
            .Filter = "Cricket 2007 Team File| *.lst"
            dr = .ShowDialog
            .Title = "Select where you want to save"
        End With
        Dim barr1(48) As Byte

        If dr = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim sw As IO.BinaryWriter
        sw = New BinaryWriter(New FileStream(SaveFileDialog1.FileName, FileMode.OpenOrCreate, FileAccess.Write))

        FS.Seek(squadoffset + cboteams.SelectedIndex * 2808, SeekOrigin.Begin)
        barr1 = BR.ReadBytes(48)
        sw.Write(barr1)
        sw.Close()
        sw = Nothing
        MsgBox("Sucessfully Exported", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Overwrites the first 48 bytes of the selected team's block with the first 48 bytes of a
    ''' chosen file, after confirmation, then reloads the squad from the data file.
    ''' </summary>
    Private Sub btnteamimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnteamimport.Click
        '/* sets up the open file dialog box */
        Dim dr As DialogResult
        With OpenFileDialog1
            .Reset()
            .Filter = "Cricket 2007 Team File|*.lst"
            dr = .ShowDialog
        End With
        Dim sr As IO.BinaryReader
        '/* sets up a cancel option if cancel is selected for the dailog */
        If dr = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim barr1(48) As Byte
        sr = New BinaryReader(New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read))
        If Windows.Forms.DialogResult.No = MessageBox.Show("Are you sure that you want to replace " & cboteams.Text, "Import", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
            sr.Close()
            sr = Nothing
            Exit Sub
        Else
            sr.BaseStream.Seek(0, SeekOrigin.Begin)
            ' The write goes through BW at FS's current position, so seeking FS here aims the
            ' write at the selected team's block.
            FS.Seek(squadoffset + cboteams.SelectedIndex * 2808, SeekOrigin.Begin)
            barr1 = sr.ReadBytes(48)
            BW.Write(barr1)
            sr.Close()
            sr = Nothing
            generateteam()
            lstteamplayers.SelectedIndex = 0 '5/4
            MsgBox("Sucessfully Replaced", MsgBoxStyle.Information)
        End If

    End Sub

#End Region


#Region "nationality section"

    ''' <summary>
    ''' Maps a single-bit nationality flag to a flag icon in ImageList1 and stores it in the shared
    ''' imageindex, which callers read after calling. The order is not by bit: 2048 maps to 12 and
    ''' 65536 maps to 11. Flags 0 and 491519 give -1 (no icon). Any value not listed leaves
    ''' imageindex as set by the previous call.
    ''' </summary>
    Function imagenationalities(ByVal nationality As Int32) As Integer

        Select Case nationality

            Case 0
                imageindex = -1
            Case 1 'new zeal
                imageindex = 0
            Case 2
                imageindex = 1 'south afr
            Case 4 ' zim
                imageindex = 2
            Case 8
                imageindex = 3
            Case 16
                imageindex = 4
            Case 32
                imageindex = 5
            Case 64
                imageindex = 6
            Case 128
                imageindex = 7
            Case 256
                imageindex = 8
            Case 512
                imageindex = 9
            Case 1024 'bangla
                imageindex = 10
            Case 2048
                imageindex = 12
            Case 4096
                imageindex = 14
            Case 8192
                imageindex = 15
            Case 16384
                imageindex = 13
            Case 65536 'ire
                imageindex = 11
            Case 131072
                imageindex = 16
            Case 262144
                imageindex = 17
            Case 491519
                imageindex = -1

        End Select

        Return imageindex
    End Function

    ''' <summary>
    ''' Only casts the sender to ListBox, so a click from another control type would throw at the
    ''' cast.
    ''' </summary>
    Private Sub MyListBox_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lst As ListBox
        lst = CType(sender, ListBox)

    End Sub

    Private Sub MyComboBox_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cbo As ComboBox
        cbo = CType(sender, ComboBox)
    End Sub

    ''' <summary>
    ''' Refills the player pickers for the chosen nationality. Index 0 lists every record except
    ''' those with flag 0 or 491519. Index 19 lists all 1200 records unfiltered. Any other index
    ''' lists records whose flag exactly equals the id from nationalityindextoid. cboPlayer,
    ''' lstplayers, cbofilterids and MyListBox are filled in step, so one index addresses the same
    ''' player in each.
    ''' </summary>
    Private Sub MyComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim comboindex As Integer
        Dim nationality As Integer
        Dim playerid As Short
        comboindex = MyComboBox.SelectedIndex
        ' Sets the shared id that the filtered loop compares against.
        nationalityindextoid(comboindex)

        Select Case MyComboBox.SelectedIndex
            Case -1
                cboPlayer.Items.Clear()
                lstplayers.Items.Clear()
                cbofilterids.Items.Clear()
                MyListBox.Items.Clear()
                Exit Sub

            Case 0
                cboPlayer.Items.Clear()
                lstplayers.Items.Clear()
                cbofilterids.Items.Clear()
                MyListBox.Items.Clear()
                Dim chrname(15) As Char
                Dim i As Integer
                For i = 0 To 1199 'Cricket Editor
                    FS.Seek((startoffset + i * playlen + 216), SeekOrigin.Begin)
                    nationality = BR.ReadInt32
                    imagenationalities(nationality)
                    Select Case nationality
                        Case 0
                            'no player exists
                        Case 491519
                            'not a valid player (banned hash)
                        Case Else
                            FS.Seek(startoffset + 4 + i * playlen, SeekOrigin.Begin)
                            chrname = BR.ReadChars(16)
                            cboPlayer.Items.Add(Convert.ToString(chrname))
                            lstplayers.Items.Add(Convert.ToString(chrname))
                            MyListBox.Items.Add(New ListBoxIconItem(Convert.ToString(TrimPlayerName(chrname)), imageindex))
                            FS.Seek((startoffset + i * playlen), SeekOrigin.Begin)
                            playerid = BR.ReadInt16
                            cbofilterids.Items.Add(playerid)
                    End Select

                Next
                cboplayerid.SelectedIndex = 0
                cbofilterids.SelectedIndex = 0
                cboPlayer.SelectedIndex = 0

            Case 19
                cboPlayer.Items.Clear()
                lstplayers.Items.Clear()
                cbofilterids.Items.Clear()
                MyListBox.Items.Clear()
                Dim chrname(15) As Char
                Dim i As Integer
                For i = 0 To 1199 'Cricket Editor
                    FS.Seek((startoffset + i * playlen + 216), SeekOrigin.Begin)
                    nationality = BR.ReadInt32
                    imagenationalities(nationality)

                    FS.Seek(startoffset + 4 + i * playlen, SeekOrigin.Begin)
                    chrname = BR.ReadChars(16)
                    cboPlayer.Items.Add(Convert.ToString(chrname))
                    lstplayers.Items.Add(Convert.ToString(chrname))
                    MyListBox.Items.Add(New ListBoxIconItem(Convert.ToString(TrimPlayerName(chrname)), imageindex))
                    FS.Seek((startoffset + i * playlen), SeekOrigin.Begin)
                    playerid = BR.ReadInt16
                    cbofilterids.Items.Add(playerid)
                Next
                cboplayerid.SelectedIndex = 0
                cbofilterids.SelectedIndex = 0
                cboPlayer.SelectedIndex = 0
        End Select

        If comboindex = 0 Then Exit Sub
        If comboindex = 19 Then Exit Sub


        If MyComboBox.SelectedIndex = comboindex Then

            nationalityindextoid(comboindex)
            cboPlayer.Items.Clear()
            lstplayers.Items.Clear()
            cbofilterids.Items.Clear()
            MyListBox.Items.Clear()
            Dim chrname(15) As Char
            Dim i As Integer

            For i = 0 To 1199 'Cricket Editor
                FS.Seek((startoffset + 4 + i * playlen), SeekOrigin.Begin)
                chrname = BR.ReadChars(16)
                FS.Seek((startoffset + i * playlen + 216), SeekOrigin.Begin)
                nationality = BR.ReadInt32
                ' The test is exact equality, so a record with more than one bit set matches no
                ' single-nationality filter.
                If nationality = id Then
                    FS.Seek((startoffset + i * playlen + 216), SeekOrigin.Begin)
                    nationality = BR.ReadInt32
                    imagenationalities(nationality)
                    cboPlayer.Items.Add(Convert.ToString(chrname))
                    lstplayers.Items.Add(Convert.ToString(chrname))
                    MyListBox.Items.Add(New ListBoxIconItem(Convert.ToString(TrimPlayerName(chrname)), imageindex))
                    FS.Seek((startoffset + i * playlen), SeekOrigin.Begin)
                    playerid = BR.ReadInt16
                    cbofilterids.Items.Add(playerid)
                End If
            Next
            cboplayerid.SelectedIndex = 0
            cbofilterids.SelectedIndex = 0
            cboPlayer.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the chosen bat into updBat. When previews are on, it renders the bat and then
    ''' deletes the temp folder the converter wrote to. A delete failure is only logged.
    ''' </summary>
    Private Sub lstbatfsh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstbatfsh.SelectedIndexChanged
        updBat.Value = lstbatfsh.SelectedIndex
        If blnPreview = False Then Exit Sub
        RemoveTemporaryFiles(False, True)
        picbat.Image = Nothing
        ChangeBatPic()

        Dim strpath As String
        strpath = System.Windows.Forms.Application.StartupPath
        Try
            System.IO.Directory.Delete(strpath & "\temp", True)

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Runs the external converter on the selected bat file with output into the temp folder. If
    ''' that produces temp\0000.bmp, the BMP is converted to bat.png. Otherwise FSHtoDDS is used,
    ''' and a returned path shorter than 3 characters is treated as no result.
    ''' </summary>
    Sub ChangeBatPic()

        'bats
        '/* gets fsh file from cricket 07 into the project form */
        '/* converts FSH to DDS in project directory */
        '/* converts using FreeImage to PNG then to PictureBox */
        Dim strpath As String
        Dim binfo As IntPtr
        strpath = System.Windows.Forms.Application.StartupPath
        Dim aProcessToStart As String
        aProcessToStart = strpath & "\fshconv.exe"

        ' Create a ProcessStartInfo instance.
        Dim aProcStartInfo As System.Diagnostics.ProcessStartInfo
        aProcStartInfo = New System.Diagnostics.ProcessStartInfo
        aProcStartInfo.FileName = aProcessToStart
        ' Both the source file and the output folder are quoted so paths with spaces survive as
        ' single arguments.
        aProcStartInfo.Arguments = " """ & strCricket07 & lstbatfsh.Text & """ """ & strpath & "\temp"""
        aProcStartInfo.WindowStyle = ProcessWindowStyle.Minimized

        ' Start process.
        myProcess = Process.Start(aProcStartInfo)

        '/* to slow down the process time for the function that kills loop */
        System.Threading.Thread.Sleep(500)

        ' EndProcess blocks until the converter has exited, so the output checks below run only
        ' after it stops.
        EndProcess()

        Dim strPNG As String
        Dim strdds As String
        Dim filein As String
        Dim fileout As String

        'convert type to png
        Dim blnresult As Integer

        'file already exists
        If IO.File.Exists(strpath & "\temp\0000.bmp") Then
            filein = strpath & "\temp\0000.bmp"
            binfo = FreeImage_Load(FREE_IMAGE_FORMAT.FIF_BMP, filein, 0)
            fileout = strpath & "\bat.png"
            blnresult = FreeImage_Save(FREE_IMAGE_FORMAT.FIF_PNG, binfo, fileout, 0)
            strPNG = strpath & "\bat.png"
        Else
            strdds = FSHtoDDS(lstbatfsh.Text)
            If strdds.Length < 3 Then Exit Sub
            strPNG = strAppPath & "bat.png"
            binfo = FreeImage_Load(FREE_IMAGE_FORMAT.FIF_DDS, strdds, 0)
            fileout = strpath & "\bat.png"
            blnresult = FreeImage_Save(FREE_IMAGE_FORMAT.FIF_PNG, binfo, fileout, 0)
        End If

        picbat.ImageLocation = strPNG

        FreeImage_Unload(binfo)


    End Sub

    ''' <summary>
    ''' Polls myProcess and calls Kill until HasExited is true. Kill exceptions, such as the process
    ''' ending mid-call, are logged, and the loop continues.
    ''' </summary>
    Public Sub EndProcess()
        Dim intloop As Integer
        intloop = 0
        While Not myProcess.HasExited()
            Try
                myProcess.Kill()
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
            End Try
        End While
        intloop = 0
    End Sub

    ''' <summary>
    ''' Aligns cbofilterids with the chosen player, since both lists are filled in step. It then
    ''' sets absoluteindex to that ID's position in the full cboplayerid roster, so a filtered pick
    ''' can address its record in the complete list.
    ''' </summary>
    Private Sub setfilterids()
        If cbofilterids.Items.Count <> 0 Then
            cbofilterids.SelectedIndex = cboPlayer.SelectedIndex
        End If
        absoluteindex = cboplayerid.FindStringExact(cbofilterids.Text)
    End Sub

    ''' <summary>
    ''' Converts a nationality combo index into its flag value and stores it in the shared id. For
    ''' example, 3 gives 4, and 12 gives 65536. Indexes 0 and 19 both give 0, and the combo handler
    ''' treats them as special cases before this value is used.
    ''' </summary>
    Public Function nationalityindextoid(ByVal z As Integer) As Integer
        Select Case z 'extract int value of combo nationality - also make sure it converts it to index integer
            Case 0
                id = 0
            Case 1
                id = 1
            Case 2
                id = 2
            Case 3
                id = 4
            Case 4
                id = 8
            Case 5
                id = 16
            Case 6
                id = 32
            Case 7
                id = 64
            Case 8
                id = 128
            Case 9
                id = 256
            Case 10
                id = 512
            Case 11
                id = 1024
            Case 12
                id = 65536
            Case 13
                id = 2048
            Case 14
                id = 16384
            Case 15
                id = 4096
            Case 16
                id = 8192
            Case 17
                id = 131072
            Case 18 'scots
                id = 262144
            Case 19
                id = 0
        End Select
        Return (id)

    End Function

#End Region

#Region "settings page"

    '/* calls settings form */
    Private Sub btnsettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsettings.Click
        getsettings()
        frmSettings.Show()

    End Sub

    '/* checks whether the options are to be ON or OFF */
    '/* ensures that they are so on the next load up */
    Public Sub getsettings()

        ' Copies the in-memory flags into the settings form so it opens showing the current state.
        If blnPreview = True Then
            frmSettings.chkshowpreviews.Checked = True
        Else
            frmSettings.chkshowpreviews.Checked = False
        End If

        If blnshowovers = True Then
            frmSettings.rbnshowovers.Checked = True
        Else
            frmSettings.rbnshowballs.Checked = True
        End If

        If frmSettings.rbnshowovers.Checked Then
            lbloversballs.Text = "Overs"
        Else
            lbloversballs.Text = "Balls"
        End If

    End Sub

    '/* action event for when the button save is clicked */
    '/* sets boolean values for settings into memory */
    '/* stores the values into the xml file for next time pages are loaded */
    Public Sub savesettings()
        ' Applies the settings form's choices to memory, writes them to bats.xml and clears the
        ' preview temp files when previews are turned off.
        Dim deitemselect As Integer

        If frmSettings.chkshowpreviews.Checked Then
            blnPreview = True
        Else
            blnPreview = False
            '/* this removes the images from the picturebox */
            picbat.Image = Nothing
            PicFace.Image = Nothing
        End If

        If frmSettings.rbnshowovers.Checked Then
            blnshowovers = True
        Else
            blnshowovers = False
        End If

        '/* load settings */
        Dim xmldoc As XmlDocument = New XmlDocument
        ' A null resolver stops Load from fetching external resources referenced by the file.
        xmldoc.XmlResolver = Nothing
        xmldoc.Load(strAppPath & "bats.xml")

        '/* set settings */
        Dim nod As XmlNode
        With xmldoc
            nod = .DocumentElement.SelectSingleNode("/PlayerEditor/Settings/Preview")
            ' The Boolean is stored as its string form ("True" or "False").
            nod.InnerText = blnPreview
            nod = .DocumentElement.SelectSingleNode("/PlayerEditor/Settings/Overs")
            nod.InnerText = blnshowovers
        End With
        xmldoc.Save(strAppPath & "bats.xml")
        RemoveTemporaryFiles(Not blnPreview, Not blnPreview)

        If frmSettings.rbnshowovers.Checked Then
            lbloversballs.Text = "Overs"
        Else
            lbloversballs.Text = "Balls"
        End If

        ' Clearing and restoring the player selection raises its change handler again, so previews
        ' reload under the new settings. The face and bat selectors are reset at the same time.
        deitemselect = cboPlayer.SelectedIndex
        cboPlayer.SelectedIndex = -1
        updFace.Value = 41000
        lstBat.SelectedIndex = 0
        cboPlayer.SelectedIndex = deitemselect
    End Sub

#End Region

    Private Sub tkbscaleabilities_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbscaleabilities.Scroll
        Dim decpercentagevalue As Double
        ' The trackbar works in hundredths, so a value of 150 shows as 1.5.
        decpercentagevalue = tkbscaleabilities.Value / 100
        lblscaleabilities.Text = decpercentagevalue
    End Sub

    Private Sub cbochoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbochoice.SelectedIndexChanged
        Dim switch As Integer
        switch = cbochoice.SelectedIndex
        Select Case switch
            ' Choice 3 edits by scale factor, using the trackbar in place of the plain value box.
            Case 3
                lblscaleabilities.Show()
                tkbscaleabilities.Show()
                updvalue.Hide()
            Case Else
                lblscaleabilities.Hide()
                tkbscaleabilities.Hide()
                updvalue.Show()
        End Select
    End Sub

#Region "getteams section"
    ''' <summary>
    ''' Reads a PC team name as 20 characters from a fixed table with a 60-byte stride. For team 2,
    ''' the name is at 620164 + 120 = 620284. Padding characters in the record are kept in the
    ''' returned string.
    ''' </summary>
    Function getteams(ByVal number As Integer) As String

        '/* char array to hold the team name */
        Dim arrchrteamname(20) As Char

        FS.Seek(620164 + (number * 60), SeekOrigin.Begin)
        arrchrteamname = BR.ReadChars(20)

        getteams = New String(arrchrteamname)

    End Function
#End Region


End Class
