' Stand-in for cws2fws.exe, which no package registry serves: "cws2fws.exe IN OUT" turns the
' compressed Flash file IN (CWS) into the plain one OUT (FWS), as Form1 calls it.
Module Cws2Fws

    Function Main(ByVal args() As String) As Integer
        Dim data As Byte() = File.ReadAllBytes(args(0))
        If data.Length < 10 OrElse Text.Encoding.ASCII.GetString(data, 0, 3) <> "CWS" Then
            Console.Error.WriteLine(args(0) & " is not a CWS file.")
            Return 1
        End If
        Using output As FileStream = File.Create(args(1))
            ' "FWS", then the version and the uncompressed length as they stand.
            output.Write(Text.Encoding.ASCII.GetBytes("FWS"), 0, 3)
            output.Write(data, 3, 5)
            ' The body is a zlib stream: its 2-byte header is skipped and the deflate data inflated.
            Using body As New DeflateStream(New MemoryStream(data, 10, data.Length - 10), CompressionMode.Decompress)
                body.CopyTo(output)
            End Using
        End Using
        Return 0
    End Function
End Module
