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
    Friend WithEvents PaperSizeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents DatabasePathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabHost As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents PreviewPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents PreviewTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents RecordsPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents ReportViewer As DataDynamics.ActiveReports.Viewer.Viewer
    Friend WithEvents RecordsTab As DevComponents.DotNetBar.SuperTabItem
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

    ' Controls that the reports and the import read and that no other declaration holds.
    Friend WithEvents SummaryNavigator As DevExpress.XtraEditors.ControlNavigator
    Friend WithEvents cboArea As System.Windows.Forms.ComboBox
    Friend WithEvents txtRoute As System.Windows.Forms.TextBox
    Friend WithEvents txtRouteName As System.Windows.Forms.TextBox
    Friend WithEvents chkShowNote As System.Windows.Forms.CheckBox
    Friend WithEvents ctlExportOption As System.Windows.Forms.Control

    'Creates the controls the code uses: the toolbars with their items, the records tab (the path,
    'search and print options above the grid, the navigator below it), the report tab with the
    'viewer and the status bar; then attaches the handlers.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainToolbar = New DevComponents.DotNetBar.Metro.MetroToolbar()
        Me.OpenItem = New DevComponents.DotNetBar.ButtonItem()
        Me.SaveButton = New DevComponents.DotNetBar.ButtonItem()
        Me.ExportButton = New DevComponents.DotNetBar.ButtonItem()
        Me.ExportItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.FileCloseItem = New DevComponents.DotNetBar.ButtonItem()
        Me.SettingsItem = New DevComponents.DotNetBar.ButtonItem()
        Me.ClearItem = New DevComponents.DotNetBar.ButtonItem()
        Me.HelpItem = New DevComponents.DotNetBar.ButtonItem()
        Me.HelpButton = New DevComponents.DotNetBar.ButtonItem()
        Me.AboutItem = New DevComponents.DotNetBar.ButtonItem()
        Me.NavigationToolbar = New DevComponents.DotNetBar.Metro.MetroToolbar()
        Me.NewItem = New DevComponents.DotNetBar.ButtonItem()
        Me.EditItem = New DevComponents.DotNetBar.ButtonItem()
        Me.DeleteItem = New DevComponents.DotNetBar.ButtonItem()
        Me.ShowAllItem = New DevComponents.DotNetBar.ButtonItem()
        Me.SaleReportItem = New DevComponents.DotNetBar.ButtonItem()
        Me.PrintBillItem = New DevComponents.DotNetBar.ButtonItem()
        Me.PrintAllItem = New DevComponents.DotNetBar.ButtonItem()
        Me.ExportItem = New DevComponents.DotNetBar.ButtonItem()
        Me.ExportExcelItem = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolBar = New DevComponents.DotNetBar.Bar()
        Me.PageInfoLabelItem = New DevComponents.DotNetBar.LabelItem()
        Me.TabHost = New DevComponents.DotNetBar.SuperTabControl()
        Me.RecordsPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.RecordsTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.PreviewPanel = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PreviewTab = New DevComponents.DotNetBar.SuperTabItem()
        Me.ReportViewer = New DataDynamics.ActiveReports.Viewer.Viewer()
        Me.ResultsGrid = New DevExpress.XtraGrid.GridControl()
        Me.ResultsGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SummaryNavigator = New DevExpress.XtraEditors.ControlNavigator()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.RecordCountLabel = New System.Windows.Forms.Label()
        Me.DatabasePathTextBox = New System.Windows.Forms.TextBox()
        Me.SearchButton = New System.Windows.Forms.Button()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.SearchButton2 = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.MonthComboBox = New System.Windows.Forms.ComboBox()
        Me.YearTextBox = New System.Windows.Forms.TextBox()
        Me.PaperSizeComboBox = New System.Windows.Forms.ComboBox()
        Me.TabAlignmentComboBox = New System.Windows.Forms.ComboBox()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.ActiveCheckBox = New System.Windows.Forms.CheckBox()
        Me.IncludeCheckBox = New System.Windows.Forms.CheckBox()
        Me.PrintReceiptCheckBox = New System.Windows.Forms.CheckBox()
        Me.chkShowNote = New System.Windows.Forms.CheckBox()
        Me.cboArea = New System.Windows.Forms.ComboBox()
        Me.txtRoute = New System.Windows.Forms.TextBox()
        Me.txtRouteName = New System.Windows.Forms.TextBox()
        Me.ctlExportOption = New System.Windows.Forms.Control()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabHost.SuspendLayout()
        Me.RecordsPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainToolbar: the database, settings and help items
        '
        Me.MainToolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainToolbar.Items.Add(Me.OpenItem)
        Me.MainToolbar.Items.Add(Me.SaveButton)
        Me.MainToolbar.Items.Add(Me.ExportButton)
        Me.MainToolbar.Items.Add(Me.ExportItem2)
        Me.MainToolbar.Items.Add(Me.FileCloseItem)
        Me.MainToolbar.Items.Add(Me.SettingsItem)
        Me.MainToolbar.Items.Add(Me.ClearItem)
        Me.MainToolbar.Items.Add(Me.HelpItem)
        Me.MainToolbar.Items.Add(Me.HelpButton)
        Me.MainToolbar.Items.Add(Me.AboutItem)
        '
        'NavigationToolbar: the record, report and export items
        '
        Me.NavigationToolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.NavigationToolbar.Items.Add(Me.NewItem)
        Me.NavigationToolbar.Items.Add(Me.EditItem)
        Me.NavigationToolbar.Items.Add(Me.DeleteItem)
        Me.NavigationToolbar.Items.Add(Me.ShowAllItem)
        Me.NavigationToolbar.Items.Add(Me.SaleReportItem)
        Me.NavigationToolbar.Items.Add(Me.PrintBillItem)
        Me.NavigationToolbar.Items.Add(Me.PrintAllItem)
        Me.NavigationToolbar.Items.Add(Me.ExportItem)
        Me.NavigationToolbar.Items.Add(Me.ExportExcelItem)
        '
        'ToolBar: the status bar
        '
        Me.ToolBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolBar.Items.Add(Me.PageInfoLabelItem)
        '
        'Records tab: path, search and print options in the top 92 pixels, the grid below them
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(8, 8)
        Me.HeaderLabel.Size = New System.Drawing.Size(400, 20)
        Me.RecordCountLabel.Location = New System.Drawing.Point(420, 8)
        Me.RecordCountLabel.Size = New System.Drawing.Size(300, 20)
        Me.DatabasePathTextBox.Location = New System.Drawing.Point(8, 34)
        Me.DatabasePathTextBox.Size = New System.Drawing.Size(420, 22)
        Me.SearchButton.Location = New System.Drawing.Point(432, 33)
        Me.SearchButton.Size = New System.Drawing.Size(32, 24)
        Me.SearchTextBox.Location = New System.Drawing.Point(476, 34)
        Me.SearchTextBox.Size = New System.Drawing.Size(220, 22)
        Me.ResetButton.Location = New System.Drawing.Point(708, 33)
        Me.ResetButton.Size = New System.Drawing.Size(32, 24)
        Me.SearchButton2.Location = New System.Drawing.Point(744, 33)
        Me.SearchButton2.Size = New System.Drawing.Size(32, 24)
        Me.RefreshButton.Location = New System.Drawing.Point(780, 33)
        Me.RefreshButton.Size = New System.Drawing.Size(32, 24)
        Me.MonthComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MonthComboBox.Location = New System.Drawing.Point(8, 64)
        Me.MonthComboBox.Size = New System.Drawing.Size(90, 22)
        Me.YearTextBox.Location = New System.Drawing.Point(104, 64)
        Me.YearTextBox.Size = New System.Drawing.Size(60, 22)
        Me.PaperSizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PaperSizeComboBox.Location = New System.Drawing.Point(170, 64)
        Me.PaperSizeComboBox.Size = New System.Drawing.Size(200, 22)
        Me.TabAlignmentComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabAlignmentComboBox.Location = New System.Drawing.Point(376, 64)
        Me.TabAlignmentComboBox.Size = New System.Drawing.Size(100, 22)
        Me.StartDatePicker.Location = New System.Drawing.Point(482, 64)
        Me.StartDatePicker.Size = New System.Drawing.Size(130, 22)
        Me.ActiveCheckBox.Location = New System.Drawing.Point(620, 66)
        Me.ActiveCheckBox.Size = New System.Drawing.Size(20, 20)
        Me.IncludeCheckBox.Location = New System.Drawing.Point(644, 66)
        Me.IncludeCheckBox.Size = New System.Drawing.Size(20, 20)
        Me.PrintReceiptCheckBox.Location = New System.Drawing.Point(668, 66)
        Me.PrintReceiptCheckBox.Size = New System.Drawing.Size(20, 20)
        Me.chkShowNote.Location = New System.Drawing.Point(692, 66)
        Me.chkShowNote.Size = New System.Drawing.Size(20, 20)
        Me.cboArea.Location = New System.Drawing.Point(720, 64)
        Me.cboArea.Size = New System.Drawing.Size(100, 22)
        Me.txtRoute.Location = New System.Drawing.Point(826, 64)
        Me.txtRoute.Size = New System.Drawing.Size(60, 22)
        Me.txtRouteName.Location = New System.Drawing.Point(892, 64)
        Me.txtRouteName.Size = New System.Drawing.Size(100, 22)
        Me.ctlExportOption.Visible = False
        Me.ResultsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultsGrid.MainView = Me.ResultsGridView
        Me.ResultsGridView.GridControl = Me.ResultsGrid
        Me.SummaryNavigator.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SummaryNavigator.NavigatableControl = Me.ResultsGrid
        Me.RecordsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RecordsPanel.Padding = New System.Windows.Forms.Padding(0, 92, 0, 0)
        Me.RecordsPanel.Controls.Add(Me.ResultsGrid)
        Me.RecordsPanel.Controls.Add(Me.SummaryNavigator)
        Me.RecordsPanel.Controls.Add(Me.HeaderLabel)
        Me.RecordsPanel.Controls.Add(Me.RecordCountLabel)
        Me.RecordsPanel.Controls.Add(Me.DatabasePathTextBox)
        Me.RecordsPanel.Controls.Add(Me.SearchButton)
        Me.RecordsPanel.Controls.Add(Me.SearchTextBox)
        Me.RecordsPanel.Controls.Add(Me.ResetButton)
        Me.RecordsPanel.Controls.Add(Me.SearchButton2)
        Me.RecordsPanel.Controls.Add(Me.RefreshButton)
        Me.RecordsPanel.Controls.Add(Me.MonthComboBox)
        Me.RecordsPanel.Controls.Add(Me.YearTextBox)
        Me.RecordsPanel.Controls.Add(Me.PaperSizeComboBox)
        Me.RecordsPanel.Controls.Add(Me.TabAlignmentComboBox)
        Me.RecordsPanel.Controls.Add(Me.StartDatePicker)
        Me.RecordsPanel.Controls.Add(Me.ActiveCheckBox)
        Me.RecordsPanel.Controls.Add(Me.IncludeCheckBox)
        Me.RecordsPanel.Controls.Add(Me.PrintReceiptCheckBox)
        Me.RecordsPanel.Controls.Add(Me.chkShowNote)
        Me.RecordsPanel.Controls.Add(Me.cboArea)
        Me.RecordsPanel.Controls.Add(Me.txtRoute)
        Me.RecordsPanel.Controls.Add(Me.txtRouteName)
        Me.RecordsPanel.Controls.Add(Me.ctlExportOption)
        Me.RecordsPanel.TabItem = Me.RecordsTab
        Me.RecordsTab.AttachedControl = Me.RecordsPanel
        '
        'Report tab: the viewer
        '
        Me.ReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel.Controls.Add(Me.ReportViewer)
        Me.PreviewPanel.TabItem = Me.PreviewTab
        Me.PreviewTab.AttachedControl = Me.PreviewPanel
        '
        'TabHost
        '
        Me.TabHost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabHost.Controls.Add(Me.RecordsPanel)
        Me.TabHost.Controls.Add(Me.PreviewPanel)
        Me.TabHost.Tabs.Add(Me.RecordsTab)
        Me.TabHost.Tabs.Add(Me.PreviewTab)
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.KeyPreview = True
        Me.Controls.Add(Me.TabHost)
        Me.Controls.Add(Me.NavigationToolbar)
        Me.Controls.Add(Me.MainToolbar)
        Me.Controls.Add(Me.ToolBar)
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewPanel.ResumeLayout(False)
        Me.RecordsPanel.ResumeLayout(False)
        Me.RecordsPanel.PerformLayout()
        Me.TabHost.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
        AddHandler Me.Load, AddressOf OnFormLoad
        AddHandler Me.FormClosing, AddressOf HandleFormClosing
        AddHandler Me.KeyDown, AddressOf HandleKeyDown2
        AddHandler Me.OpenItem.Click, AddressOf ForwardClick
        AddHandler Me.SaveButton.Click, AddressOf SaveDatabaseAs
        AddHandler Me.ExportButton.Click, AddressOf SaveDatabaseWithBackup
        AddHandler Me.ExportItem2.Click, AddressOf OnImportButtonClick
        AddHandler Me.FileCloseItem.Click, AddressOf CloseDatabase
        AddHandler Me.SettingsItem.Click, AddressOf EditBillingSettings
        AddHandler Me.ClearItem.Click, AddressOf ShowBillingSettings
        AddHandler Me.HelpItem.Click, AddressOf ShowHelpTopic
        AddHandler Me.HelpButton.Click, AddressOf OpenManual
        AddHandler Me.AboutItem.Click, AddressOf ShowInfoForm
        AddHandler Me.PageInfoLabelItem.Click, AddressOf OpenWebsite
        AddHandler Me.NewItem.Click, AddressOf AddRecord
        AddHandler Me.EditItem.Click, AddressOf EditFocusedRecord
        AddHandler Me.DeleteItem.Click, AddressOf DeleteFocusedRecord
        AddHandler Me.ShowAllItem.Click, AddressOf ReloadRecords
        AddHandler Me.SaleReportItem.Click, AddressOf ShowSalesReport
        AddHandler Me.PrintBillItem.Click, AddressOf RebuildItems
        AddHandler Me.PrintAllItem.Click, AddressOf LayoutPages
        AddHandler Me.ExportItem.Click, AddressOf ExportPages
        AddHandler Me.ExportExcelItem.Click, AddressOf ExportGridToFile
        AddHandler Me.SearchButton.Click, AddressOf OnBrowseClick
        AddHandler Me.ResetButton.Click, AddressOf MoveRowUp
        AddHandler Me.SearchButton2.Click, AddressOf MoveRowDown
        AddHandler Me.RefreshButton.Click, AddressOf EditRecord
        AddHandler Me.ResultsGridView.KeyDown, AddressOf HandleEnterKey2
        AddHandler Me.ResultsGrid.KeyDown, AddressOf OnSaveKeyDown
        AddHandler Me.DatabasePathTextBox.KeyPress, AddressOf HandleKeyPress
        AddHandler Me.DatabasePathTextBox.KeyDown, AddressOf HandleEnterKey
        AddHandler Me.SearchTextBox.KeyPress, AddressOf HandleKeyPress2
        AddHandler Me.YearTextBox.KeyPress, AddressOf FilterKeyPress
        AddHandler Me.YearTextBox.KeyDown, AddressOf HandleTabKey
        AddHandler Me.StartDatePicker.KeyDown, AddressOf HandleEditKey
        AddHandler Me.PaperSizeComboBox.KeyDown, AddressOf ToggleFirstShortcut
        AddHandler Me.TabAlignmentComboBox.KeyDown, AddressOf ToggleSecondShortcut
        AddHandler Me.MonthComboBox.KeyDown, AddressOf ToggleThirdShortcut
        AddHandler Me.TabAlignmentComboBox.SelectedIndexChanged, AddressOf OnTabPositionChanged
        AddHandler Me.ActiveCheckBox.KeyDown, AddressOf OnFirstToggleKeyDown
        AddHandler Me.ActiveCheckBox.CheckedChanged, AddressOf OnFirstNoOpEvent
        AddHandler Me.IncludeCheckBox.KeyDown, AddressOf OnSecondToggleKeyDown
        AddHandler Me.IncludeCheckBox.CheckedChanged, AddressOf OnSecondNoOpEvent
        AddHandler Me.PrintReceiptCheckBox.KeyDown, AddressOf OnThirdToggleKeyDown
    End Sub
End Class
