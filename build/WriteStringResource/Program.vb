' Build step: writes the page's string resource as ASP.NET keeps it, a Win32 .res file with one
' resource of type 0xEBB, name 101, language 0, whose data is the text file's bytes.
Module Program
    Sub Main(args As String())
        Dim data As Byte() = System.IO.File.ReadAllBytes(args(0))
        Using w As New System.IO.BinaryWriter(System.IO.File.Create(args(1)))
            ' The empty entry that opens every .res file, then the string resource itself.
            For Each entry As Object() In {New Object() {0, 0US, 0US}, New Object() {data.Length, &HEBBUS, 101US}}
                w.Write(CInt(entry(0)))
                w.Write(32)
                w.Write(&HFFFFUS) : w.Write(CUShort(entry(1)))
                w.Write(&HFFFFUS) : w.Write(CUShort(entry(2)))
                w.Write(0) : w.Write(0US) : w.Write(0US) : w.Write(0) : w.Write(0)
            Next
            w.Write(data)
            w.Write(New Byte(2) {}, 0, (4 - data.Length Mod 4) Mod 4)
        End Using
    End Sub
End Module
