Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents PageLabel As System.Windows.Forms.Label
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents ThemeManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents StatusLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents PageInfoLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ZoomLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents CountLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ToolBar As DevComponents.DotNetBar.Bar
    Friend WithEvents TotalLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents DateLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TitleLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents PageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents FilterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabHost As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents PreviewPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents PreviewTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SearchPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents ReportViewer As DataDynamics.ActiveReports.Viewer.Viewer
    Friend WithEvents ReportTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PrinterLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ModeLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents NavigationToolbar As DevComponents.DotNetBar.Metro.MetroToolbar
    Friend WithEvents HintLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents PrintButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExportButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents EmailButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SaveButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CloseButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents HelpButton As DevComponents.DotNetBar.ButtonItem
End Class
