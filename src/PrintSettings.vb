''' <summary>
''' The print options that MainForm sets before it runs DesignedReport, under the names each of
''' its two page builders uses, the row limit the reports fetch up to, and the flag that tells
''' MainForm the settings dialog changed something. ReportState reads the same options.
''' </summary>
Friend NotInheritable Class PrintSettings
    Friend Shared ReportMode As Byte
    Friend Shared OpenTab As Boolean
    Friend Shared Preview As Boolean
    Friend Shared OpenTabOutlook As Boolean
    Friend Shared ReportQuality As Byte
    Friend Shared MaxRecords As Integer
    Friend Shared SettingsChanged As Boolean

    Friend Shared Property PageMode As Integer
        Get
            Return ReportMode
        End Get
        Set(value As Integer)
            ReportMode = CByte(value)
        End Set
    End Property

    Friend Shared Property ShowTitle As Boolean
        Get
            Return OpenTab
        End Get
        Set(value As Boolean)
            OpenTab = value
        End Set
    End Property

    Friend Shared Property ShowDate As Boolean
        Get
            Return Preview
        End Get
        Set(value As Boolean)
            Preview = value
        End Set
    End Property

    Friend Shared Property ShowLines As Boolean
        Get
            Return OpenTabOutlook
        End Get
        Set(value As Boolean)
            OpenTabOutlook = value
        End Set
    End Property

    Friend Shared Property ColumnCount As Integer
        Get
            Return ReportQuality
        End Get
        Set(value As Integer)
            ReportQuality = CByte(value)
        End Set
    End Property
End Class
