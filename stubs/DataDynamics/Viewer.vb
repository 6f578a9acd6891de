' Stand-in for the ActiveReports viewer control (DataDynamics.ActiveReports.Viewer), written
' from the program's calls: a Windows Forms control holding the document it is given and a
' working toolbar. It renders no pages.
Namespace DataDynamics.ActiveReports.Viewer

    Public Class Viewer
        Inherits System.Windows.Forms.UserControl

        Public Class ViewerToolbar
            Public ReadOnly Property ToolStrip As New System.Windows.Forms.ToolStrip
        End Class

        Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
        Public ReadOnly Property Toolbar As New ViewerToolbar
        Public ReadOnly Property ReportViewer As New ReportViewer
        Public ReadOnly Property TableOfContents As New TableOfContents

        Public Sub New()
            Controls.Add(Toolbar.ToolStrip)
        End Sub
    End Class

    Public Class ReportViewer
        Public Property Zoom As Single = 1
    End Class

    Public Class TableOfContents
        Public Property Visible As Boolean
    End Class

End Namespace
