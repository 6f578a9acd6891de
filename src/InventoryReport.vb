' Declares a report class built on the ActiveReports engine, with page header, detail and page
' footer sections plus the text boxes, labels, shape, line and picture that sit on them. The
' constructor first runs the base report setup and then calls BuildLayout. Dispose passes cleanup
' on to the base report.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class InventoryReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' The section fields are declared WithEvents, so handlers can attach to their events with
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' The controls are Friend rather than Private, so other code in the same assembly can reach
    ''' them, for example to set their values.
    ''' </summary>
    Friend WithEvents txtOwner As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOwnerAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtItem As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHeaderBill As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTelephone As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxID As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Shape3 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtCompanyName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label26 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label22 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtReceiptDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label44 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblRemark2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtGrandTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblRemark1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblThaiBaht As DataDynamics.ActiveReports.Label
    Friend WithEvents lblRemark3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblReceipt As DataDynamics.ActiveReports.Label
    Friend WithEvents lineReceipt As DataDynamics.ActiveReports.Line
    Friend WithEvents lblGrandTotal As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOrgCopy As DataDynamics.ActiveReports.TextBox
    Friend WithEvents picQRCode As DataDynamics.ActiveReports.Picture
    Friend WithEvents txtUnitPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDesc As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtQTY As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNetTotal As DataDynamics.ActiveReports.TextBox

    Private _currentRecordId As Integer
    Private _runningTotal As Double
    Private _columnCount As Integer
    Private _itemCount As Integer

    Public Sub New()
        ' Visual Basic requires the call to MyBase.New to be the first statement, so the base
        ' report exists before BuildLayout runs.
        MyBase.New()
        BuildLayout()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' This runs whether disposing is True or False, so the base report does its cleanup on
        ' both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
