' Stand-in for fshconv.exe, the FSH to BMP converter that the editor starts from its own folder:
'   fshconv "<file.fsh>" "<output folder>"
' writes the first picture of the FSH as 0000.bmp in the output folder. This stand-in reads
' 32-bit ARGB pictures (FSH format code &H7D) only.
Imports System.IO

Module fshconv
    Function Main(ByVal args() As String) As Integer
        If args.Length <> 2 Then
            Console.Error.WriteLine("usage: fshconv <file.fsh> <output folder>")
            Return 2
        End If
        Dim fsh() As Byte = File.ReadAllBytes(args(0))
        ' The first directory entry (4-byte name, 4-byte offset) follows the 16-byte "SHPI" header;
        ' the picture's 16-byte header holds its format code, width and height.
        Dim pos As Integer = BitConverter.ToInt32(fsh, 20)
        If Text.Encoding.ASCII.GetString(fsh, 0, 4) <> "SHPI" OrElse fsh(pos) <> &H7D Then
            Console.Error.WriteLine("fshconv: not a 32-bit FSH picture: " & args(0))
            Return 1
        End If
        Dim width As Integer = BitConverter.ToUInt16(fsh, pos + 4)
        Dim height As Integer = BitConverter.ToUInt16(fsh, pos + 6)
        Directory.CreateDirectory(args(1))
        Using bw As New BinaryWriter(File.Create(Path.Combine(args(1), "0000.bmp")))
            bw.Write(New Char() {"B"c, "M"c})
            bw.Write(54 + width * height * 4)
            bw.Write(0)
            bw.Write(54)
            bw.Write(40)
            bw.Write(width)
            bw.Write(height)
            bw.Write(CShort(1))
            bw.Write(CShort(32))
            bw.Write(New Byte(23) {})
            ' BMP rows run bottom-up; FSH rows top-down, both as B, G, R, A bytes.
            Dim row As Integer
            For row = height - 1 To 0 Step -1
                bw.Write(fsh, pos + 16 + row * width * 4, width * 4)
            Next
        End Using
        Return 0
    End Function
End Module
