''' <summary>
''' Loads a byte table once, in the shared constructor, from an embedded manifest resource through
''' ResourceStreamReader.Read, then serves strings from it by byte offset. GetString reads a length
''' prefix at the offset and decodes that many following bytes as UTF-16.
''' </summary>
Friend NotInheritable Class ResourceStrings
    Friend Shared ReadOnly ResourceBytes As Byte()

    Shared Sub New()
        If ResourceBytes Is Nothing Then
            Dim resourceName As String = "RzJHTmV0V2F0ZXJCaWxsJA=="
            Dim nameBytes As Byte() = Convert.FromBase64String(resourceName)
            resourceName = System.Text.Encoding.UTF8.GetString(nameBytes, 0, nameBytes.Length)
            Dim stream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)
            ResourceBytes = ResourceStreamReader.Read(97L, stream)
        End If
    End Sub

    Friend Shared Function GetString(index As Integer) As String
        Dim length As Integer = 0
        ' The top bits choose the prefix size. High bit clear means a one-byte length. 10 means
        ' two bytes with the flag masked off, so 0x81 0x04 gives 260. 11 means four bytes with
        ' both flags cleared.
        If (ResourceBytes(index) And 128) = 0 Then
            length = ResourceBytes(index)
            index += 1
        ElseIf (ResourceBytes(index) And 64) = 0 Then
            length = (ResourceBytes(index) And -129) << 8
            length = length Or ResourceBytes(index + 1)
            index += 2
        Else
            length = (ResourceBytes(index) And -193) << 24
            length = length Or (CInt(ResourceBytes(index + 1)) << 16)
            length = length Or (CInt(ResourceBytes(index + 2)) << 8)
            length = length Or ResourceBytes(index + 3)
            index += 4
        End If
        ' The length counts bytes, not characters. Zero yields an empty string, and results are
        ' interned so repeated lookups share one instance.
        If length < 1 Then Return String.Empty
        Dim value As String = System.Text.Encoding.Unicode.GetString(ResourceBytes, index, length)
        Return String.Intern(value)
    End Function
End Class
