' Handles editing team names, assigning custom face files and keeping a few paired controls in
' step on the main form. Team names are read from and written to fixed positions through FS, BR
' and BW. Each team uses a record 60 positions long, picked by cboteams, with the full name, short
' name and abbreviation at set places inside it. A custom face is assigned by hashing a path built
' from the player ID with MD5. The chosen .big files are then copied under that hashed name into
' the folder held in Functions.strCricket07. The chksuncream checkbox decides which list feeds the
' face list and whether a second face file is asked for.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a team index from 0 to 62 to its display name by direct lookup in Case order; for
    ''' example, 23 gives New Zealand and 44 gives Australia A.
    ''' </summary>
    Public Function getPS2teams(ByVal number As Integer) As String
        Dim teams As String

        Select Case number
            Case 0
                teams = "Australia"
            Case 1
                teams = "Bangladesh"
            Case 2
                teams = "Border"
            Case 3
                teams = "Canada"
            Case 4
                teams = "Canterbury"
            Case 5
                teams = "Derbyshire"
            Case 6
                teams = "Durham"
            Case 7
                teams = "England"
            Case 8
                teams = "Essex"
            Case 9
                teams = "Gauteng"
            Case 10
                teams = "Glamorgan"
            Case 11
                teams = "Gloucestershire"
            Case 12
                teams = "Hampshire"
            Case 13
                teams = "India"
            Case 14
                teams = "Kent"
            Case 15
                teams = "Kenya"
            Case 16
                teams = "Lancashire"
            Case 17
                teams = "Leicestershire"
            Case 18
                teams = "Middlesex"
            Case 19
                teams = "Minor Counties"
            Case 20
                teams = "Namibia"
            Case 21
                teams = "Netherlands"
            Case 22
                teams = "New South Wales"
            Case 23
                teams = "New Zealand"
            Case 24
                teams = "Northamptonshire"
            Case 25
                teams = "Northen Districts"
            Case 26
                teams = "Nottinghamshire"
            Case 27
                teams = "Pakistan"
            Case 28
                teams = "Queensland"
            Case 29
                teams = "Somerset"
            Case 30
                teams = "South Africa"
            Case 31
                teams = "South Australia"
            Case 32
                teams = "Sri Lanka"
            Case 33
                teams = "Surrey"
            Case 34
                teams = "Sussex"
            Case 35
                teams = "Tasmania"
            Case 36
                teams = "Trinidad"
            Case 37
                teams = "Victoria Bushrangers"
            Case 38
                teams = "Warwickshire"
            Case 39
                teams = "West Indies"
            Case 40
                teams = "Western Australia"
            Case 41
                teams = "Worcestershire"
            Case 42
                teams = "Yorkshire"
            Case 43
                teams = "Zimbabwe"
            Case 44
                teams = "Australia A"
            Case 45
                teams = "India A"
            Case 46
                teams = "Pakistan A"
            Case 47
                teams = "South Africa A"
            Case 48
                teams = "West Indies A"
            Case 49
                teams = "Cricket Australia Ch"
            Case 50
                teams = "Board Presidents XI"
            Case 51
                teams = "Duke of Norfolks XI"
            Case 52
                teams = "Governors XI"
            Case 53
                teams = "Prime Ministers XI"
            Case 54
                teams = "Vice Chancellors XI"
            Case 55
                teams = "World Test XI"
            Case 56
                teams = "World One Day XI"
            Case 57
                teams = "Scottish Saltires"
            Case 58
                teams = "USA"
            Case 59
                teams = "Bermuda"
            Case 60
                teams = "Ireland"
            Case 61
                teams = "Scotland"
            Case 62
                teams = "Ireland County"
            ' Any index outside 0 to 62, such as -1 from an unselected list or 63, yields an empty
            ' string rather than an error.
            Case Else
                teams = ""
        End Select
        getPS2teams = teams
    End Function

    ''' <summary>
    ''' Rebuilds lstFaceBigfile from one of two source lists, chosen by chksuncream, while trying to
    ''' keep the same selected position.
    ''' </summary>
    Private Sub buildbigfilenames()
        Dim intSelectedNo As Integer
        ' Captured before Clear, because clearing the items drops the current selection.
        intSelectedNo = lstFaceBigfile.SelectedIndex

        lstFaceBigfile.Items.Clear()
        If chksuncream.Checked = False Then
            lstFaceBigfile.Items.AddRange(Me.lstnsfacelist.Items)
        ElseIf chksuncream.Checked = True Then
            lstFaceBigfile.Items.AddRange(Me.lstscfacelist.Items)
        End If

        ' Restores the old position by index, not by item, so the new source list must hold at
        ' least that many items; a saved value of -1 just leaves nothing selected.
        lstFaceBigfile.SelectedIndex = intSelectedNo

    End Sub

    ' Here is the Statistic structure.
    Private Structure Statistics
        'Max # Starts With Pdata Byte 7
        Dim shtBatInnings As Short
        'Max # Starts With Pdata Byte 8
        Dim shtBatNotOuts As Short
        'Max # Starts With Pdata Byte 4
        Dim shtBowlOvers As Short
        'Max # Starts With Pdata Byte 10
        Dim shtBowlWickets As Short
        'Max # Starts With Pdata Byte 12
        Dim shtBowlRunsConceded As Short
        'Max # Starts With Pdata Byte 28
        Dim uintBatRunsScored As Integer
        'Max # Starts With Pdata Byte 21
        Dim bBatHundreds As Byte
        'Max # Starts With Pdata Byte 20
        Dim bBatFifties As Byte
        'Max # Starts With Pdata Byte 22
        Dim shtBatCatches As Short
        'Max # Starts With Pdata Byte 36
        Dim intBowlMaidens As Integer
        'Max # Starts With Pdata Byte 32
        Dim intBatMatches As Integer
        'Max # Starts With Pdata Byte 45
        Dim intBowl5wi As Integer

        Dim intBowlBBIwickets As Long
        Dim bBowlBBIRuns As Byte
        Dim sBatHS As String
        Dim dblBatAverage As Double
        Dim dblBowlAverage As Double
        'Max### Economy
        Dim dblBowlEconomy As Double
        'Max### Strike Rate
        Dim dblBowlSR As Double


        Dim intRemainder1 As Long
        Dim intRemainder2 As Long
        Dim intRemainder3 As Long
        Dim intRemainder4 As Long
        Dim intRemainder5 As Long
    End Structure

    Sub TabPage7Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Checking radioButton2 selects combo entry 1. When CboheadwearSelectedIndexChanged then runs,
    ''' it sets radioButton2.Checked, which is already True, so the round trip ends there.
    ''' </summary>
    Sub RadioButton2CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If radioButton2.Checked = True Then

            cboheadwear.SelectedIndex = 1
        End If
    End Sub


    ''' <summary>
    ''' Same pairing for radioButton1 and combo entry 0; unchecking does nothing, so only the newly
    ''' checked button drives the combo.
    ''' </summary>
    Sub RadioButton1CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If radioButton1.Checked = True Then

            cboheadwear.SelectedIndex = 0
        End If
    End Sub


    Sub CboheadwearSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim index As Int32
        index = cboheadwear.SelectedIndex


        ' Entries 0 to 3 map one to one onto radioButton1 to radioButton4; -1 or any higher index
        ' leaves the radio buttons untouched.
        Select Case index

            Case 0
                radioButton1.Checked = True
            Case 1
                radioButton2.Checked = True
            Case 2
                radioButton3.Checked = True
            Case 3
                radioButton4.Checked = True


        End Select



    End Sub
    Sub TabPage11Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    ''' <summary>
    ''' Loads the three name fields of the team picked in cboteams into textBox7, textBox8 and
    ''' textBox9.
    ''' </summary>
    Public Sub getteamnames()

        Dim firstoffset As Integer
        Dim secondoffset As Integer
        Dim thirdoffset As Integer

        ' Each record sits 60 positions after the previous one from a fixed base. For index 2 this
        ' gives 620284, so the short name starts at 620316 and the abbreviation at 620332.
        firstoffset = 620164 + (cboteams.SelectedIndex * 60)
        secondoffset = firstoffset + 32
        thirdoffset = firstoffset + 48


        FS.Seek(firstoffset, SeekOrigin.Begin)
        ' Widths of 20, 16 and 3 characters match the widths writeteamnames pads each field to.
        teamfullname = BR.ReadChars(20)


        FS.Seek(secondoffset, SeekOrigin.Begin)
        teamshortname = BR.ReadChars(16)


        FS.Seek(thirdoffset, SeekOrigin.Begin)
        teamabb = BR.ReadChars(3)

        textBox7.Text = teamfullname
        textBox8.Text = teamshortname
        textBox9.Text = teamabb
    End Sub

    ''' <summary>
    ''' Writes the three text boxes back into the same record layout getteamnames reads, padding the
    ''' fields with null characters.
    ''' </summary>
    Public Sub writeteamnames()
        Dim firstoffset As Integer
        Dim secondoffset As Integer
        Dim thirdoffset As Integer
        Dim nexttoffset As Integer

        Dim fulllength As Integer
        Dim shortlength As Integer
        Dim abblength As Integer

        Dim i As Integer
        Dim addnullstring As String

        Dim fullnamechar() As Char
        Dim shortnamechar() As Char
        Dim abb(3) As Char


        firstoffset = 620164 + (cboteams.SelectedIndex * 60)
        secondoffset = firstoffset + 32
        thirdoffset = firstoffset + 48
        nexttoffset = thirdoffset + 4



        teamfullname = textBox7.Text
        teamshortname = textBox8.Text
        teamabb = textBox9.Text

        ' Pad counts: a 14-character full name leaves 6 nulls, while a 20-character one leaves 0
        ' and its loop below runs no times.
        fulllength = 20 - (teamfullname.Length)
        shortlength = 16 - (teamshortname.Length)
        abblength = 3 - (teamabb.Length)

        ' Each field is sought to separately, so positions 20 to 31 of the record, between the
        ' full and short names, are not written by a full name of up to 20 characters.
        FS.Seek(firstoffset, SeekOrigin.Begin)
        fullnamechar = teamfullname.ToCharArray
        BW.Write(fullnamechar)

        For i = 0 To fulllength - 1
            addnullstring = ControlChars.NullChar
            BW.Write(addnullstring.ToCharArray)
        Next

        FS.Seek(secondoffset, SeekOrigin.Begin)
        shortnamechar = teamshortname.ToCharArray
        BW.Write(shortnamechar)

        For i = 0 To shortlength - 1
            addnullstring = ControlChars.NullChar
            BW.Write(addnullstring.ToCharArray)
        Next

        FS.Seek(thirdoffset, SeekOrigin.Begin)
        abb = teamabb.ToCharArray
        BW.Write(abb)
        For i = 0 To abblength
            addnullstring = ControlChars.NullChar
            BW.Write(addnullstring.ToCharArray)
        Next

    End Sub

    ''' <summary>
    ''' Returns the MD5 digest of the input's ASCII bytes as 32 lowercase hex digits. Characters
    ''' outside ASCII are encoded as '?' before hashing, so different non-ASCII inputs can give the
    ''' same result.
    ''' </summary>
    Public Function getMD5Hash(ByVal strToHash As String) As String

        Dim md5Obj As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim bytesToHash() As Byte = System.Text.Encoding.ASCII.GetBytes(strToHash)

        bytesToHash = md5Obj.ComputeHash(bytesToHash)

        Dim strResult As String = ""

        For Each b As Byte In bytesToHash
            ' The x2 format keeps two digits per byte, so a byte of 10 becomes 0a and every result
            ' has the same length.
            strResult += b.ToString("x2")
        Next
        Return strResult


    End Function

    ''' <summary>
    ''' Shows OpenFileDialog1 filtered to .big files and returns the chosen path, or an empty string
    ''' when the dialog is not confirmed with OK.
    ''' </summary>
    Public Function GetFile(ByVal message As String) As String
        '*** Set Open File Dialog
        Dim Result As DialogResult

        With Me.OpenFileDialog1
            .Filter = "Face File|*.big"
            .FileName = message
            .Title = message
            Result = .ShowDialog
            GetFile = .FileName
            '*** Check and see if we got a file
            '*** We need to handle the no file possibility in any proj
            If Result = Windows.Forms.DialogResult.OK Then
            Else
                '*** No file so set function return to ""
                GetFile = ""
            End If
            ' The prompt text is also pre-filled as the file name, so getting it back unchanged
            ' counts as no file picked and is turned into an empty string too.
            If GetFile = message Then
                GetFile = ""

            End If
        End With

    End Function


    ''' <summary>
    ''' Gives the player in txtPlayerID a face by copying user-chosen files under ID-derived names
    ''' into the folder from Functions.strCricket07. With chksuncream checked, a second file goes
    ''' under a related name.
    ''' </summary>
    Public Sub assignunique()

        Dim newhead As String
        Dim newsunhead As String
        Dim faceloc As String
        Dim sunfaceloc As String
        Dim facecount As Integer
        faceloc = Functions.strCricket07
        facecount = 1

        ' For ID 123, the strings hashed are players/heads/123 and players/heads/123z; each hash
        ' becomes a file name with .big appended.
        newhead = "players/heads/" + txtPlayerID.Text.ToString
        newsunhead = newhead + "z"
        newhead = Me.getMD5Hash(newhead)
        newsunhead = Me.getMD5Hash(newsunhead)
        ' Cancelling here, or leaving either file dialog without a file, exits before any file is
        ' changed.
        If MessageBox.Show("Please Locate Face File", "Normal Face File", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim facebrowse As String = Me.GetFile("Enter Face File")

        If facebrowse = "" Then Exit Sub

        If chksuncream.Checked = True Then
            MessageBox.Show("Please Locate Sunscream Face File", "Sunscream Face File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            sunfaceloc = Me.GetFile("Enter Sunscream Face File")
            If sunfaceloc = "" Then Exit Sub
        End If


        Dim finalheadloc As String
        Dim finalsunheadloc As String


        finalheadloc = faceloc + "\" + newhead
        finalsunheadloc = faceloc + "\" + newsunhead

        ' The chksuncream file is copied before the normal one, so if the second copy fails, the
        ' first target has already been replaced.
        If chksuncream.Checked = True Then
            ' An existing target is deleted first because File.Copy without the overwrite argument
            ' throws when the destination exists.
            If System.IO.File.Exists(finalsunheadloc + ".big") Then
                System.IO.File.Delete(finalsunheadloc + ".big")
                System.IO.File.Copy(sunfaceloc, finalsunheadloc + ".big")
            Else
                System.IO.File.Copy(sunfaceloc, finalsunheadloc + ".big")
            End If

            If System.IO.File.Exists(finalheadloc + ".big") Then
                System.IO.File.Delete(finalheadloc + ".big")
                System.IO.File.Copy(facebrowse, finalheadloc + ".big")
            Else
                System.IO.File.Copy(facebrowse, finalheadloc + ".big")

            End If


        Else
            If System.IO.File.Exists(finalheadloc + ".big") Then
                System.IO.File.Delete(finalheadloc + ".big")
                System.IO.File.Copy(facebrowse, finalheadloc + ".big")
            Else
                System.IO.File.Copy(facebrowse, finalheadloc + ".big")

            End If
        End If

        MessageBox.Show("Successfuly Done.", "Hurrah! Done!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    ''' <summary>
    ''' Mirrors sunscreamc into chksuncream, which is the box buildbigfilenames and assignunique
    ''' read when choosing the face list and whether to ask for a second file.
    ''' </summary>
    Sub SunscreamcCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

        If sunscreamc.Checked = True Then
            chksuncream.Checked = True
        Else
            chksuncream.Checked = False
        End If

    End Sub


End Class
