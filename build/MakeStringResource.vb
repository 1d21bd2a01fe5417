Imports System.IO

' Writes a .res file that holds one resource, type 10 (RCDATA), name 101, neutral language, whose data are the bytes of the text file:
' the page's string resource, which ASP.NET's ReadStringResource reads from the assembly.
' Usage: MakeStringResource TEXTFILE RESFILE
Module MakeStringResource
    Sub Main(ByVal Args() As String)
        Dim Data As Byte() = File.ReadAllBytes(Args(0))
        Dim Pad As Integer = (4 - Data.Length Mod 4) Mod 4

        Using w As New BinaryWriter(File.Create(Args(1)))
            ' the empty entry that starts every .res file
            w.Write(0) : w.Write(32) : w.Write(&HFFFF) : w.Write(&HFFFF) : w.Write(0L) : w.Write(0L)
            ' data size, header size, type, name, data version, flags and language, version, characteristics
            w.Write(Data.Length) : w.Write(32) : w.Write(&HAFFFF) : w.Write(&H65FFFF) : w.Write(0L) : w.Write(0L)
            w.Write(Data)
            w.Write(New Byte(Pad) {}, 0, Pad)
        End Using
    End Sub
End Module
