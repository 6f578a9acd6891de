' Stand-in for the ActiveReports viewer control (DataDynamics.ActiveReports.Viewer), written
' from the program's calls: a Windows Forms control holding the document it is given and a
' working toolbar that starts with the default tools. It renders no pages.
Namespace DataDynamics.ActiveReports.Viewer

    Public Class Viewer
        Inherits System.Windows.Forms.UserControl

        ''' <summary>Starts with the default tools of a report viewer, as plain items.</summary>
        Public Class ViewerToolbar
            Public ReadOnly Property ToolStrip As New System.Windows.Forms.ToolStrip

            Public Sub New()
                ToolStrip.Items.AddRange(New ToolStripItem() {
                    New ToolStripButton("Table of Contents"), New ToolStripSeparator(), New ToolStripButton("Print"),
                    New ToolStripSeparator(), New ToolStripButton("Copy"), New ToolStripButton("Find"), New ToolStripSeparator(),
                    New ToolStripButton("Zoom Out"), New ToolStripButton("Zoom In"), New ToolStripSeparator(),
                    New ToolStripButton("First Page"), New ToolStripButton("Previous Page"), New ToolStripButton("Next Page"),
                    New ToolStripButton("Last Page"), New ToolStripSeparator(), New ToolStripButton("Backward"), New ToolStripButton("Forward")})
            End Sub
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
