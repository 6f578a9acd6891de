Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "

    Friend WithEvents PrintAllItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExportExcelItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents DisplayItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ShowAllItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents GroupDateInvoiceItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SaleTaxReportItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SaleReportItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents EmployeeReportItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExportItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExportXlsItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExportHtmlItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PrintBillItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents FileCloseItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents RecordCountLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents YearTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PrintReceiptCheckBox As System.Windows.Forms.CheckBox
#End Region

End Class
