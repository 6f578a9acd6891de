Partial Public NotInheritable Class EntryForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Creates the entry fields, their captions and the two buttons, and attaches the handlers.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me._groupBoxMeter = New System.Windows.Forms.GroupBox()
        Me._lblMeterCodeCaption = New System.Windows.Forms.Label()
        Me.txtMeterCode = New System.Windows.Forms.TextBox()
        Me._lblCustomerCaption = New System.Windows.Forms.Label()
        Me.txtConsumerName = New System.Windows.Forms.TextBox()
        Me._lblAddressCaption = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me._lblTotalUnit = New System.Windows.Forms.Label()
        Me.txtOldReading = New System.Windows.Forms.TextBox()
        Me._lblUnitsCaption = New System.Windows.Forms.Label()
        Me.txtNewReading = New System.Windows.Forms.TextBox()
        Me._lblMeterDiffCaption = New System.Windows.Forms.Label()
        Me.txtUsage = New System.Windows.Forms.TextBox()
        Me._lblMeterRateCaption = New System.Windows.Forms.Label()
        Me.txtUnitPrice = New System.Windows.Forms.TextBox()
        Me._lblNetTotalCaption = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me._lblInvoiceDateCaption = New System.Windows.Forms.Label()
        Me.dtpBillDate = New System.Windows.Forms.DateTimePicker()
        Me._lblNotationCaption = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me._lblTotalCharge = New System.Windows.Forms.Label()
        Me.chkFixedCharge = New System.Windows.Forms.CheckBox()
        Me.chkArrears = New System.Windows.Forms.CheckBox()
        Me.chkPaid = New System.Windows.Forms.CheckBox()
        Me._btnSave = New System.Windows.Forms.Button()
        Me._btnExit = New System.Windows.Forms.Button()
        Me._groupBoxMeter.SuspendLayout()
        Me.SuspendLayout()
        Me._lblMeterCodeCaption.Location = New System.Drawing.Point(12, 23)
        Me._lblMeterCodeCaption.Size = New System.Drawing.Size(110, 20)
        Me.txtMeterCode.Location = New System.Drawing.Point(128, 20)
        Me.txtMeterCode.Size = New System.Drawing.Size(140, 22)
        Me._lblCustomerCaption.Location = New System.Drawing.Point(12, 51)
        Me._lblCustomerCaption.Size = New System.Drawing.Size(110, 20)
        Me.txtConsumerName.Location = New System.Drawing.Point(128, 48)
        Me.txtConsumerName.Size = New System.Drawing.Size(260, 22)
        Me._lblAddressCaption.Location = New System.Drawing.Point(12, 79)
        Me._lblAddressCaption.Size = New System.Drawing.Size(110, 20)
        Me.txtAddress.Location = New System.Drawing.Point(128, 76)
        Me.txtAddress.Size = New System.Drawing.Size(260, 22)
        Me._lblTotalUnit.Location = New System.Drawing.Point(12, 107)
        Me._lblTotalUnit.Size = New System.Drawing.Size(110, 20)
        Me.txtOldReading.Location = New System.Drawing.Point(128, 104)
        Me.txtOldReading.Size = New System.Drawing.Size(140, 22)
        Me._lblUnitsCaption.Location = New System.Drawing.Point(12, 135)
        Me._lblUnitsCaption.Size = New System.Drawing.Size(110, 20)
        Me.txtNewReading.Location = New System.Drawing.Point(128, 132)
        Me.txtNewReading.Size = New System.Drawing.Size(140, 22)
        Me._lblMeterDiffCaption.Location = New System.Drawing.Point(12, 163)
        Me._lblMeterDiffCaption.Size = New System.Drawing.Size(110, 20)
        Me.txtUsage.Location = New System.Drawing.Point(128, 160)
        Me.txtUsage.Size = New System.Drawing.Size(140, 22)
        Me._lblMeterRateCaption.Location = New System.Drawing.Point(12, 191)
        Me._lblMeterRateCaption.Size = New System.Drawing.Size(110, 20)
        Me.txtUnitPrice.Location = New System.Drawing.Point(128, 188)
        Me.txtUnitPrice.Size = New System.Drawing.Size(140, 22)
        Me._lblNetTotalCaption.Location = New System.Drawing.Point(12, 219)
        Me._lblNetTotalCaption.Size = New System.Drawing.Size(110, 20)
        Me.txtAmount.Location = New System.Drawing.Point(128, 216)
        Me.txtAmount.Size = New System.Drawing.Size(140, 22)
        Me._lblInvoiceDateCaption.Location = New System.Drawing.Point(12, 247)
        Me._lblInvoiceDateCaption.Size = New System.Drawing.Size(110, 20)
        Me.dtpBillDate.Location = New System.Drawing.Point(128, 244)
        Me.dtpBillDate.Size = New System.Drawing.Size(140, 22)
        Me._lblNotationCaption.Location = New System.Drawing.Point(12, 275)
        Me._lblNotationCaption.Size = New System.Drawing.Size(110, 20)
        Me.txtRemarks.Location = New System.Drawing.Point(128, 272)
        Me.txtRemarks.Size = New System.Drawing.Size(260, 22)
        Me._lblTotalCharge.Location = New System.Drawing.Point(276, 219)
        Me._lblTotalCharge.Size = New System.Drawing.Size(112, 20)
        Me.chkFixedCharge.Location = New System.Drawing.Point(12, 300)
        Me.chkFixedCharge.Size = New System.Drawing.Size(120, 22)
        Me.chkArrears.Location = New System.Drawing.Point(140, 300)
        Me.chkArrears.Size = New System.Drawing.Size(120, 22)
        Me.chkPaid.Location = New System.Drawing.Point(268, 300)
        Me.chkPaid.Size = New System.Drawing.Size(120, 22)
        Me._groupBoxMeter.Location = New System.Drawing.Point(8, 4)
        Me._groupBoxMeter.Size = New System.Drawing.Size(404, 332)
        Me._groupBoxMeter.Controls.Add(Me._lblMeterCodeCaption)
        Me._groupBoxMeter.Controls.Add(Me.txtMeterCode)
        Me._groupBoxMeter.Controls.Add(Me._lblCustomerCaption)
        Me._groupBoxMeter.Controls.Add(Me.txtConsumerName)
        Me._groupBoxMeter.Controls.Add(Me._lblAddressCaption)
        Me._groupBoxMeter.Controls.Add(Me.txtAddress)
        Me._groupBoxMeter.Controls.Add(Me._lblTotalUnit)
        Me._groupBoxMeter.Controls.Add(Me.txtOldReading)
        Me._groupBoxMeter.Controls.Add(Me._lblUnitsCaption)
        Me._groupBoxMeter.Controls.Add(Me.txtNewReading)
        Me._groupBoxMeter.Controls.Add(Me._lblMeterDiffCaption)
        Me._groupBoxMeter.Controls.Add(Me.txtUsage)
        Me._groupBoxMeter.Controls.Add(Me._lblMeterRateCaption)
        Me._groupBoxMeter.Controls.Add(Me.txtUnitPrice)
        Me._groupBoxMeter.Controls.Add(Me._lblNetTotalCaption)
        Me._groupBoxMeter.Controls.Add(Me.txtAmount)
        Me._groupBoxMeter.Controls.Add(Me._lblInvoiceDateCaption)
        Me._groupBoxMeter.Controls.Add(Me.dtpBillDate)
        Me._groupBoxMeter.Controls.Add(Me._lblNotationCaption)
        Me._groupBoxMeter.Controls.Add(Me.txtRemarks)
        Me._groupBoxMeter.Controls.Add(Me._lblTotalCharge)
        Me._groupBoxMeter.Controls.Add(Me.chkFixedCharge)
        Me._groupBoxMeter.Controls.Add(Me.chkArrears)
        Me._groupBoxMeter.Controls.Add(Me.chkPaid)
        Me._btnSave.Location = New System.Drawing.Point(224, 344)
        Me._btnSave.Size = New System.Drawing.Size(90, 28)
        Me._btnExit.Location = New System.Drawing.Point(322, 344)
        Me._btnExit.Size = New System.Drawing.Size(90, 28)
        Me.ClientSize = New System.Drawing.Size(420, 382)
        Me.Controls.Add(Me._groupBoxMeter)
        Me.Controls.Add(Me._btnSave)
        Me.Controls.Add(Me._btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        AddHandler Me.Load, AddressOf OnFormLoad
        AddHandler Me.FormClosed, AddressOf OnFormClosed
        AddHandler Me.KeyDown, AddressOf HandleKeyDown
        AddHandler Me._btnSave.Click, AddressOf SaveUser
        AddHandler Me._btnExit.Click, AddressOf OnCancelClick
        AddHandler Me.txtMeterCode.KeyDown, AddressOf HandleFirstFieldKeyDown
        AddHandler Me.txtMeterCode.KeyPress, AddressOf HandleFirstFieldKeyPress
        AddHandler Me.txtConsumerName.KeyDown, AddressOf HandleSecondFieldKeyDown
        AddHandler Me.txtConsumerName.KeyPress, AddressOf HandleSecondFieldKeyPress
        AddHandler Me.txtAddress.KeyPress, AddressOf SubmitKeyPress
        AddHandler Me.txtOldReading.Enter, AddressOf SnapshotReadingsEnter
        AddHandler Me.txtOldReading.KeyPress, AddressOf FirstReadingKeyPress
        AddHandler Me.txtOldReading.Leave, AddressOf FormatFirstReading
        AddHandler Me.txtOldReading.Leave, AddressOf SnapshotReadingsLeave
        AddHandler Me.txtNewReading.Enter, AddressOf SnapshotReadingsEnter
        AddHandler Me.txtNewReading.KeyPress, AddressOf SecondReadingKeyPress
        AddHandler Me.txtNewReading.Leave, AddressOf FormatSecondReading
        AddHandler Me.txtNewReading.Leave, AddressOf SnapshotReadingsLeave
        AddHandler Me.txtUsage.KeyDown, AddressOf EnterKeyDown
        AddHandler Me.txtUnitPrice.KeyPress, AddressOf RateKeyPress
        AddHandler Me.txtUnitPrice.Leave, AddressOf FormatRate
        AddHandler Me.txtAmount.KeyDown, AddressOf HandleThirdFieldKeyDown
        AddHandler Me.txtAmount.KeyPress, AddressOf HandleThirdFieldKeyPress
        AddHandler Me.txtAmount.Leave, AddressOf FormatTotal
        AddHandler Me.dtpBillDate.KeyDown, AddressOf EnterKeyDown
        AddHandler Me.chkFixedCharge.CheckedChanged, AddressOf UpdateControlStates
        Me._groupBoxMeter.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
