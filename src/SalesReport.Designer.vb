<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class SalesReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents HeaderBand As DataDynamics.ActiveReports.PageHeader
    Private WithEvents DetailBand As DataDynamics.ActiveReports.Detail
    Private WithEvents FooterBand As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents _ownerText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _ownerAddressText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _itemText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _headerBillText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _telephoneText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _taxIdText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _shape3 As DataDynamics.ActiveReports.Shape
    Friend WithEvents _companyNameText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _label26 As DataDynamics.ActiveReports.Label
    Friend WithEvents _addressText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _label22 As DataDynamics.ActiveReports.Label
    Friend WithEvents _dateText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _receiptDateText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _label44 As DataDynamics.ActiveReports.Label
    Friend WithEvents _remark2Label As DataDynamics.ActiveReports.Label
    Friend WithEvents _grandTotalText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _remark1Label As DataDynamics.ActiveReports.Label
    Friend WithEvents _thaiBahtLabel As DataDynamics.ActiveReports.Label
    Friend WithEvents _remark3Label As DataDynamics.ActiveReports.Label
    Friend WithEvents _receiptLabel As DataDynamics.ActiveReports.Label
    Friend WithEvents _receiptLine As DataDynamics.ActiveReports.Line
    Friend WithEvents _grandTotalLabel As DataDynamics.ActiveReports.Label
    Friend WithEvents _originalCopyText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _qrCodePicture As DataDynamics.ActiveReports.Picture
    Friend WithEvents _unitPriceText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _descriptionText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _quantityText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents _netTotalText As DataDynamics.ActiveReports.TextBox
    Private _currentRow As Integer
    Private _runningTotal As Double
    Private Shared _instanceCount As Integer
End Class
