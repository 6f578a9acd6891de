' Defines the main window of a records-and-reports program as a designer-generated partial class
' built on a DevExpress form. It declares the form's controls: a file picker, month and year
' inputs, print options, tabbed report panels, a records grid with a toolbar and search box, menu
' commands and a status bar. Two properties expose the grid's bound table and its view to the
' report classes, which read rows from them. On construction the control fields are laid out, and
' disposal releases the shared component container before the base form tears down.
Imports DevExpress.XtraEditors
Imports System.Security.Permissions
Imports System.ComponentModel
Imports DevExpress.XtraGrid

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Container for designer-created components; it may stay Nothing when no such component
    ''' exists, which is why Dispose checks it first.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to these controls automatically, and
    ''' re-attach if a field is reassigned. The controls mix WinForms, DevComponents DotNetBar and
    ''' DevExpress grid types, so styling and events differ by library.
    ''' </summary>
    Friend WithEvents _fileNameLabel As System.Windows.Forms.Label
    Friend WithEvents _fileNameBox As System.Windows.Forms.TextBox
    Friend WithEvents _browseButton As System.Windows.Forms.Button
    Friend WithEvents _styleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents _developerItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _htmlItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _emailItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _databaseItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _statusBar As DevComponents.DotNetBar.Bar
    Friend WithEvents _statusItemOne As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _statusItemTwo As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _statusItemThree As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _monthLabel As System.Windows.Forms.Label
    Friend WithEvents _monthBox As System.Windows.Forms.ComboBox
    Friend WithEvents _yearLabel As System.Windows.Forms.Label
    Friend WithEvents _yearBox As System.Windows.Forms.TextBox
    Friend WithEvents _reportTabs As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents _reportTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _printTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _viewerTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents _viewerTab As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents _statusItemFour As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _statusItemFive As DevComponents.DotNetBar.LabelItem
    Friend WithEvents _sectionLabel As System.Windows.Forms.Label
    Friend WithEvents _titleLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents _mainAddItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _mainEditItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _mainTransferItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _mainPrintAllItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _exportCsvItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _mainExitItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _printUnitCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _mainSaveItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _mainSetupItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _mainAboutItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _tabAlignBox As System.Windows.Forms.ComboBox
    Friend WithEvents _tabAlignLabel As System.Windows.Forms.Label
    Friend WithEvents _importCsvItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _printDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _printDateLabel As System.Windows.Forms.Label
    Friend WithEvents _paperSizeBox As System.Windows.Forms.ComboBox
    Friend WithEvents _paperSizeLabel As System.Windows.Forms.Label
    Friend WithEvents _printCopyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _moveDownButton As System.Windows.Forms.Button
    Friend WithEvents _moveUpButton As System.Windows.Forms.Button
    Friend WithEvents _dataGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _listToolbar As DevComponents.DotNetBar.Metro.MetroToolbar
    Friend WithEvents _toolsMenuItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _abortItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _addItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _deleteSelectedItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _copyItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _groupByInvoiceDateItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents _searchBox As System.Windows.Forms.TextBox
    Friend WithEvents _printReceiptCheck As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Class-level Dim fields are Private and are created when the form is constructed, before the
    ''' constructor body runs InitializeComponent, so they exist before any control does.
    ''' </summary>
    Dim _currentRow As New DesignedReport
    Dim _detailForm As New SalesReport
    ''' <summary>
    ''' Folder name derived from this computer's name passed through IniUtilities.NormalizeText; it
    ''' is computed once per form instance, so renaming the machine takes effect only in a new form.
    ''' </summary>
    Dim _reportFolder As String = IniUtilities.NormalizeText(Environment.MachineName)

    ''' <summary>
    ''' The company's tax code and e-mail address as the reports read them from the main window;
    ''' nothing here sets them, so they stay empty.
    ''' </summary>
    Friend TaxCode As String
    Friend EmailAddress As String

    ''' <summary>
    ''' The records table bound to the grid, which the reports read row by row.
    ''' </summary>
    Friend ReadOnly Property BillTable As DataTable
        Get
            ' TryCast yields Nothing instead of throwing when the grid is unbound or bound to
            ' something other than a DataTable, such as a DataView, so callers must check for
            ' Nothing.
            Return TryCast(ResultsGrid.DataSource, DataTable)
        End Get
    End Property

    ''' <summary>
    ''' The records grid's view as DesignedReport reads it: as the grid view for row values, and
    ''' through Len and Mid for the book fields.
    ''' </summary>
    Friend ReadOnly Property BillRecord As Object
        Get
            ' Returned as Object, so member calls on it are resolved at run time rather than
            ' checked at compile time.
            Return ResultsGridView
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent must run before any control field is used; until then those fields are
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Marked so the debugger steps over this method instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form release its handle and controls even if disposing the
        ' container throws.
        Try
            ' disposing is False when called from the finalizer, where other managed objects may
            ' already be finalized and must not be touched.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
