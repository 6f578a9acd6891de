''' <summary>
''' What DesignedReport reads as it runs: the copy and reset flags its page start tests, and,
''' under its own names, the print options and row limit that MainForm sets in PrintSettings.
''' </summary>
Friend NotInheritable Class ReportState
    Friend Shared IsReprint As Boolean
    Friend Shared IsCopy As Boolean
    Friend Shared IsReset As Boolean

    Friend Shared ReadOnly Property PrintBook As Boolean
        Get
            Return PrintSettings.OpenTab
        End Get
    End Property

    Friend Shared ReadOnly Property BookAtEnd As Boolean
        Get
            Return PrintSettings.Preview
        End Get
    End Property

    Friend Shared ReadOnly Property BookAtOffset As Boolean
        Get
            Return PrintSettings.OpenTabOutlook
        End Get
    End Property

    Friend Shared ReadOnly Property BookOffset As Integer
        Get
            Return PrintSettings.ReportQuality
        End Get
    End Property

    Friend Shared ReadOnly Property RowCount As Integer
        Get
            Return PrintSettings.MaxRecords
        End Get
    End Property

    Friend Shared ReadOnly Property PrintMode As Integer
        Get
            Return PrintSettings.ReportMode
        End Get
    End Property
End Class
