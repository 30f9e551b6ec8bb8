' Stand-in for impbig.exe, the BIG archive command-line tool that the editor drives:
'   impbig /e "<archive>" "<entry>" "<outfile>"
' writes that entry of a BIG archive to outfile. A BIG archive starts with "BIGF", its size, the
' big-endian entry count and header size, then per entry a big-endian offset and size and the
' NUL-terminated name.
Imports System.IO

Module impbig
    Function Main(ByVal args() As String) As Integer
        If args.Length <> 4 OrElse args(0).ToLower <> "/e" Then
            Console.Error.WriteLine("usage: impbig /e <archive> <entry> <outfile>")
            Return 2
        End If
        Dim big() As Byte = File.ReadAllBytes(args(1))
        Dim pos As Integer = 16
        Dim i As Integer
        For i = 1 To BigEndian(big, 8)
            Dim nameEnd As Integer = Array.IndexOf(big, CByte(0), pos + 8)
            Dim name As String = Text.Encoding.ASCII.GetString(big, pos + 8, nameEnd - pos - 8)
            If String.Equals(name.Replace("\", "/"), args(2).Replace("\", "/"), StringComparison.OrdinalIgnoreCase) Then
                Using out As FileStream = File.Create(args(3))
                    out.Write(big, BigEndian(big, pos), BigEndian(big, pos + 4))
                End Using
                Return 0
            End If
            pos = nameEnd + 1
        Next
        Console.Error.WriteLine("impbig: no entry " & args(2) & " in " & args(1))
        Return 1
    End Function

    Function BigEndian(ByVal b() As Byte, ByVal at As Integer) As Integer
        Return b(at) * 16777216 + b(at + 1) * 65536 + b(at + 2) * 256 + b(at + 3)
    End Function
End Module
