''' <summary>
''' Reads the numbers of the hidden table that ResourceStrings loads, each at its byte offset.
''' It holds no numbers of its own.
''' </summary>
Friend NotInheritable Class IntConstantProvider
    Friend Shared Function GetInt32(offset As Integer) As Integer
        Return BitConverter.ToInt32(ResourceStrings.ResourceBytes, offset)
    End Function

    Friend Shared Function GetInt(offset As Integer) As Integer
        Return GetInt32(offset)
    End Function

    Friend Shared Function GetValue(offset As Integer) As Integer
        Return GetInt32(offset)
    End Function

    Friend Shared Function GetSingle(offset As Integer) As Single
        Return BitConverter.ToSingle(ResourceStrings.ResourceBytes, offset)
    End Function

    ''' <summary>
    ''' Four bytes, a Single as GetSingle reads it, returned as a Double.
    ''' </summary>
    Friend Shared Function GetNumber(offset As Integer) As Double
        Return GetSingle(offset)
    End Function
End Class
