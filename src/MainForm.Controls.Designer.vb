Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ActiveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExportItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RefreshItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ClearItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents MonthComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents SettingsItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents StartDateLabel As System.Windows.Forms.Label
    Friend WithEvents TabAlignmentComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents IncludeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SearchButton2 As System.Windows.Forms.Button
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents ResultsGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ResultsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MainToolbar As DevComponents.DotNetBar.Metro.MetroToolbar
    Friend WithEvents NewItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents OpenItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents EditItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents DeleteItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExitItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents HelpItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents AboutItem As DevComponents.DotNetBar.ButtonItem
End Class
