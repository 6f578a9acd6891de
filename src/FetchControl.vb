Friend NotInheritable Class FetchControl
    ''' <summary>
    ''' Tells the report whether its data has run out.
    ''' </summary>
    Friend Shared Sub SetEndOfData(e As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs, value As Boolean)
        e.EOF = value
    End Sub
End Class
