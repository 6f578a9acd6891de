' Stand-in for DevExpress.Data, which no package registry serves: the kinds of summary that the
' grid computes and the callback of a finished search.
Namespace DevExpress.Data
    ''' <summary>Called when a search has finished, with the row handle it found.</summary>
    Public Delegate Sub OperationCompleted(arguments As Object)

    Public Enum SummaryItemType
        None
        Sum
    End Enum
End Namespace
