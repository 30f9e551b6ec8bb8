' Stand-in for Cricket 07 itself: writes a small game folder into the folder it is given, with
' data\data.gob (a BIG archive holding the game's player list and face .big files), loose face
' .big files, the bat .fsh files that src\bats.xml lists, and two sample rosters in the layout
' the editor reads: sample.ros (PC) and sample.cdf (PS2). Every picture is a small 32-bit one.
Imports System.IO
Imports System.Text

Module samples
    ReadOnly Names() As String = {"Abel", "Barnes", "Cole", "Dunn", "Ennis", "Fraser", "Gill", "Hart", "Irwin", "Jones",
        "Khan", "Lowe", "Moss", "Nash", "Orme", "Price", "Quinn", "Rao", "Shaw", "Todd"}
    ReadOnly Nationalities() As Integer = {1, 2, 4, 8, 16, 32, 64, 128, 256, 512, 1024, 2048, 4096, 8192, 16384, 65536, 131072, 262144}
    Const Players As Integer = 40
    Dim seed As Integer = 7

    Sub Main(ByVal args() As String)
        Dim game As String = args(0)
        Directory.CreateDirectory(Path.Combine(game, "data"))
        Directory.CreateDirectory(Path.Combine(game, "bats"))
        Dim gob As New List(Of KeyValuePair(Of String, Byte()))
        gob.Add(New KeyValuePair(Of String, Byte())("730eef3fd7726e43de955f21083ab000.xml", Encoding.ASCII.GetBytes("<config><players></players></config>")))
        ' Faces 1-40 are the players' own and 41000-41070 the generic ones, each with its suncream
        ' version ("z"); 1-10 and 41000-41005 lie loose in the game folder, the rest in data.gob.
        Dim face As Integer
        For face = 1 To 41070
            If face > Players AndAlso face < 41000 Then Continue For
            For Each head As String In New String() {face.ToString, face & "z"}
                Dim big() As Byte = BigArchive(New KeyValuePair(Of String, Byte())(head & ".dds", Dds(face + head.Length)))
                If face <= 10 OrElse (face >= 41000 AndAlso face <= 41005) Then
                    IO.File.WriteAllBytes(Path.Combine(game, FaceFile(head)), big)
                Else
                    gob.Add(New KeyValuePair(Of String, Byte())(FaceFile(head), big))
                End If
            Next
        Next
        IO.File.WriteAllBytes(Path.Combine(game, "data", "data.gob"), BigArchive(gob.ToArray))
        Dim bat As Integer
        For bat = 0 To 3
            IO.File.WriteAllBytes(Path.Combine(game, "bats", "bat" & bat & ".fsh"), Fsh(bat))
        Next
        IO.File.WriteAllBytes(Path.Combine(game, "sample.ros"), Roster(&H2DF04, &H1C))
        IO.File.WriteAllBytes(Path.Combine(game, "sample.cdf"), Roster(&H4, &H69784))
    End Sub

    Function FaceFile(ByVal head As String) As String
        Dim hash() As Byte = Security.Cryptography.MD5.Create().ComputeHash(Encoding.ASCII.GetBytes("players/heads/" & head))
        Return BitConverter.ToString(hash).Replace("-", "").ToLower & ".big"
    End Function

    Function Rand(ByVal below As Integer) As Integer
        seed = CInt((CLng(seed) * 1103515245 + 12345) And &H7FFFFFFF)
        Return (seed \ 65536) Mod below
    End Function

    Function Pixels(ByVal width As Integer, ByVal height As Integer, ByVal colour As Integer) As Byte()
        Dim b(width * height * 4 - 1) As Byte
        Dim i As Integer
        For i = 0 To width * height - 1
            b(i * 4) = CByte((colour * 37) Mod 256)
            b(i * 4 + 1) = CByte((colour * 91 + i) Mod 256)
            b(i * 4 + 2) = CByte((colour * 53) Mod 256)
            b(i * 4 + 3) = 255
        Next
        Return b
    End Function

    ' An uncompressed 32-bit DDS picture, 16 by 16.
    Function Dds(ByVal colour As Integer) As Byte()
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        w.Write(Encoding.ASCII.GetBytes("DDS "))
        For Each v As Integer In New Integer() {124, &H100F, 16, 16, 64, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 32, &H41, 0, 32, &HFF0000, &HFF00, &HFF, &HFF000000, &H1000, 0, 0, 0, 0}
            w.Write(v)
        Next
        w.Write(Pixels(16, 16, colour))
        Return ms.ToArray
    End Function

    ' An FSH file with one 32-bit ARGB picture (format code &H7D), 16 wide and 32 high.
    Function Fsh(ByVal colour As Integer) As Byte()
        Dim pic() As Byte = Pixels(16, 32, colour + 100)
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        w.Write(Encoding.ASCII.GetBytes("SHPI"))
        w.Write(40 + pic.Length)
        w.Write(1)
        w.Write(Encoding.ASCII.GetBytes("G264bat0"))
        w.Write(24)
        w.Write(&H7D Or ((16 + pic.Length) << 8))
        w.Write(CShort(16))
        w.Write(CShort(32))
        w.Write(New Byte(7) {})
        w.Write(pic)
        Return ms.ToArray
    End Function

    Function BigArchive(ByVal ParamArray entries() As KeyValuePair(Of String, Byte())) As Byte()
        Dim header As Integer = 16
        For Each e As KeyValuePair(Of String, Byte()) In entries
            header += 9 + e.Key.Length
        Next
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        w.Write(Encoding.ASCII.GetBytes("BIGF"))
        w.Write(0)
        BigEndian(w, entries.Length)
        BigEndian(w, header)
        Dim offset As Integer = header
        For Each e As KeyValuePair(Of String, Byte()) In entries
            BigEndian(w, offset)
            BigEndian(w, e.Value.Length)
            w.Write(Encoding.ASCII.GetBytes(e.Key & ControlChars.NullChar))
            offset += e.Value.Length
        Next
        For Each e As KeyValuePair(Of String, Byte()) In entries
            w.Write(e.Value)
        Next
        w.Seek(4, SeekOrigin.Begin)
        w.Write(CInt(ms.Length))
        Return ms.ToArray
    End Function

    Sub BigEndian(ByVal w As BinaryWriter, ByVal v As Integer)
        w.Write(New Byte() {CByte(v >> 24 And 255), CByte(v >> 16 And 255), CByte(v >> 8 And 255), CByte(v And 255)})
    End Sub

    ' Five 6-bit fields, lowest first, with the top two bits set, as the roster packs abilities.
    Function Packed(ByVal ParamArray fields() As Integer) As UInteger
        Dim v As Long = 3
        Dim i As Integer
        For i = 4 To 0 Step -1
            v = v * 64 + fields(i)
        Next
        Return CUInt(v)
    End Function

    Function Roster(ByVal players As Integer, ByVal squads As Integer) As Byte()
        Dim b(623999) As Byte
        Dim ms As New MemoryStream(b)
        Dim w As New BinaryWriter(ms)
        seed = 7
        Dim p As Integer
        For p = 0 To Samples.Players - 1
            Dim r As Integer = players + p * 360
            Dim id As Integer = p + 1
            ms.Seek(r, SeekOrigin.Begin)
            w.Write(CShort(id))
            w.Write(CUShort(1 + p * 7))
            w.Write(Encoding.ASCII.GetBytes((Names(p Mod 20) & " " & ChrW(65 + p \ 20) & New String(ControlChars.NullChar, 16)).Substring(0, 16)))
            Dim m As Integer
            For m = 0 To 3
                ' innings, not outs, overs, wickets, runs conceded, runs, fifties, hundreds,
                ' catches, then maidens, five-wicket hauls and matches packed in bytes 16-19.
                Dim maidens As Integer = Rand(300), fivewi As Integer = Rand(12), matches As Integer = 20 + Rand(100)
                w.Write(CShort(30 + Rand(150)))
                w.Write(CShort(Rand(20)))
                w.Write(CShort(Rand(2000)))
                w.Write(CShort(Rand(200)))
                w.Write(CShort(Rand(6000)))
                w.Write(CUShort(Rand(9000)))
                w.Write(CByte(Rand(40)))
                w.Write(CByte(Rand(20)))
                w.Write(CShort(Rand(90)))
                w.Write(New Byte() {CByte(maidens Mod 256), CByte((fivewi Mod 4) * 64 + maidens \ 256), CByte((matches Mod 4) * 64 + fivewi \ 4), CByte(matches \ 4)})
            Next
            For Each at As Integer In New Integer() {100, 104, 108, 112, 116, 120, 124}
                ms.Seek(r + at, SeekOrigin.Begin)
                w.Write(Packed(Rand(64), Rand(64), Rand(64), Rand(10), Rand(10)))
            Next
            ms.Seek(r + 128, SeekOrigin.Begin)
            w.Write(CUShort(Rand(64)))
            w.Write(New Byte() {CByte(IIf(p Mod 2 = 0, 0, &H80)), CByte(IIf(p Mod 3 = 0, 8, 1)), CByte(Rand(3) * 16 + p Mod 10), CByte(Rand(4) * 64 + Rand(2) * 16 + Rand(16)), CByte(Rand(16) * 16 + Rand(2) * 8 + Rand(2)), CByte(Rand(128))})
            ' High scores and best bowling of the four modes, packed as the editor stores them.
            Dim hs As Integer = 1 + Rand(249)
            ms.Seek(r + 140, SeekOrigin.Begin)
            w.Write(New Byte() {CByte((hs Mod 4) * 64), CByte(hs \ 4), 14})
            ms.Seek(r + 144, SeekOrigin.Begin)
            w.Write(New Byte() {CByte(256 - hs), 7, CByte((hs Mod 8) * 32), CByte(hs \ 8), 0, CByte((hs Mod 64) \ 4 * 16 + (hs Mod 4) * 4), CByte(15 * 16 + hs \ 64)})
            ms.Seek(r + 152, SeekOrigin.Begin)
            w.Write(CByte(Rand(120)))
            ms.Seek(r + 154, SeekOrigin.Begin)
            w.Write(New Byte() {CByte((hs Mod 8) * 32), CByte(hs \ 8), 0, CByte((hs Mod 64) \ 4 * 16 + (hs Mod 4) * 4), CByte(hs \ 64), 0, CByte(Rand(120))})
            ms.Seek(r + 200, SeekOrigin.Begin)
            w.Write(New Byte() {CByte(Rand(256)), CByte(Rand(256)), CByte(Rand(256)), CByte(Rand(32)), CByte(Rand(256)), CByte(Rand(256))})
            ms.Seek(r + 211, SeekOrigin.Begin)
            w.Write(New Byte() {CByte(p Mod 4), CByte(Rand(2) * 128 + Rand(4) * 16 + Rand(4) + New Integer() {0, 4, 8, 64}(Rand(4)))})
            ms.Seek(r + 216, SeekOrigin.Begin)
            w.Write(Nationalities(p Mod 18))
            ms.Seek(r + 348, SeekOrigin.Begin)
            w.Write(New Byte() {CByte(1 + Rand(28)), CByte(Rand(12)), CByte(70 + Rand(20)), CByte(1 + p Mod 10), CByte(Rand(256))})
            ms.Seek(r + 356, SeekOrigin.Begin)
            w.Write(CUShort(IIf(p < 20, id, 41000 + (p - 20) * 3)))
        Next
        ' 63 squads of 20, captain ID at +46, shirt numbers at +2784; team names 60 bytes apart.
        Dim t As Integer
        For t = 0 To 62
            ms.Seek(squads + t * 2808, SeekOrigin.Begin)
            Dim s As Integer
            For s = 0 To 19
                w.Write(CShort(1 + (t + s) Mod Samples.Players))
            Next
            ms.Seek(squads + t * 2808 + 46, SeekOrigin.Begin)
            w.Write(CShort(1 + t Mod Samples.Players))
            ms.Seek(squads + t * 2808 + 2784, SeekOrigin.Begin)
            For s = 0 To 19
                w.Write(CByte(s + 1))
            Next
            ms.Seek(620164 + t * 60, SeekOrigin.Begin)
            w.Write(Encoding.ASCII.GetBytes("Team " & t + 1))
            ms.Seek(620164 + t * 60 + 32, SeekOrigin.Begin)
            w.Write(Encoding.ASCII.GetBytes("Tm" & t + 1))
            ms.Seek(620164 + t * 60 + 48, SeekOrigin.Begin)
            w.Write(Encoding.ASCII.GetBytes(("T" & t).PadRight(3, "X"c).Substring(0, 3)))
        Next
        Return b
    End Function
End Module
