' Defines a sealed ActiveReports report made of a page header, a detail section and a page footer,
' plus the text boxes, labels, lines, shape and picture that fill them. The section and control
' fields are declared WithEvents, so methods in this partial class can handle their events through
' Handles clauses. The constructor's only step is InitializeComponent. The report also keeps two
' per-instance counters and one Shared counter.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class DesignedReport

    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' The sections are Private and reachable only inside this class, while the controls below are
    ''' Friend, so any code in the same assembly can read or set them.
    ''' </summary>
    Private WithEvents PageHeaderSection As DataDynamics.ActiveReports.PageHeader
    Private WithEvents DetailSection As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooterSection As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents _ownerTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _ownerAddressTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _unitPriceTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _descriptionTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _quantityTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _itemTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _netTotalTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _headerBillTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _telephoneTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _taxIdTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents _label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents _shape3 As DataDynamics.ActiveReports.Shape
    Friend WithEvents _companyNameTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _label26 As DataDynamics.ActiveReports.Label
    Friend WithEvents _label18 As DataDynamics.ActiveReports.Label
    Friend WithEvents _addressTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _label22 As DataDynamics.ActiveReports.Label
    Friend WithEvents _dateTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _receiptDateTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents _label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents _label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents _label44 As DataDynamics.ActiveReports.Label
    Friend WithEvents _remarkLabel2 As DataDynamics.ActiveReports.Label
    Friend WithEvents _grandTotalTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _remarkLabel1 As DataDynamics.ActiveReports.Label
    Friend WithEvents _label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents _crossSectionLine1 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents _crossSectionLine2 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents _crossSectionLine3 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents _crossSectionLine4 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents _thaiBahtLabel As DataDynamics.ActiveReports.Label
    Friend WithEvents _remarkLabel3 As DataDynamics.ActiveReports.Label
    Friend WithEvents _receiptLabel As DataDynamics.ActiveReports.Label
    Friend WithEvents _receiptLine As DataDynamics.ActiveReports.Line
    Friend WithEvents _grandTotalLabel As DataDynamics.ActiveReports.Label
    Friend WithEvents _orgCopyTextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _qrCodePicture As DataDynamics.ActiveReports.Picture

    ''' <summary>
    ''' At class level Dim declares private instance fields, so every new report starts with
    ''' _pageIndex at 0 and _runningTotal at 0.0.
    ''' </summary>
    Dim _pageIndex As Integer
    Dim _runningTotal As Double

    ''' <summary>
    ''' Being Shared, this counter is one value for all instances in the process and is not reset
    ''' when a new report is constructed, unlike the per-instance _lastRowIndex.
    ''' </summary>
    Private Shared _loadCount As Integer
    Private _lastRowIndex As Integer

    ''' <summary>
    ''' Runs InitializeComponent first, so the designer-declared sections and controls are built
    ''' before the new report is returned to the caller.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' Forwarding disposing lets ActiveReport run its own cleanup, which would be skipped if
        ' this call were removed.
        MyBase.Dispose(disposing)
    End Sub
End Class
