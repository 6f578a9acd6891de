' Stand-in for DevExpress XtraGrid, which no package registry serves: a grid that shows its data
' source's rows on Windows Forms with their sums in a footer, and a view that answers row and
' cell questions from them.
Imports System.Collections
Imports System.Collections.Generic
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    ''' <summary>Shows the rows of DataSource in the columns of its MainView.</summary>
    Public Class GridControl
        Inherits DataGridView
        ''' <summary>The row handle of no row.</summary>
        Friend Const InvalidRowHandle As Integer = Integer.MinValue
        Private _mainView As BaseView
        ''' <summary>
        ''' The footer is one label across the grid, placed in the grid's parent and holding the
        ''' text lines of GridView.FooterText; DevExpress draws its footer inside the grid, with a
        ''' cell under each column.
        ''' </summary>
        Private ReadOnly _footer As New Label() With {.Dock = DockStyle.Bottom, .AutoSize = True, .Visible = False}
        Private _sumsStale As Boolean

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
        End Sub

        ''' <summary>A grid that is given no view makes a GridView of its own.</summary>
        Public Property MainView As BaseView
            Get
                If _mainView Is Nothing Then MainView = New GridView()
                Return _mainView
            End Get
            Set(value As BaseView)
                If _mainView Is value Then Return
                _mainView = value
                If value IsNot Nothing Then value.GridControl = Me
            End Set
        End Property

        ''' <summary>Writes the shown columns and rows as an Excel 2003 XML workbook.</summary>
        Public Sub ExportToXls(filePath As String)
            ' Writes Excel 2003 XML spreadsheet text, not the binary XLS that DevExpress writes,
            ' whatever extension filePath has; cells carry raw values typed Number or String,
            ' without the columns' display formats.
            Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
            Using writer As New System.Xml.XmlTextWriter(filePath, System.Text.Encoding.UTF8)
                writer.WriteStartDocument()
                writer.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                writer.WriteStartElement("Workbook", ss)
                writer.WriteAttributeString("xmlns", "ss", Nothing, ss)
                writer.WriteStartElement("Worksheet", ss)
                writer.WriteAttributeString("Name", ss, "Sheet1")
                writer.WriteStartElement("Table", ss)
                For Each cells As Object() In ShownTable()
                    writer.WriteStartElement("Row", ss)
                    For Each cell As Object In cells
                        writer.WriteStartElement("Cell", ss)
                        writer.WriteStartElement("Data", ss)
                        writer.WriteAttributeString("Type", ss, If(IsNumber(cell), "Number", "String"))
                        writer.WriteString(CellText(cell))
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                    Next
                    writer.WriteEndElement()
                Next
                writer.WriteEndDocument()
            End Using
        End Sub

        ''' <summary>Writes the shown columns and rows as an Office Open XML workbook of one sheet.</summary>
        Public Sub ExportToXlsx(filePath As String)
            ' One sheet of raw values, with text as inline strings and no styles or column widths,
            ' so the columns' display formats and appearances do not reach the file as they do in
            ' a DevExpress export.
            Const main As String = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
            Const package As String = "http://schemas.openxmlformats.org/package/2006/"
            Const office As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
            Dim sheet As New System.Text.StringBuilder("<worksheet xmlns=""" & main & """><sheetData>")
            For Each cells As Object() In ShownTable()
                sheet.Append("<row>")
                For Each cell As Object In cells
                    If IsNumber(cell) Then
                        sheet.Append("<c><v>").Append(CellText(cell)).Append("</v></c>")
                    Else
                        sheet.Append("<c t=""inlineStr""><is><t>").Append(System.Security.SecurityElement.Escape(CellText(cell))).Append("</t></is></c>")
                    End If
                Next
                sheet.Append("</row>")
            Next
            sheet.Append("</sheetData></worksheet>")
            Dim parts As New Dictionary(Of String, String) From {
                {"[Content_Types].xml", "<Types xmlns=""" & package & "content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
                {"_rels/.rels", "<Relationships xmlns=""" & package & "relationships""><Relationship Id=""rId1"" Type=""" & office & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
                {"xl/workbook.xml", "<workbook xmlns=""" & main & """ xmlns:r=""" & office & """><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
                {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""" & package & "relationships""><Relationship Id=""rId1"" Type=""" & office & "/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
                {"xl/worksheets/sheet1.xml", sheet.ToString()}}
            If IO.File.Exists(filePath) Then IO.File.Delete(filePath)
            Using zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(filePath, IO.Compression.ZipArchiveMode.Create)
                For Each part As KeyValuePair(Of String, String) In parts
                    Using writer As New IO.StreamWriter(zip.CreateEntry(part.Key).Open(), New System.Text.UTF8Encoding(False))
                        writer.Write("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & part.Value)
                    End Using
                Next
            End Using
        End Sub

        ''' <summary>The captions of the view's shown columns, then each row's values in them.</summary>
        Private Function ShownTable() As List(Of Object())
            Dim view As ColumnView = CType(MainView, ColumnView)
            Dim shown As List(Of GridColumn) = view.ShownColumns()
            Dim table As New List(Of Object())
            table.Add(shown.ConvertAll(Function(c) CObj(If(String.IsNullOrEmpty(c.Caption), c.FieldName, c.Caption))).ToArray())
            For handle As Integer = 0 To view.RowCount - 1
                Dim rowHandle As Integer = handle
                table.Add(shown.ConvertAll(Function(c) view.GetRowCellValue(rowHandle, c)).ToArray())
            Next
            Return table
        End Function

        Private Shared Function CellText(cell As Object) As String
            If cell Is Nothing OrElse TypeOf cell Is DBNull Then Return ""
            If IsNumber(cell) Then Return Convert.ToString(cell, Globalization.CultureInfo.InvariantCulture)
            Return cell.ToString()
        End Function

        Friend Shared Function IsNumber(value As Object) As Boolean
            If value Is Nothing Then Return False
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            Dim view As ColumnView = TryCast(MainView, ColumnView)
            If view IsNot Nothing Then view.OnDataSourceChanged()
        End Sub

        ''' <summary>The view hears a key first; one it handles goes no further.</summary>
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If _mainView IsNot Nothing Then _mainView.OnGridKeyDown(e)
            If Not e.Handled Then MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>The rows or their values changed: the footer's sums are worked out again at the next paint.</summary>
        Friend Sub SumsChanged()
            _sumsStale = True
            Invalidate()
        End Sub

        ''' <summary>
        ''' The footer stands in the grid's parent, docked under the grid: it comes right after the
        ''' grid in the parent's order, so it is docked before the grid fills the rest.
        ''' </summary>
        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent Is Nothing Then Return
            Parent.Controls.Add(_footer)
            Parent.Controls.SetChildIndex(_footer, Parent.Controls.GetChildIndex(Me) + 1)
        End Sub

        Protected Overrides Sub OnRowsAdded(e As DataGridViewRowsAddedEventArgs)
            MyBase.OnRowsAdded(e)
            SumsChanged()
        End Sub

        Protected Overrides Sub OnRowsRemoved(e As DataGridViewRowsRemovedEventArgs)
            MyBase.OnRowsRemoved(e)
            SumsChanged()
        End Sub

        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            SumsChanged()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not _sumsStale Then Return
            _sumsStale = False
            Dim view As GridView = TryCast(_mainView, GridView)
            _footer.Text = If(view Is Nothing, "", view.FooterText())
            _footer.Visible = _footer.Text <> ""
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim view As ColumnView = TryCast(_mainView, ColumnView)
            If view IsNot Nothing Then view.OnGridRowChanged(CurrentCellAddress.Y)
        End Sub
    End Class

    ''' <summary>A total of one column over all rows, shown as DisplayFormat says.</summary>
    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Public Property DisplayFormat As String = ""
    End Class

    ''' <summary>A total of one field over each group of rows.</summary>
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits CollectionBase

        Public Function Add(summaryType As SummaryItemType, fieldName As String) As GridGroupSummaryItem
            Dim item As New GridGroupSummaryItem()
            item.SummaryType = summaryType
            item.FieldName = fieldName
            List.Add(item)
            Return item
        End Function
    End Class

    Public Class GridSummaryItem
        Public Property FieldName As String = ""
        Public Property SummaryType As SummaryItemType
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    ''' <summary>One column of a view; a change to it lays out the view's grid again.</summary>
    Public Class GridColumn
        Inherits Component
        ''' <summary>
        ''' Of these two appearances only TextOptions.HAlignment reaches the grid; their colors,
        ''' fonts and word wrap are never read, though DevExpress paints cells and headers with
        ''' them.
        ''' </summary>
        Private ReadOnly _appearanceCell As New AppearanceObjectEx()
        Private ReadOnly _appearanceHeader As New AppearanceObjectEx()
        Private ReadOnly _displayFormat As New FormatInfo()
        Private _fieldName As String = ""
        Private _caption As String = ""
        Private _visibleIndex As Integer = -1
        Private _width As Integer
        Private _maxWidth As Integer
        Private _columnEdit As RepositoryItem
        Private ReadOnly _optionsColumn As New OptionsColumn()
        Private ReadOnly _summaryItem As New GridColumnSummaryItem()
        Friend View As ColumnView

        Public ReadOnly Property AppearanceCell As AppearanceObjectEx
            Get
                Return _appearanceCell
            End Get
        End Property

        Public ReadOnly Property AppearanceHeader As AppearanceObjectEx
            Get
                Return _appearanceHeader
            End Get
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Changed()
            End Set
        End Property

        ''' <summary>The editor of the column's cells; a check editor shows them as check boxes.</summary>
        Public Property ColumnEdit As RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As RepositoryItem)
                _columnEdit = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _displayFormat
            End Get
        End Property

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                Changed()
            End Set
        End Property

        ''' <summary>A hidden column has VisibleIndex -1; showing one puts it after the visible ones.</summary>
        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                If value Then
                    VisibleIndex = If(View Is Nothing, 0, View.VisibleColumnCount())
                Else
                    VisibleIndex = -1
                End If
            End Set
        End Property

        Public ReadOnly Property OptionsColumn As OptionsColumn
            Get
                Return _optionsColumn
            End Get
        End Property

        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                Return _summaryItem
            End Get
        End Property

        Friend Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                ' Friend here, while DevExpress makes VisibleIndex public and moves the other
                ' columns aside when it is set; this setter leaves their indexes unchanged, and
                ' ShownColumns orders by them as they are.
                _visibleIndex = Math.Max(-1, value)
                Changed()
            End Set
        End Property

        ''' <summary>The widest the column is laid out; 0 sets no limit.</summary>
        Public Property MaxWidth As Integer
            Get
                Return _maxWidth
            End Get
            Set(value As Integer)
                _maxWidth = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            If View IsNot Nothing Then View.LayoutColumns()
        End Sub
    End Class

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
    End Class

    Public Class GridColumnCollection
        Inherits CollectionBase
        Private ReadOnly _view As ColumnView

        Friend Sub New(view As ColumnView)
            _view = view
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As GridColumn
            Get
                Return CType(List(index), GridColumn)
            End Get
        End Property

        ''' <summary>The column bound to this field, or Nothing.</summary>
        Default Public ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                For Each column As GridColumn In List
                    If String.Equals(column.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return column
                Next
                Return Nothing
            End Get
        End Property

        ''' <summary>Adds a hidden column bound to the field.</summary>
        Public Function AddField(fieldName As String) As GridColumn
            Dim column As New GridColumn()
            column.FieldName = fieldName
            List.Add(column)
            Return column
        End Function

        Protected Overrides Sub OnInsertComplete(index As Integer, value As Object)
            CType(value, GridColumn).View = _view
            _view.LayoutColumns()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Private _grid As GridControl

        ''' <summary>Raised for a key pressed in the grid.</summary>
        Public Event KeyDown As KeyEventHandler

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                If _grid Is value Then Return
                _grid = value
                If value IsNot Nothing Then value.MainView = Me
                OnGridChanged()
            End Set
        End Property

        Protected Overridable Sub OnGridChanged()
        End Sub

        Friend Sub OnGridKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Answers from the rows of its grid's DataSource, in the order the grid shows them; a row
    ''' handle is the row's position there.
    ''' </summary>
    Public MustInherit Class ColumnView
        Inherits BaseView
        Private Const NoRow As Integer = Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Private ReadOnly _columns As GridColumnCollection
        Private _focused As Integer = NoRow
        Private _layingOut As Boolean
        Private _updates As Integer

        Protected Sub New()
            _columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return _columns
            End Get
        End Property

        ''' <summary>The grid's DataSource as it was given.</summary>
        Public ReadOnly Property DataSource As Object
            Get
                Return If(GridControl Is Nothing, Nothing, GridControl.DataSource)
            End Get
        End Property

        ''' <summary>
        ''' The setter ignores every negative handle, so the negative handles DevExpress uses for
        ''' group rows and the new-item row cannot be focused through it.
        ''' </summary>
        Public Property FocusedRowHandle As Integer
            Get
                Dim count As Integer = RowCount
                If count = 0 OrElse _focused < 0 Then Return NoRow
                Return Math.Min(_focused, count - 1)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= RowCount Then Return
                _focused = value
                ShowFocusedRow()
            End Set
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Dim rows As IList = SourceRows()
                Return If(rows Is Nothing, 0, rows.Count)
            End Get
        End Property

        ''' <summary>Holds back the grid's layout until EndUpdate.</summary>
        Public Sub BeginUpdate()
            _updates += 1
        End Sub

        Public Sub ClearSelection()
            If GridControl IsNot Nothing Then GridControl.ClearSelection()
        End Sub

        ''' <summary>Removes the row from the data source.</summary>
        Public Sub DeleteRow(rowHandle As Integer)
            Dim rows As IList = SourceRows()
            If rows Is Nothing OrElse rows.IsReadOnly OrElse rows.IsFixedSize OrElse rowHandle < 0 OrElse rowHandle >= rows.Count Then Return
            rows.RemoveAt(rowHandle)
        End Sub

        Public Sub EndUpdate()
            _updates = Math.Max(0, _updates - 1)
            LayoutColumns()
        End Sub

        ''' <summary>Focuses the grid; False when it cannot take the focus.</summary>
        Public Function Focus() As Boolean
            Return GridControl IsNot Nothing AndAlso GridControl.Focus()
        End Function

        Private Function GetRow(rowHandle As Integer) As Object
            Dim rows As IList = SourceRows()
            If rows Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= rows.Count Then Return Nothing
            Return rows(rowHandle)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim row As Object = GetRow(rowHandle)
            If row Is Nothing Then Return Nothing
            Dim field As PropertyDescriptor = ListBindingHelper.GetListItemProperties(SourceRows()).Find(fieldName, True)
            Return If(field Is Nothing, Nothing, field.GetValue(row))
        End Function

        ''' <summary>
        ''' The handle of the first row whose field equals value (numbers of different types
        ''' compare by value), or the invalid handle; each callback is then given that handle.
        ''' </summary>
        Public Function LocateByValue(fieldName As String, value As Object, ParamArray completed As OperationCompleted()) As Integer
            Dim found As Integer = NoRow
            For handle As Integer = 0 To RowCount - 1
                Dim cell As Object = GetRowCellValue(handle, fieldName)
                If SameValue(cell, value) Then
                    found = handle
                    Exit For
                End If
            Next
            If completed IsNot Nothing Then
                For Each callback As OperationCompleted In completed
                    If callback IsNot Nothing Then callback(found)
                Next
            End If
            Return found
        End Function

        ''' <summary>Lays the grid out again from the view's columns and options.</summary>
        Public Sub LayoutChanged()
            LayoutColumns()
        End Sub

        Public Sub SelectRow(rowHandle As Integer)
            Dim grid As GridControl = GridControl
            If grid IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < grid.Rows.Count Then grid.Rows(rowHandle).Selected = True
        End Sub

        Private Shared Function SameValue(cell As Object, value As Object) As Boolean
            If cell Is Nothing OrElse value Is Nothing OrElse TypeOf cell Is DBNull OrElse TypeOf value Is DBNull Then
                Return (cell Is Nothing OrElse TypeOf cell Is DBNull) AndAlso (value Is Nothing OrElse TypeOf value Is DBNull)
            End If
            If Object.Equals(cell, value) Then Return True
            If Global.DevExpress.XtraGrid.GridControl.IsNumber(cell) AndAlso Global.DevExpress.XtraGrid.GridControl.IsNumber(value) Then
                Return Convert.ToDecimal(cell) = Convert.ToDecimal(value)
            End If
            Return False
        End Function

        ''' <summary>The list behind DataSource; a DataTable gives its default view.</summary>
        Private Function SourceRows() As IList
            Dim source As Object = DataSource
            If source Is Nothing Then Return Nothing
            Return TryCast(ListBindingHelper.GetList(source, GridControl.DataMember), IList)
        End Function

        ''' <summary>The visible columns in VisibleIndex order.</summary>
        Friend Function ShownColumns() As List(Of GridColumn)
            Dim shown As New List(Of GridColumn)
            For Each column As GridColumn In _columns
                If column.Visible Then shown.Add(column)
            Next
            shown.Sort(Function(a, b) a.VisibleIndex.CompareTo(b.VisibleIndex))
            Return shown
        End Function

        Friend Function VisibleColumnCount() As Integer
            Dim count As Integer = 0
            For Each column As GridColumn In _columns
                If column.Visible Then count += 1
            Next
            Return count
        End Function

        Protected Overrides Sub OnGridChanged()
            OnDataSourceChanged()
        End Sub

        ''' <summary>A view with no columns takes one for each field of the new rows; focus goes to the first row.</summary>
        Friend Sub OnDataSourceChanged()
            Dim rows As IList = SourceRows()
            If rows IsNot Nothing AndAlso _columns.Count = 0 Then
                BeginUpdate()
                For Each field As PropertyDescriptor In ListBindingHelper.GetListItemProperties(rows)
                    Dim column As GridColumn = _columns.AddField(field.Name)
                    column.Caption = field.Name
                    column.Visible = True
                Next
                _updates -= 1
            End If
            LayoutColumns()
            _focused = If(RowCount > 0, 0, NoRow)
            ShowFocusedRow()
        End Sub

        Friend Sub OnGridRowChanged(row As Integer)
            If Not _layingOut AndAlso row >= 0 Then _focused = row
        End Sub

        ''' <summary>Gives the grid one column for each visible GridColumn, in VisibleIndex order.</summary>
        Friend Sub LayoutColumns()
            Dim grid As GridControl = GridControl
            If grid Is Nothing OrElse _updates > 0 Then Return
            _layingOut = True
            Try
                grid.Columns.Clear()
                For Each column As GridColumn In ShownColumns()
                    Dim gridColumn As DataGridViewColumn
                    If TypeOf column.ColumnEdit Is RepositoryItemCheckEdit Then
                        gridColumn = New DataGridViewCheckBoxColumn()
                    Else
                        gridColumn = New DataGridViewTextBoxColumn()
                    End If
                    gridColumn.DataPropertyName = column.FieldName
                    gridColumn.HeaderText = If(String.IsNullOrEmpty(column.Caption), column.FieldName, column.Caption)
                    If column.Width > 0 Then gridColumn.Width = column.Width
                    ' Only the width set at layout is capped: a DataGridView column has no
                    ' maximum, so the user can still drag it wider, which DevExpress's MaxWidth
                    ' prevents.
                    If column.MaxWidth > 0 AndAlso gridColumn.Width > column.MaxWidth Then gridColumn.Width = column.MaxWidth
                    ' The FormatString is applied whatever DisplayFormat.FormatType says; in
                    ' DevExpress a FormatType of None leaves FormatString unused, so a column with
                    ' only a FormatString shows formatted values here and raw ones there.
                    gridColumn.DefaultCellStyle.Format = BareFormat(column.DisplayFormat.FormatString)
                    gridColumn.DefaultCellStyle.Alignment = Alignment(column.AppearanceCell.TextOptions.HAlignment)
                    gridColumn.HeaderCell.Style.Alignment = Alignment(column.AppearanceHeader.TextOptions.HAlignment)
                    gridColumn.ReadOnly = Not column.OptionsColumn.AllowEdit
                    grid.Columns.Add(gridColumn)
                Next
                ApplyLook(grid)
            Finally
                _layingOut = False
            End Try
            ShowFocusedRow()
        End Sub

        ''' <summary>Puts the view's own options on the grid.</summary>
        Protected Overridable Sub ApplyLook(grid As GridControl)
        End Sub

        Private Shared Function Alignment(value As HorzAlignment) As DataGridViewContentAlignment
            Select Case value
                Case HorzAlignment.Near : Return DataGridViewContentAlignment.MiddleLeft
                Case HorzAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return DataGridViewContentAlignment.MiddleRight
            End Select
            Return DataGridViewContentAlignment.NotSet
        End Function

        ''' <summary>"{0:n2}" gives "n2": the grid takes the format alone.</summary>
        Private Shared Function BareFormat(format As String) As String
            If String.IsNullOrEmpty(format) Then Return ""
            If format.StartsWith("{0:") AndAlso format.EndsWith("}") Then Return format.Substring(3, format.Length - 4)
            Return format
        End Function

        Private Sub ShowFocusedRow()
            Dim grid As GridControl = GridControl
            If grid Is Nothing OrElse _focused < 0 OrElse _focused >= grid.Rows.Count OrElse grid.Columns.Count = 0 Then Return
            _layingOut = True
            Try
                grid.CurrentCell = grid.Rows(_focused).Cells(0)
            Finally
                _layingOut = False
            End Try
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
    End Enum

    Public Enum DrawFocusRectStyle
        None
        CellFocus
    End Enum

    Public Class GridOptionsBehavior
        ''' <summary>Only True gives the grid a row for new records.</summary>
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property Editable As Boolean = True
        ''' <summary>
        ''' Never read; the DataGridView's own edit mode decides which mouse action opens a cell's
        ''' editor, not this setting as in DevExpress.
        ''' </summary>
        Public Property EditorShowMode As EditorShowMode
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
    End Class

    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        ''' <summary>
        ''' Never read, as the grid has no groups; in DevExpress it decides when group footers
        ''' appear.
        ''' </summary>
        Public Property GroupFooterShowMode As GroupFooterShowMode
        Public Property ShowFooter As Boolean
        ''' <summary>
        ''' Never read, so no group panel appears even at its default of True; in DevExpress it
        ''' shows the panel above the headers where columns are dragged to group the rows.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    ''' <summary>A view of rows and columns; its options reach the grid when the grid is laid out.</summary>
    Public Class GridView
        Inherits ColumnView
        Private ReadOnly _appearance As New GridViewAppearances()
        Private ReadOnly _groupSummary As New GridGroupSummaryItemCollection()
        Private ReadOnly _optionsBehavior As New GridOptionsBehavior()
        Private ReadOnly _optionsSelection As New GridOptionsSelection()
        Private ReadOnly _optionsView As New GridOptionsView()

        Public ReadOnly Property Appearance As GridViewAppearances
            Get
                Return _appearance
            End Get
        End Property

        Public Property ColumnPanelRowHeight As Integer

        ''' <summary>
        ''' FocusRectStyle and OptionsSelection.EnableAppearanceFocusedCell are never read; the
        ''' DataGridView draws the current cell its own way, while DevExpress uses them for the
        ''' focus rectangle and the focused cell's look.
        ''' </summary>
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus

        Public ReadOnly Property GroupSummary As GridGroupSummaryItemCollection
            Get
                Return _groupSummary
            End Get
        End Property

        Public ReadOnly Property OptionsBehavior As GridOptionsBehavior
            Get
                Return _optionsBehavior
            End Get
        End Property

        Public ReadOnly Property OptionsSelection As GridOptionsSelection
            Get
                Return _optionsSelection
            End Get
        End Property

        Public ReadOnly Property OptionsView As GridOptionsView
            Get
                Return _optionsView
            End Get
        End Property

        Public Property RowHeight As Integer

        ''' <summary>The grid does not group its rows, so every row is shown already.</summary>
        Public Sub ExpandAllGroups()
        End Sub

        ''' <summary>
        ''' The footer under the rows: a line of the group sums (all rows are one group, shown
        ''' expanded), then, with ShowFooter, a line of the column sums in their display formats.
        ''' </summary>
        Friend Function FooterText() As String
            Dim groupSums As New List(Of String)
            For Each item As GridGroupSummaryItem In _groupSummary
                If item.SummaryType = SummaryItemType.Sum Then groupSums.Add(item.FieldName & ": " & Sum(item.FieldName).ToString())
            Next
            Dim columnSums As New List(Of String)
            For Each column As GridColumn In If(_optionsView.ShowFooter, ShownColumns(), New List(Of GridColumn))
                Dim item As GridColumnSummaryItem = column.SummaryItem
                If item.SummaryType = SummaryItemType.Sum Then
                    Dim total As Decimal = Sum(If(item.FieldName = "", column.FieldName, item.FieldName))
                    columnSums.Add(If(item.DisplayFormat = "", total.ToString(), String.Format(item.DisplayFormat, total)))
                End If
            Next
            Dim lines As New List(Of String)
            If groupSums.Count > 0 Then lines.Add(String.Join("    ", groupSums))
            If columnSums.Count > 0 Then lines.Add(String.Join("    ", columnSums))
            Return String.Join(Environment.NewLine, lines)
        End Function

        ''' <summary>The sum of the field's numbers over the rows the grid shows.</summary>
        Private Function Sum(fieldName As String) As Decimal
            Dim total As Decimal = 0
            For handle As Integer = 0 To RowCount - 1
                Dim cell As Object = GetRowCellValue(handle, fieldName)
                If Global.DevExpress.XtraGrid.GridControl.IsNumber(cell) Then total += Convert.ToDecimal(cell)
            Next
            Return total
        End Function

        Protected Overrides Sub ApplyLook(grid As GridControl)
            grid.ReadOnly = _optionsBehavior.ReadOnly OrElse Not _optionsBehavior.Editable
            grid.AllowUserToAddRows = _optionsBehavior.AllowAddRows = DefaultBoolean.True
            grid.MultiSelect = _optionsSelection.MultiSelect
            If ColumnPanelRowHeight > 0 Then
                grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                grid.ColumnHeadersHeight = ColumnPanelRowHeight
            End If
            grid.AutoSizeColumnsMode = If(_optionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            grid.SelectionMode = If(_optionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            If RowHeight > 0 Then grid.RowTemplate.Height = RowHeight
            Dim rowFont As Drawing.Font = AppearanceObject.DefaultFont
            If rowFont IsNot Nothing Then grid.DefaultCellStyle.Font = rowFont
            ' HeaderPanel's Font is used whenever it is set, without checking Options.UseFont,
            ' which in DevExpress decides whether an appearance's Font is in force.
            If _appearance.HeaderPanel.Font IsNot Nothing Then grid.ColumnHeadersDefaultCellStyle.Font = _appearance.HeaderPanel.Font
            grid.RowHeadersVisible = _optionsView.ShowIndicator
            grid.SumsChanged()
            ' Row handles count from 0, so the grid's alternating rows (1, 3, ...) are the odd ones.
            If _optionsView.EnableAppearanceEvenRow AndAlso Not _appearance.EvenRow.BackColor.IsEmpty Then
                grid.RowsDefaultCellStyle.BackColor = _appearance.EvenRow.BackColor
            End If
            If _optionsView.EnableAppearanceOddRow AndAlso Not _appearance.OddRow.BackColor.IsEmpty Then
                grid.AlternatingRowsDefaultCellStyle.BackColor = _appearance.OddRow.BackColor
            End If
        End Sub
    End Class

    Public Class GridViewAppearances
        Private ReadOnly _evenRow As New AppearanceObject()
        ''' <summary>
        ''' GroupFooter and GroupRow are never read, since no group footers or group rows are drawn;
        ''' DevExpress paints those with them.
        ''' </summary>
        Private ReadOnly _groupFooter As New AppearanceObject()
        Private ReadOnly _groupRow As New AppearanceObject()
        Private ReadOnly _headerPanel As New AppearanceObject()
        Private ReadOnly _oddRow As New AppearanceObject()

        Public ReadOnly Property EvenRow As AppearanceObject
            Get
                Return _evenRow
            End Get
        End Property

        Public ReadOnly Property GroupFooter As AppearanceObject
            Get
                Return _groupFooter
            End Get
        End Property

        Public ReadOnly Property GroupRow As AppearanceObject
            Get
                Return _groupRow
            End Get
        End Property

        Public ReadOnly Property HeaderPanel As AppearanceObject
            Get
                Return _headerPanel
            End Get
        End Property

        Public ReadOnly Property OddRow As AppearanceObject
            Get
                Return _oddRow
            End Get
        End Property
    End Class

    Public Enum GroupFooterShowMode
        VisibleIfExpanded
        VisibleAlways
    End Enum
End Namespace
