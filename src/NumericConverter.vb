Friend NotInheritable Class NumericConverter
    Friend Shared Function ToInteger(value As Object) As Integer
        Return CInt(value)
    End Function
End Class
