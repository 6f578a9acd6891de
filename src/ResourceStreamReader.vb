''' <summary>
''' Reads the hidden table's embedded resource for ResourceStrings. The bytes come back as they
''' are; an assembly that holds no such resource gives an empty table.
''' </summary>
Friend NotInheritable Class ResourceStreamReader
    Friend Shared Function Read(key As Long, stream As System.IO.Stream) As Byte()
        If stream Is Nothing Then Return New Byte() {}
        Using buffer As New System.IO.MemoryStream()
            stream.CopyTo(buffer)
            Return buffer.ToArray()
        End Using
    End Function
End Class
