' Declares the controls of an ActiveReports report layout and, at the start of each page, adjusts
' the _loadCount field. The page-start handler applies three checks in sequence: a flag-driven
' reassignment, a clamp against the row count of the main form's results grid, and a reset
' override. Each check may overwrite the value set by the one before it, so the last check that
' applies decides the value the page begins with.
Imports DataDynamics.ActiveReports
Imports System.Data.SQLite
Imports DataDynamics.ActiveReports.Document

Partial Public NotInheritable Class DesignedReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Every control is declared WithEvents so that Handles clauses in this partial class can
    ''' subscribe to its events; the fields hold the text boxes, labels, lines, shapes and picture
    ''' placed in the report's sections.
    ''' </summary>
    Private WithEvents DetailTextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DetailTextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DetailTextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents SeparatorLine1 As DataDynamics.ActiveReports.Line
    Private WithEvents DetailTextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents SeparatorLine2 As DataDynamics.ActiveReports.Line
    Private WithEvents DetailTextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DetailTextBox6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DetailTextBox7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DetailTextBox8 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DetailTextBox9 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DetailTextBox10 As DataDynamics.ActiveReports.TextBox
    Private WithEvents CaptionLabel1 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel2 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel3 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel4 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel5 As DataDynamics.ActiveReports.Label
    Private WithEvents HighlightShape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents HighlightShape2 As DataDynamics.ActiveReports.Shape
    Private WithEvents DetailTextBox11 As DataDynamics.ActiveReports.TextBox
    Private WithEvents CaptionLabel6 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel7 As DataDynamics.ActiveReports.Label
    Private WithEvents DetailTextBox12 As DataDynamics.ActiveReports.TextBox
    Private WithEvents CaptionLabel8 As DataDynamics.ActiveReports.Label
    Private WithEvents DetailTextBox13 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DetailTextBox14 As DataDynamics.ActiveReports.TextBox
    Private WithEvents CaptionLabel9 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel10 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel11 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel12 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel13 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel14 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel15 As DataDynamics.ActiveReports.Label
    Private WithEvents DetailTextBox15 As DataDynamics.ActiveReports.TextBox
    Private WithEvents CaptionLabel16 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' CrossSection controls are drawn from a header section down to its matching footer, so this
    ''' box and the four cross-section lines below frame a whole group rather than a single section.
    ''' </summary>
    Private WithEvents GroupSectionBox As DataDynamics.ActiveReports.CrossSectionBox
    Private WithEvents GroupCaptionLabel As DataDynamics.ActiveReports.Label
    Private WithEvents GroupSeparatorLine1 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents GroupSeparatorLine2 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents GroupSeparatorLine3 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents GroupSeparatorLine4 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents SeparatorLine3 As DataDynamics.ActiveReports.Line
    Private WithEvents SeparatorLine4 As DataDynamics.ActiveReports.Line
    Private WithEvents CaptionLabel17 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel18 As DataDynamics.ActiveReports.Label
    Private WithEvents CaptionLabel19 As DataDynamics.ActiveReports.Label
    Private WithEvents SeparatorLine5 As DataDynamics.ActiveReports.Line
    Private WithEvents CaptionLabel20 As DataDynamics.ActiveReports.Label
    Private WithEvents DetailTextBox16 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LogoPicture As DataDynamics.ActiveReports.Picture

    ''' <summary>
    ''' Runs when the base report raises PageStart, before the page's sections are rendered, so any
    ''' change to _loadCount applies to the page about to be produced.
    ''' </summary>
    Private Sub HandlePageStart(sender As Object, eventArgs As System.EventArgs) Handles MyBase.PageStart
        ' The constant key is chosen by whether the report is both a reprint and a copy. Only the
        ' low byte of the fetched value is tested, so a value of 256 counts as zero and leaves
        ' _loadCount unchanged, while 257 triggers the assignment.
        If (If(ReportState.IsReprint AndAlso ReportState.IsCopy, IntConstantProvider.GetInt(16124), IntConstantProvider.GetInt(16120)) And 255) <> 0 Then
            _loadCount = IntConstantProvider.GetInt(16128)
        End If
        ' Bounds _loadCount by the grid: once it exceeds the row count less a constant offset, it
        ' is replaced. For example, with 10 rows and an offset of 2 the limit is 8, so a value of
        ' 9 is replaced and 8 is kept.
        If _loadCount > My.Forms.MainForm.ResultsGridView.RowCount - IntConstantProvider.GetInt(16132) Then
            _loadCount = IntConstantProvider.GetInt(16136)
        End If
        ' Checked last so that a reset overrides whatever the two earlier steps assigned.
        If ReportState.IsReset Then
            _loadCount = IntConstantProvider.GetInt(16140)
        End If
    End Sub
End Class
