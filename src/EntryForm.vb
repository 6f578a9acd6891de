' Partial WinForms class that declares an entry form's labels, text boxes, check boxes, date
' picker and buttons, together with per-instance state fields. The constructor builds the controls
' through InitializeComponent. Dispose releases the component container only when called
' explicitly, and then hands off to the base form.
Imports System.Data.SQLite

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class EntryForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose (disposing True), and only if it
        ' was created. During finalization, other managed objects may already be gone.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call always runs, so the form's own resources are released whether disposing is
        ' True or False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new control to a field
    ''' moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents _groupBoxMeter As System.Windows.Forms.GroupBox
    Friend WithEvents _lblTotalCharge As System.Windows.Forms.Label
    Friend WithEvents _lblMeterRateCaption As System.Windows.Forms.Label
    Friend WithEvents _lblCustomerCaption As System.Windows.Forms.Label
    Friend WithEvents _lblTotalUnit As System.Windows.Forms.Label
    Friend WithEvents _lblAddressCaption As System.Windows.Forms.Label
    Friend WithEvents _lblNetTotalCaption As System.Windows.Forms.Label
    Friend WithEvents _btnExit As System.Windows.Forms.Button
    Friend WithEvents _btnSave As System.Windows.Forms.Button
    Friend WithEvents _lblMeterDiffCaption As System.Windows.Forms.Label
    Friend WithEvents chkFixedCharge As System.Windows.Forms.CheckBox
    Friend WithEvents chkPaid As System.Windows.Forms.CheckBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumerName As System.Windows.Forms.TextBox
    Friend WithEvents txtOldReading As System.Windows.Forms.TextBox
    Friend WithEvents txtNewReading As System.Windows.Forms.TextBox
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtUsage As System.Windows.Forms.TextBox
    Friend WithEvents dtpBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents _lblInvoiceDateCaption As System.Windows.Forms.Label
    Friend WithEvents chkArrears As System.Windows.Forms.CheckBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents _lblNotationCaption As System.Windows.Forms.Label
    Friend WithEvents txtMeterCode As System.Windows.Forms.TextBox
    Friend WithEvents _lblMeterCodeCaption As System.Windows.Forms.Label
    Friend WithEvents _lblUnitsCaption As System.Windows.Forms.Label

    Dim _meterNumber As Int64
    ''' <summary>
    ''' Field initializers run before the constructor body, so this is set before
    ''' InitializeComponent. It is True for any nonzero GetValue(2676) result.
    ''' </summary>
    Dim _isConfigured As Boolean = IntConstantProvider.GetValue(2676) <> 0
    Dim _notationText As String = ""
    Dim _meterCodeText As String = ""
    ''' <summary>
    ''' Read once per form instance. Later provider changes do not reach an existing form.
    ''' </summary>
    Dim _meterStartValue As Integer = IntConstantProvider.GetValue(2680)
    Dim _meterEndValue As Integer = IntConstantProvider.GetValue(2684)
    Dim _customerNameText As String = "" 'nama penyewa
    Dim _addressText As String = "" 'alamat penyewa

    ''' <summary>
    ''' Controls are Nothing until InitializeComponent runs, so any setup that touches them must
    ''' follow that call.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
