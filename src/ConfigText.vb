''' <summary>
''' The hyperlink SalesReport's designer gives its labels: none, as DesignedReport's designer
''' writes it (HyperLink = Nothing).
''' </summary>
Friend NotInheritable Class ConfigText
    Friend Shared ReadOnly Text As String = Nothing
End Class
