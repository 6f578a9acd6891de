''' <summary>
''' Wraps single framework, Visual Basic runtime, grid, report, dialog and SQLite operations in
''' small sealed classes of shared members, so callers reach each one through a single named call.
''' Most classes forward one property read or write, constructor or method call and return its
''' result unchanged, adding no checks of their own. The Visual Basic runtime wrappers keep that
''' runtime's handling of Nothing and its 1-based positions. Several differently named members
''' simply forward to a sibling Invoke. The holder classes carry shared fields that start as Nothing
''' and are seen by every caller in the process, the only state here; the one call order the grid
''' needs is that each UpdateStarter call is matched by UpdateEnder.
''' </summary>
Friend NotInheritable Class AdapterFiller
    ''' <summary>
    ''' Fill opens the adapter's connection when it is closed and closes it again afterwards. The
    ''' result counts rows added or refreshed, so 0 means the query returned no rows, not that it
    ''' failed.
    ''' </summary>
    Friend Shared Function Invoke(adapter As System.Data.SQLite.SQLiteDataAdapter, data As DataSet) As Integer
        Return adapter.Fill(data)
    End Function
    ''' <summary>
    ''' Fills the one given table. Without a primary key on that table, a second fill appends the
    ''' rows again instead of refreshing them.
    ''' </summary>
    Friend Shared Function Invoke(adapter As System.Data.SQLite.SQLiteDataAdapter, table As DataTable) As Integer
        Return adapter.Fill(table)
    End Function
End Class
Friend NotInheritable Class AllowAddRowsSetter
    ''' <summary>
    ''' CType to an enum does no range check, so the integer has to be one of DefaultBoolean's
    ''' members.
    ''' </summary>
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsBehavior, value As Integer)
        options.AllowAddRows = CType(value, DevExpress.Utils.DefaultBoolean)
    End Sub
End Class
Friend NotInheritable Class AppearanceBackColorSetter
    Friend Shared Sub Invoke(appearance As DevExpress.Utils.AppearanceObject, value As Color)
        appearance.BackColor = value
    End Sub
End Class
Friend NotInheritable Class AppearanceFontReader
    Friend Shared Function Invoke(appearance As DevExpress.Utils.AppearanceObject) As Font
        Return appearance.Font
    End Function
End Class
Friend NotInheritable Class AppearanceFontSetter
    Friend Shared Sub Invoke(appearance As DevExpress.Utils.AppearanceObject, value As Font)
        appearance.Font = value
    End Sub
End Class
Friend NotInheritable Class ArrayLengthReader
    ''' <summary>
    ''' Length counts elements across all dimensions: a 2-by-3 array gives 6 and an empty array 0. A
    ''' Nothing array throws NullReferenceException.
    ''' </summary>
    Friend Shared Function GetLength(values As Array) As Integer
        Return values.Length
    End Function
End Class
Friend NotInheritable Class BehaviorReadOnlySetter
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsBehavior, value As Boolean)
        options.ReadOnly = value
    End Sub
End Class
Friend NotInheritable Class BitmapHeight
    Friend Shared Function Invoke(image As Image) As Integer
        Return image.Height
    End Function
End Class
''' <summary>
''' An array of the given length.
''' </summary>
Friend NotInheritable Class BoolArrayFactory
    ''' <summary>
    ''' Visual Basic array bounds are upper indices, hence length - 1. Length 5 gives indices 0 to
    ''' 4, length 0 gives an empty array, and a negative length throws. Every element starts False.
    ''' </summary>
    Friend Shared Function Create(length As Integer) As Boolean()
        Return New Boolean(length - 1) {}
    End Function
End Class
Friend NotInheritable Class BooleanConverter
    ''' <summary>
    ''' CBool maps any nonzero number to True and 0 to False, and reads "True" or "False" text.
    ''' DBNull or other text throws InvalidCastException.
    ''' </summary>
    Friend Shared Function Execute(value As Object) As Boolean
        Return CBool(value)
    End Function
End Class
''' <summary>
''' The type of the record table's two flag columns, which BuildRecordTable fills with Booleans.
''' </summary>
Friend NotInheritable Class BooleanTypeAccess
    Friend Shared Function GetTypeHandle() As RuntimeTypeHandle
        ' Type.GetTypeFromHandle turns this handle back into GetType(Boolean).
        Return GetType(Boolean).TypeHandle
    End Function
End Class
Friend NotInheritable Class BottomMarginSetter
    Friend Shared Sub Invoke(margins As DataDynamics.ActiveReports.Margins, value As Single)
        ' Takes inches, so a 2 cm margin passes through CmToInchConverter first and arrives here
        ' as about 0.787.
        margins.Bottom = value
    End Sub
End Class
Friend NotInheritable Class ButtonStateSetter
    Friend Shared Sub Invoke(item As ToolStripItem, value As Boolean)
        ' A disabled item is greyed and its Click no longer fires; it stays visible.
        item.Enabled = value
    End Sub
End Class
Friend NotInheritable Class CancelSetter
    ''' <summary>
    ''' Setting Cancel to True stops the pending action once the handler returns. A later handler of
    ''' the same event can set it back to False.
    ''' </summary>
    Friend Shared Sub Invoke(e As System.ComponentModel.CancelEventArgs, value As Boolean)
        e.Cancel = value
    End Sub
End Class
''' <summary>
''' An array of the given length.
''' </summary>
Friend NotInheritable Class CharArrayFactory
    Friend Shared Function Create(length As Integer) As Char()
        ' Uses the same length - 1 upper bound as BoolArrayFactory. Each element starts as the
        ' character with code 0, not a space.
        Return New Char(length - 1) {}
    End Function
End Class
Friend NotInheritable Class CharCodeConverter
    Friend Shared Function Run(value As Char) As Integer
        ' AscW gives the UTF-16 code unit whatever the code page, so "A" yields 65.
        Return AscW(value)
    End Function
End Class
Friend NotInheritable Class CheckedReader
    Friend Shared Function Invoke(box As CheckBox) As Boolean
        Return box.Checked
    End Function
End Class
Friend NotInheritable Class CheckedWriter
    Friend Shared Sub Invoke(box As CheckBox, value As Boolean)
        ' Assigning a different value raises CheckedChanged, so its handlers run inside this call.
        ' Assigning the current value raises nothing.
        box.Checked = value
    End Sub
End Class
''' <summary>
''' Centimetres to inches, the unit of report positions and margins.
''' </summary>
Friend NotInheritable Class CmToInchConverter
    Friend Shared Function Invoke(centimeters As Single) As Single
        ' By the inch's definition, 2.54 cm gives 1 and 1 cm about 0.3937.
        Return DataDynamics.ActiveReports.ActiveReport.CmToInch(centimeters)
    End Function
End Class
Friend NotInheritable Class ColumnCaption
    Friend Shared Sub Invoke(column As DevExpress.XtraGrid.Columns.GridColumn, caption As String)
        ' Only the header text changes; the column stays bound through its FieldName.
        column.Caption = caption
    End Sub
End Class
Friend NotInheritable Class ColumnFactory
    Friend Shared Function Run() As DevExpress.XtraGrid.Columns.GridColumn
        ' The new column belongs to no view until it is added to a column collection.
        Return New DevExpress.XtraGrid.Columns.GridColumn()
    End Function
End Class
''' <summary>
''' The column's heading as the grid shows it; AddField has already bound the column to its data
''' field, and the text given here is a display text that the forms use as captions elsewhere.
''' </summary>
Friend NotInheritable Class ColumnFieldName
    Friend Shared Sub Invoke(column As DevExpress.XtraGrid.Columns.GridColumn, caption As String)
        ' Makes the same assignment as ColumnCaption.Invoke and leaves FieldName untouched.
        column.Caption = caption
    End Sub
End Class
Friend NotInheritable Class ColumnLookup
    Friend Shared Function Invoke(columns As DevExpress.XtraGrid.Columns.GridColumnCollection, fieldName As String) As DevExpress.XtraGrid.Columns.GridColumn
        ' Looks the column up by its field name, not its caption.
        Return columns(fieldName)
    End Function
    Friend Shared Function Invoke(columns As DevExpress.XtraGrid.Columns.GridColumnCollection, index As Integer) As DevExpress.XtraGrid.Columns.GridColumn
        ' Looks the column up by its 0-based position in the collection, which also holds hidden
        ' columns.
        Return columns(index)
    End Function
End Class
Friend NotInheritable Class ColumnOptionFlagSetter
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Columns.OptionsColumn, value As Boolean)
        ' AllowEdit False stops in-place editing in this one column while the others stay
        ' editable.
        options.AllowEdit = value
    End Sub
End Class
Friend NotInheritable Class ColumnPanelRowHeightSetter
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, value As Integer)
        view.ColumnPanelRowHeight = value
    End Sub
End Class
Friend NotInheritable Class ColumnsClearer
    Friend Shared Sub Invoke(items As CollectionBase)
        ' Clear runs the collection's OnClear and OnClearComplete hooks around removing every
        ' item.
        items.Clear()
    End Sub
End Class
Friend NotInheritable Class ColumnsHelper
    Friend Shared Function Execute(table As DataTable) As DataColumnCollection
        ' Returns the table's live collection, so columns added through it change the table
        ' itself.
        Return table.Columns
    End Function
End Class
''' <summary>
''' The editor of the two flag columns: a new one for each column.
''' </summary>
Friend NotInheritable Class ColumnValueFactory
    Friend Shared Function Create() As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Return New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
    End Function
End Class
Friend NotInheritable Class CommandFactory
    Friend Shared Function Run(commandText As String, connection As System.Data.SQLite.SQLiteConnection) As System.Data.SQLite.SQLiteCommand
        ' The command is bound to the connection but nothing runs yet. The connection must be open
        ' when the command executes, and disposing the command leaves the connection open.
        Return New System.Data.SQLite.SQLiteCommand(commandText, connection)
    End Function
End Class
Friend NotInheritable Class ComponentDisposer
    Friend Shared Sub Invoke(resource As IDisposable)
        ' A Nothing resource throws NullReferenceException here.
        resource.Dispose()
    End Sub
    Friend Shared Sub Execute(resource As IDisposable)
        ' Execute is the same call under another name.
        Invoke(resource)
    End Sub
End Class
''' <summary>
''' Hands back the connection it is given, so a Using block around the result disposes that same
''' connection.
''' </summary>
Friend NotInheritable Class ConnectionFactory
    Friend Shared Function Run(connection As System.Data.SQLite.SQLiteConnection) As System.Data.SQLite.SQLiteConnection
        Return connection
    End Function
End Class
Friend NotInheritable Class ControlTextSetter
    Friend Shared Sub Invoke(target As Control, text As String)
        target.Text = text
    End Sub
End Class
Friend NotInheritable Class Converter
    Friend Shared Function [Call](format As String, arg0 As Object, arg1 As Object) As String
        ' Uses composite formatting: "{0} of {1}" with 3 and 10 gives "3 of 10". A placeholder
        ' above {1} throws FormatException, and a Nothing argument prints as empty.
        Return String.Format(format, arg0, arg1)
    End Function
End Class
Friend NotInheritable Class DataSourceReader
    Friend Shared Function Invoke(grid As DevExpress.XtraGrid.GridControl) As Object
        Return grid.DataSource
    End Function
End Class
Friend NotInheritable Class DataSourceWriter
    Friend Shared Sub Invoke(grid As DevExpress.XtraGrid.GridControl, value As Object)
        ' Assigning rebinds the grid and rebuilds its rows; Nothing unbinds it.
        grid.DataSource = value
    End Sub
End Class
Friend NotInheritable Class DateConverter
    Friend Shared Function Invoke(value As Object) As Date
        ' CDate reads text in the current culture's date order, so the same text can give
        ' different dates under other settings. DBNull throws InvalidCastException.
        Return CDate(value)
    End Function
End Class
Friend NotInheritable Class DatePartReader
    ''' <summary>
    ''' The date part alone, its time set to midnight.
    ''' </summary>
    Friend Shared Function Run(value As Date) As Date
        Return value.Date
    End Function
End Class
Friend NotInheritable Class DateTimeTypeAccess
    Friend Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(Date).TypeHandle
    End Function
End Class
Friend NotInheritable Class DateValueReader
    Friend Shared Function Invoke(picker As DateTimePicker) As Date
        ' Value always holds both date and time, even when the picker shows only the date.
        Return picker.Value
    End Function
End Class
Friend NotInheritable Class DateValueSetter
    Friend Shared Sub Invoke(picker As DateTimePicker, value As Date)
        ' A value outside MinDate to MaxDate throws ArgumentOutOfRangeException. A changed value
        ' raises ValueChanged during this call.
        picker.Value = value
    End Sub
End Class
''' <summary>
''' Visual Basic's Val: the number at the start of the text, 0 when there is none.
''' </summary>
Friend NotInheritable Class DbNullConverter
    Friend Shared Function Run(text As String) As Double
        ' Val skips spaces and stops at the first character it cannot read: "12.5 kg" gives 12.5,
        ' " 1 2" gives 12 and "abc" gives 0. It always takes a period as the decimal point,
        ' whatever the culture.
        Return Val(text)
    End Function
    Friend Shared Function Invoke(text As String) As Double
        ' Invoke is Run under another name.
        Return Run(text)
    End Function
End Class
Friend NotInheritable Class DecimalTypeAccess
    Friend Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(Decimal).TypeHandle
    End Function
End Class
''' <summary>
''' Visual Basic's Len.
''' </summary>
Friend NotInheritable Class DefaultValueHolder
    Friend Shared Function Invoke(text As String) As Integer
        ' Len of Nothing is 0, whereas TextLengthReader throws on Nothing.
        Return Len(text)
    End Function
End Class
Friend NotInheritable Class DelimitedTextSplitter
    Friend Shared Function Invoke(text As String, delimiter As String, limit As Integer, compare As CompareMethod) As String()
        ' Split keeps at most limit pieces, the last one holding the rest: "a,b,c" split on ","
        ' with limit 2 gives "a" and "b,c", and -1 means no limit. With CompareMethod.Text the
        ' delimiter matches regardless of case. An empty text gives one empty piece.
        Return Split(text, delimiter, limit, compare)
    End Function
End Class
''' <summary>
''' The field is Shared, so its one value is seen by every caller in the process.
''' </summary>
Friend NotInheritable Class DesignedReportHolder
    ''' <summary>
    ''' Nothing: MainForm's current report compares with it and is reset to it.
    ''' </summary>
    Friend Shared Report As DesignedReport
End Class
Friend NotInheritable Class DialogFileNameReader
    Friend Shared Function Invoke(dialog As FileDialog) As String
        ' After a cancelled dialog this still holds the earlier name, so the dialog's result has
        ' to be checked before the name is used.
        Return dialog.FileName
    End Function
End Class
Friend NotInheritable Class DialogFileNameWriter
    Friend Shared Sub Invoke(dialog As FileDialog, fileName As String)
        dialog.FileName = fileName
    End Sub
End Class
Friend NotInheritable Class DialogFilterSetter
    Friend Shared Sub Invoke(dialog As FileDialog, filter As String)
        ' The filter is label and pattern pairs separated by "|", such as "Text|*.txt|All
        ' files|*.*". An odd number of parts throws ArgumentException.
        dialog.Filter = filter
    End Sub
End Class
Friend NotInheritable Class DialogOptionSetter
    Friend Shared Sub Invoke(dialog As FileDialog, value As Boolean)
        ' When True, the process's current directory is put back after the dialog closes, so
        ' relative paths used later keep their meaning.
        dialog.RestoreDirectory = value
    End Sub
End Class
Friend NotInheritable Class DialogSentinel
    ''' <summary>
    ''' Nothing in this file assigns the field, so it reads as Nothing until a caller sets it; it
    ''' holds one value for the whole process.
    ''' </summary>
    Friend Shared Value As SaveFileDialog
End Class
Friend NotInheritable Class DialogShower
    Friend Shared Function Invoke(form As Form) As DialogResult
        ' ShowDialog blocks until the form closes and then returns its DialogResult. A form shown
        ' this way is hidden rather than disposed when it closes, so the caller disposes it.
        Return form.ShowDialog()
    End Function
End Class
Friend NotInheritable Class DialogTitleSetter
    Friend Shared Sub Invoke(dialog As FileDialog, title As String)
        dialog.Title = title
    End Sub
End Class
''' <summary>
''' Nothing when the value is not IDisposable.
''' </summary>
Friend NotInheritable Class DisposableCast
    Friend Shared Function Resolve(value As Object) As IDisposable
        Return TryCast(value, IDisposable)
    End Function
End Class
Friend NotInheritable Class DisposableHolder
    ''' <summary>
    ''' This is a shared slot: whatever one caller stores here replaces what another stored.
    ''' </summary>
    Friend Shared Resource As IDisposable
End Class
Friend NotInheritable Class DocumentHolder
    ''' <summary>
    ''' Nothing: given to the viewer to clear it.
    ''' </summary>
    Friend Shared Document As DataDynamics.ActiveReports.Document.Document
End Class
Friend NotInheritable Class DoubleConverter
    Friend Shared Function Invoke(value As Object) As Double
        ' Unlike Val, CDbl reads text with the current culture's decimal separator. DBNull throws
        ' InvalidCastException.
        Return CDbl(value)
    End Function
End Class
Friend NotInheritable Class EditorShowModeSetter
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsBehavior, value As Integer)
        ' The integer is cast to the enum without a range check, as in AllowAddRowsSetter.
        options.EditorShowMode = CType(value, DevExpress.Utils.EditorShowMode)
    End Sub
End Class
Friend NotInheritable Class EnumeratorCurrent
    Friend Shared Function Invoke(enumerator As IEnumerator) As Object
        ' Current is only valid after MoveNext has returned True. Many enumerators throw
        ' InvalidOperationException before the first MoveNext or after the end.
        Return enumerator.Current
    End Function
End Class
Friend NotInheritable Class EvenRowAppearanceAccessor
    Friend Shared Function Invoke(appearances As DevExpress.XtraGrid.Views.Grid.GridViewAppearances) As DevExpress.Utils.AppearanceObject
        Return appearances.EvenRow
    End Function
End Class
Friend NotInheritable Class ExceptionMessageReader
    Friend Shared Function Invoke(ex As Exception) As String
        Return ex.Message
    End Function
End Class
Friend NotInheritable Class ExitHelper
    ''' <summary>
    ''' End stops the process at once: pending Finally blocks and FormClosing handlers do not run,
    ''' and objects are not disposed.
    ''' </summary>
    Friend Shared Sub Run()
        End
    End Sub
End Class
Friend NotInheritable Class FieldColumnAdder
    Friend Shared Function Invoke(columns As DevExpress.XtraGrid.Columns.GridColumnCollection, fieldName As String) As DevExpress.XtraGrid.Columns.GridColumn
        ' Creates a column bound to fieldName and adds it to this collection in one step. The new
        ' column is returned so its caption and options can be set.
        Return columns.AddField(fieldName)
    End Function
End Class
Friend NotInheritable Class FieldNameReader
    Friend Shared Function Invoke(column As DevExpress.XtraGrid.Columns.GridColumn) As String
        Return column.FieldName
    End Function
End Class
Friend NotInheritable Class FloorCalculator
    Friend Shared Function Run(value As Double) As Double
        ' Rounds toward negative infinity, so 2.7 gives 2 and -2.3 gives -3; the result stays a
        ' Double.
        Return Math.Floor(value)
    End Function
End Class
Friend NotInheritable Class FocusedRowReader
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As Integer
        ' The result is a row handle, not a list index; group rows have negative handles.
        Return view.FocusedRowHandle
    End Function
End Class
Friend NotInheritable Class FocusedRowWriter
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer)
        ' Takes a row handle in the form FocusedRowReader returns. Setting it moves the focus and
        ' raises the view's focused-row events.
        view.FocusedRowHandle = rowHandle
    End Sub
End Class
Friend NotInheritable Class FocusRectStyleSetter
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, value As Integer)
        ' The integer is cast to the enum without a range check.
        view.FocusRectStyle = CType(value, DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle)
    End Sub
End Class
Friend NotInheritable Class FolderPathSetter
    Friend Shared Sub Invoke(dialog As FolderBrowserDialog, path As String)
        dialog.SelectedPath = path
    End Sub
End Class
''' <summary>
''' A font of the given family, size and style.
''' </summary>
Friend NotInheritable Class FontFactory
    ''' <summary>
    ''' The integer is cast to FontStyle flags, so 1 is Bold, 2 Italic and 3 both. emSize is in
    ''' points, and a size of 0 or less throws ArgumentException. Each Font holds a GDI+ handle
    ''' until it is disposed.
    ''' </summary>
    Friend Shared Function Create(familyName As String, emSize As Single, style As Integer) As Font
        Return New Font(familyName, emSize, CType(style, FontStyle))
    End Function
    Friend Shared Function Create(familyName As String, emSize As Single) As Font
        ' Gives regular style, with the size in points.
        Return New Font(familyName, emSize)
    End Function
    Friend Shared Function Create(familyName As String, emSize As Single, style As FontStyle, unit As GraphicsUnit, gdiCharSet As Byte) As Font
        ' Here the caller picks the unit, so emSize 12 with GraphicsUnit.Pixel means 12 pixels
        ' rather than points.
        Return New Font(familyName, emSize, style, unit, gdiCharSet)
    End Function
End Class
Friend NotInheritable Class FormatHelper
    Friend Shared Function Invoke(value As Object, style As String) As String
        ' Format applies a numeric, date or named style: 1234.5 with "#,##0.00" gives "1,234.50"
        ' under a culture that uses those separators.
        Return Format(value, style)
    End Function
    Friend Shared Function Run(value As Object, style As String) As String
        ' Run forwards to Invoke.
        Return Invoke(value, style)
    End Function
End Class
Friend NotInheritable Class FormatStringSetter
    Friend Shared Sub Invoke(format As DevExpress.Utils.FormatInfo, formatString As String)
        format.FormatString = formatString
    End Sub
End Class
Friend NotInheritable Class FormatTypeSetter
    Friend Shared Sub Invoke(format As DevExpress.Utils.FormatInfo, value As Integer)
        ' The integer is cast to FormatType without a range check.
        format.FormatType = CType(value, DevExpress.Utils.FormatType)
    End Sub
End Class
''' <summary>
''' Visual Basic's Format.
''' </summary>
Friend NotInheritable Class FormRefresher
    Friend Shared Sub Invoke(form As Form)
        ' Refresh invalidates the form and its child controls and repaints them at once, without
        ' waiting for the message loop.
        form.Refresh()
    End Sub
End Class
Friend NotInheritable Class GraphicsFactory
    Friend Shared Function Run(image As Image) As Graphics
        ' The Graphics draws into the image and has to be disposed after use. An image with an
        ' indexed pixel format throws an exception here.
        Return Graphics.FromImage(image)
    End Function
End Class
Friend NotInheritable Class GridViewCaster
    Friend Shared Function ToGridView(view As Object) As DevExpress.XtraGrid.Views.Grid.GridView
        ' Throws InvalidCastException when the view is a different kind of view; Nothing passes
        ' through as Nothing.
        Return CType(view, DevExpress.XtraGrid.Views.Grid.GridView)
    End Function
End Class
Friend NotInheritable Class GroupFooterAppearanceAccessor
    Friend Shared Function Invoke(appearances As DevExpress.XtraGrid.Views.Grid.GridViewAppearances) As DevExpress.Utils.AppearanceObject
        Return appearances.GroupFooter
    End Function
End Class
Friend NotInheritable Class GroupFooterShowModeSetter
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsView, value As DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode)
        options.GroupFooterShowMode = value
    End Sub
End Class
Friend NotInheritable Class GroupRowAppearanceAccessor
    Friend Shared Function Invoke(appearances As DevExpress.XtraGrid.Views.Grid.GridViewAppearances) As DevExpress.Utils.AppearanceObject
        Return appearances.GroupRow
    End Function
End Class
Friend NotInheritable Class GroupsExpander
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView)
        ' Opens every group row, nested ones included.
        view.ExpandAllGroups()
    End Sub
End Class
Friend NotInheritable Class GroupSummaryAccessor
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.GridGroupSummaryItemCollection
        Return view.GroupSummary
    End Function
End Class
Friend NotInheritable Class GroupSummaryAdder
    Friend Shared Function Invoke(summaries As DevExpress.XtraGrid.GridGroupSummaryItemCollection, summaryType As DevExpress.Data.SummaryItemType, fieldName As String) As DevExpress.XtraGrid.GridGroupSummaryItem
        ' Add returns the base summary item type, so the cast is needed to get the group item. The
        ' summary of the given type, such as Sum, is computed per group over fieldName.
        Return CType(summaries.Add(summaryType, fieldName), DevExpress.XtraGrid.GridGroupSummaryItem)
    End Function
End Class
Friend NotInheritable Class GroupValue
    Friend Shared Function Invoke(group As System.Text.RegularExpressions.Group) As String
        ' A group that took no part in the match has an empty Value, so only its Success tells it
        ' apart from an empty capture.
        Return group.Value
    End Function
End Class
''' <summary>
''' RuntimeHelpers.GetObjectValue: a boxed value type comes back as a copy, anything else as it is.
''' </summary>
Friend NotInheritable Class HandlerOwnerResolver
    Friend Shared Function Invoke(value As Object) As Object
        Return System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(value)
    End Function
    Friend Shared Function Run(value As Object) As Object
        ' Run forwards to Invoke.
        Return Invoke(value)
    End Function
    Friend Shared Function Execute(value As Object) As Object
        ' Execute forwards to Invoke.
        Return Invoke(value)
    End Function
End Class
Friend NotInheritable Class ImageSaver
    Friend Shared Sub Invoke(image As Image, fileName As String, format As System.Drawing.Imaging.ImageFormat)
        ' Writes the file in the given format whatever its extension, replacing any file of that
        ' name.
        image.Save(fileName, format)
    End Sub
End Class
Friend NotInheritable Class Index
    Friend Shared Sub Invoke(items As ComboBox.ObjectCollection)
        ' Clearing the items also clears the selection, so SelectedIndex reads -1 afterwards.
        items.Clear()
    End Sub
End Class
Friend NotInheritable Class IntegerConverter
    Friend Shared Function Invoke(value As Object) As Integer
        ' CInt rounds halves to even, so 2.5 gives 2 and 3.5 gives 4. Nothing gives 0, DBNull
        ' throws InvalidCastException, and values beyond the Integer range throw
        ' OverflowException.
        Return CInt(value)
    End Function
End Class
Friend NotInheritable Class IntTypeAccess
    Friend Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(Integer).TypeHandle
    End Function
End Class
Friend NotInheritable Class ItemArrayConverter
    Friend Shared Function Cast(value As Object) As Object()
        ' Array covariance lets a String() pass as Object(), but an Integer() or other value-type
        ' array throws InvalidCastException.
        Return CType(value, Object())
    End Function
End Class
''' <summary>
''' Runs the report, so that its document holds its pages.
''' </summary>
Friend NotInheritable Class ItemList
    Friend Shared Sub Invoke(report As DataDynamics.ActiveReports.ActiveReport)
        report.Run()
    End Sub
End Class
Friend NotInheritable Class KeyCharReader
    Friend Shared Function Invoke(e As KeyPressEventArgs) As Char
        ' Gives the character typed, after the keyboard layout and Shift have been applied.
        Return e.KeyChar
    End Function
End Class
Friend NotInheritable Class KeyEventReader
    Friend Shared Function Invoke(e As KeyEventArgs) As Keys
        ' KeyCode is the key alone; the Shift, Ctrl and Alt flags stay in Modifiers.
        Return e.KeyCode
    End Function
    Friend Shared Function ReadKeyCode(e As KeyEventArgs) As Keys
        ' ReadKeyCode forwards to Invoke.
        Return Invoke(e)
    End Function
End Class
Friend NotInheritable Class Ledger
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsBehavior, value As Boolean)
        ' With Editable False, in-place editors open in no column, whatever each column's
        ' AllowEdit says.
        options.Editable = value
    End Sub
End Class
Friend NotInheritable Class LeftMarginSetter
    Friend Shared Sub Invoke(margins As DataDynamics.ActiveReports.Margins, value As Single)
        ' Takes inches, like the other margin setters.
        margins.Left = value
    End Sub
End Class
''' <summary>
''' Visual Basic's LTrim.
''' </summary>
Friend NotInheritable Class LeftTrimmer
    Friend Shared Function Run(text As String) As String
        ' LTrim removes leading spaces only, not tabs or line breaks; Nothing gives an empty
        ' string.
        Return LTrim(text)
    End Function
End Class
Friend NotInheritable Class LineReader
    Friend Shared Function Invoke(reader As System.IO.StreamReader) As String
        ' ReadLine strips the line break and returns Nothing at the end of the stream.
        Return reader.ReadLine()
    End Function
End Class
Friend NotInheritable Class LongConverter
    Friend Shared Function Run(value As String) As Long
        ' CLng reads text by the current culture and rounds halves to even, so "2.5" gives 2. Text
        ' that is not a number throws InvalidCastException, and values out of range throw
        ' OverflowException.
        Return CLng(value)
    End Function
End Class
Friend NotInheritable Class LongTextConverter
    Friend Shared Function Invoke(value As Long) As String
        Return CStr(value)
    End Function
End Class
Friend NotInheritable Class Mapper
    Friend Shared Function Run(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
        ' Returns the button the user chose; defaultButton sets which button Enter presses at
        ' first.
        Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
    End Function
End Class
Friend NotInheritable Class MatchGroups
    Friend Shared Function Invoke(match As System.Text.RegularExpressions.Match) As System.Text.RegularExpressions.GroupCollection
        ' Groups(0) is the whole match, and numbered and named groups follow it.
        Return match.Groups
    End Function
End Class
Friend NotInheritable Class MatchHolder
    ''' <summary>
    ''' A shared slot that is Nothing until a caller stores a match in it.
    ''' </summary>
    Friend Shared Resource As System.Text.RegularExpressions.Match
End Class
Friend NotInheritable Class MatchSuccess
    Friend Shared Function Invoke(match As System.Text.RegularExpressions.Match) As Boolean
        Return match.Success
    End Function
End Class
Friend NotInheritable Class MessageBoxes
    Friend Shared Function Run(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        ' Returns the button the user chose; Execute forwards here.
        Return MessageBox.Show(text, caption, buttons, icon)
    End Function
    Friend Shared Function Execute(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Return Run(text, caption, buttons, icon)
    End Function
End Class
Friend NotInheritable Class MessageBoxPresenter
    Friend Shared Function Invoke(text As String) As DialogResult
        ' Shows only an OK button.
        Return MessageBox.Show(text)
    End Function
End Class
''' <summary>
''' The date's month: the position in the twelve-item list of MainForm and the month index that
''' LoadSettings keeps, each less its offset.
''' </summary>
Friend NotInheritable Class MonthReader
    Friend Shared Function Invoke(value As Date) As Integer
        ' Month gives 1 for January up to 12 for December.
        Return Month(value)
    End Function
End Class
Friend NotInheritable Class NewRowFactory
    Friend Shared Function Invoke(table As DataTable) As DataRow
        ' The new row has the table's columns and default values but stays detached until it is
        ' added to the table's Rows.
        Return table.NewRow()
    End Function
End Class
Friend NotInheritable Class NowReader
    Friend Shared Function Invoke() As Date
        ' Gives local time including the time of day; DatePartReader drops the time.
        Return Date.Now
    End Function
End Class
''' <summary>
''' An array of the given length.
''' </summary>
Friend NotInheritable Class ObjectArrayFactory
    Friend Shared Function Create(length As Integer) As Object()
        ' Elements start as Nothing.
        Return New Object(length - 1) {}
    End Function
End Class
Friend NotInheritable Class ObjectTextConverter
    Friend Shared Function Invoke(value As Object) As String
        ' CStr returns Nothing for Nothing, throws InvalidCastException for DBNull, and writes
        ' Booleans as "True" or "False".
        Return CStr(value)
    End Function
    Friend Shared Function Execute(value As Object) As String
        ' Execute forwards to Invoke.
        Return Invoke(value)
    End Function
End Class
Friend NotInheritable Class OddRowAppearanceAccessor
    Friend Shared Function Invoke(appearance As DevExpress.XtraGrid.Views.Grid.GridViewAppearances) As DevExpress.Utils.AppearanceObject
        Return appearance.OddRow
    End Function
End Class
Friend NotInheritable Class OperationCompletedArrayFactory
    Friend Shared Function Create(length As Integer) As DevExpress.Data.OperationCompleted()
        ' Uses the same length - 1 upper bound as the other array factories; elements start as
        ' Nothing.
        Return New DevExpress.Data.OperationCompleted(length - 1) {}
    End Function
End Class
Friend NotInheritable Class Outline
    Friend Shared Function Invoke(text As String, start As Integer, length As Integer) As String
        ' Mid counts from 1, so "abcdef" with start 2 and length 3 gives "bcd". A start past the
        ' end gives an empty string, a start below 1 throws ArgumentException, and a length past
        ' the end stops at the last character.
        Return Mid(text, start, length)
    End Function
End Class
Friend NotInheritable Class PageRenderer
    Friend Shared Sub Invoke(page As DataDynamics.ActiveReports.Document.Page, graphics As Graphics, bounds As RectangleF)
        ' Draws the rendered page scaled into bounds on the given Graphics, such as one that
        ' GraphicsFactory made over an image.
        page.Draw(graphics, bounds)
    End Sub
End Class
Friend NotInheritable Class PaperWidthSetter
    Friend Shared Sub Invoke(settings As DataDynamics.ActiveReports.PageSettings, value As Single)
        settings.PaperWidth = value
    End Sub
End Class
Friend NotInheritable Class ParameterAdder
    Friend Shared Function Invoke(parameters As System.Data.SQLite.SQLiteParameterCollection, name As String, value As Object) As System.Data.SQLite.SQLiteParameter
        ' AddWithValue infers the parameter's database type from the value's .NET type. The name
        ' has to match the placeholder in the command text, such as "@id".
        Return parameters.AddWithValue(name, value)
    End Function
End Class
''' <summary>
''' Visual Basic's Trim.
''' </summary>
Friend NotInheritable Class Parser
    Friend Shared Function Invoke(text As String) As String
        ' Trim removes spaces at both ends, not tabs or line breaks; Nothing gives an empty
        ' string.
        Return Trim(text)
    End Function
    Friend Shared Function Parse(text As String) As String
        ' Parse forwards to Invoke.
        Return Invoke(text)
    End Function
    Friend Shared Function Execute(text As String) As String
        ' Execute forwards to Invoke.
        Return Invoke(text)
    End Function
End Class
Friend NotInheritable Class PictureBackColorProvider
    Friend Shared Function Create() As Color
        ' Transparent, so whatever lies beneath shows through.
        Return Color.Transparent
    End Function
End Class
Friend NotInheritable Class PictureImageSetter
    Friend Shared Sub Invoke(picture As DataDynamics.ActiveReports.Picture, image As Image)
        picture.Image = image
    End Sub
End Class
Friend NotInheritable Class PngFormatProvider
    Friend Shared Function Run() As System.Drawing.Imaging.ImageFormat
        Return System.Drawing.Imaging.ImageFormat.Png
    End Function
End Class
Friend NotInheritable Class ProductNameReader
    Friend Shared Function Run() As String
        Return Application.ProductName
    End Function
End Class
Friend NotInheritable Class ReaderCloser
    Friend Shared Sub Invoke(reader As System.IO.StreamReader)
        ' Closing the reader also closes the stream beneath it.
        reader.Close()
    End Sub
End Class
Friend NotInheritable Class ReaderHost
    ''' <summary>
    ''' A shared slot that is Nothing until a caller stores a reader in it.
    ''' </summary>
    Friend Shared DataReader As System.Data.SQLite.SQLiteDataReader
End Class
Friend NotInheritable Class ReadOnlyForeColorProvider
    Friend Shared Function Run() As Color
        Return Color.Blue
    End Function
End Class
Friend NotInheritable Class ReadOnlySetter
    Friend Shared Sub Invoke(box As TextBoxBase, value As Boolean)
        ' A read-only box still lets its text be selected and copied, and code can still change
        ' Text.
        box.ReadOnly = value
    End Sub
End Class
Friend NotInheritable Class RectangleFiller
    Friend Shared Sub Invoke(graphics As Graphics, brush As Brush, x As Integer, y As Integer, width As Integer, height As Integer)
        ' Takes integer coordinates and sizes in the Graphics object's current page units.
        graphics.FillRectangle(brush, x, y, width, height)
    End Sub
End Class
Friend NotInheritable Class RegexMatcher
    Friend Shared Function Invoke(pattern As System.Text.RegularExpressions.Regex, text As String) As System.Text.RegularExpressions.Match
        ' A failed match comes back as a Match whose Success is False rather than as Nothing, so
        ' MatchSuccess, not a Nothing check, tells whether the pattern matched.
        Return pattern.Match(text)
    End Function
End Class
Friend NotInheritable Class ReportControlLeftSetter
    ''' <summary>
    ''' Moves the control to the given left edge, in inches.
    ''' </summary>
    Friend Shared Sub Invoke(control As DataDynamics.ActiveReports.ARControl, value As Single)
        control.Left = value
    End Sub
End Class
Friend NotInheritable Class ReportControlVisibleSetter
    Friend Shared Sub Invoke(control As DataDynamics.ActiveReports.ARControl, value As Boolean)
        control.Visible = value
    End Sub
End Class
Friend NotInheritable Class Reporter
    Friend Shared Sub Invoke(e As KeyEventArgs, value As Boolean)
        ' Handled True marks the key as dealt with, so the control skips its own default
        ' processing of it.
        e.Handled = value
    End Sub
    Friend Shared Sub SetHandled(e As KeyEventArgs, value As Boolean)
        ' SetHandled forwards to Invoke.
        Invoke(e, value)
    End Sub
End Class
Friend NotInheritable Class ReportTextReader
    Friend Shared Function Apply(box As DataDynamics.ActiveReports.TextBox) As String
        Return box.Text
    End Function
End Class
Friend NotInheritable Class ReportTextSetter
    Friend Shared Sub Invoke(target As DataDynamics.ActiveReports.Label, value As String)
        target.Text = value
    End Sub
End Class
Friend NotInheritable Class RightMarginSetter
    Friend Shared Sub Invoke(margins As DataDynamics.ActiveReports.Margins, value As Single)
        ' Takes inches, like the other margin setters.
        margins.Right = value
    End Sub
End Class
''' <summary>
''' Visual Basic's Right.
''' </summary>
Friend NotInheritable Class RightSlicer
    Friend Shared Function Invoke(text As String, length As Integer) As String
        ' Right("abcdef", 2) gives "ef". A length beyond the text returns the whole text, and a
        ' negative length throws ArgumentException.
        Return Right(text, length)
    End Function
End Class
''' <summary>
''' Visual Basic's RTrim.
''' </summary>
Friend NotInheritable Class RightTrimmer
    Friend Shared Function Invoke(text As String) As String
        ' RTrim removes trailing spaces only.
        Return RTrim(text)
    End Function
End Class
Friend NotInheritable Class RowCellValueReader
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer, column As DevExpress.XtraGrid.Columns.GridColumn) As Object
        ' The handle is a view row handle, as FocusedRowReader returns, not an index into the data
        ' source.
        Return view.GetRowCellValue(rowHandle, column)
    End Function
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer, fieldName As String) As Object
        ' Looks the cell up by field name instead of by column object.
        Return view.GetRowCellValue(rowHandle, fieldName)
    End Function
End Class
Friend NotInheritable Class RowCountReader
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As Integer
        Return view.RowCount
    End Function
End Class
Friend NotInheritable Class RowDeleter
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer)
        ' DeleteRow removes the row that the handle points to from the bound data source.
        view.DeleteRow(rowHandle)
    End Sub
End Class
Friend NotInheritable Class RowHeightSetter
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, value As Integer)
        view.RowHeight = value
    End Sub
End Class
Friend NotInheritable Class RowLocator
    ''' <summary>
    ''' Row handle of the first row whose fieldName cell equals value, or a negative handle when
    ''' none does.
    ''' </summary>
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, fieldName As String, value As Object, completed As DevExpress.Data.OperationCompleted()) As Integer
        Return view.LocateByValue(fieldName, value, completed)
    End Function
End Class
Friend NotInheritable Class RowSelector
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer)
        view.SelectRow(rowHandle)
    End Sub
End Class
Friend NotInheritable Class SelectedIndexReader
    Friend Shared Function Invoke(box As ComboBox) As Integer
        ' Returns -1 when nothing is selected.
        Return box.SelectedIndex
    End Function
End Class
Friend NotInheritable Class SelectedIndexWriter
    Friend Shared Sub Invoke(box As ComboBox, index As Integer)
        ' -1 clears the selection, and any other index outside the items throws
        ' ArgumentOutOfRangeException. A change raises SelectedIndexChanged during this call.
        box.SelectedIndex = index
    End Sub
End Class
Friend NotInheritable Class SelectedTabSetter
    Friend Shared Sub Invoke(tabs As DevComponents.DotNetBar.SuperTabControl, tab As DevComponents.DotNetBar.SuperTabItem)
        tabs.SelectedTab = tab
    End Sub
End Class
Friend NotInheritable Class SelectionFlagSetter
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsSelection, value As Boolean)
        ' When False, the focused cell is drawn like the rest of the focused row.
        options.EnableAppearanceFocusedCell = value
    End Sub
End Class
Friend NotInheritable Class SelectionOptionsAccessor
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Views.Grid.GridOptionsSelection
        Return view.OptionsSelection
    End Function
End Class
Friend NotInheritable Class ShowFooterSetter
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsView, value As Boolean)
        ' ShowFooter shows the view footer, the row in which column summaries appear.
        options.ShowFooter = value
    End Sub
End Class
Friend NotInheritable Class ShowGroupPanelSetter
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsView, value As Boolean)
        options.ShowGroupPanel = value
    End Sub
End Class
Friend NotInheritable Class SQLiteConnectionHolder
    ''' <summary>
    ''' A shared connection slot that is Nothing until a caller sets it; every caller sees the same
    ''' connection.
    ''' </summary>
    Friend Shared SqlConnection As System.Data.SQLite.SQLiteConnection
End Class
Friend NotInheritable Class StateHolder
    ''' <summary>
    ''' Typed as Object, so a reader has to cast the payload back to the type that was stored.
    ''' </summary>
    Friend Shared Payload As Object
End Class
Friend NotInheritable Class StreamEnd
    Friend Shared Function Invoke(reader As System.IO.StreamReader) As Boolean
        ' EndOfStream is True once no characters remain, the same point at which LineReader's
        ' ReadLine returns Nothing.
        Return reader.EndOfStream
    End Function
End Class
''' <summary>
''' An array of the given length.
''' </summary>
Friend NotInheritable Class StringArrayFactory
    Friend Shared Function Create(length As Integer) As String()
        ' Elements start as Nothing, not as empty strings.
        Return New String(length - 1) {}
    End Function
End Class
Friend NotInheritable Class StringArrayHolder
    ''' <summary>
    ''' A shared slot for one array of names, Nothing until a caller assigns it.
    ''' </summary>
    Friend Shared Names As String()
End Class
Friend NotInheritable Class StringConcat
    Friend Shared Function Invoke(first As String, second As String) As String
        ' String.Concat treats Nothing as empty, so "a" joined with Nothing gives "a".
        Return String.Concat(first, second)
    End Function
    ''' <summary>
    ''' Evaluate, Execute and Run all forward to the two-string Invoke.
    ''' </summary>
    Friend Shared Function Evaluate(first As String, second As String) As String
        Return Invoke(first, second)
    End Function
    Friend Shared Function Execute(first As String, second As String) As String
        Return Invoke(first, second)
    End Function
    Friend Shared Function Run(first As String, second As String) As String
        Return Invoke(first, second)
    End Function
    Friend Shared Function Invoke(parts As String()) As String
        ' Joins the elements in order and counts Nothing elements as empty. A Nothing array throws
        ' ArgumentNullException.
        Return String.Concat(parts)
    End Function
    Friend Shared Function Invoke(first As String, second As String, third As String) As String
        Return String.Concat(first, second, third)
    End Function
End Class
Friend NotInheritable Class StringSplitter
    Friend Shared Function Run(text As String, separators As Char()) As String()
        ' Keeps empty pieces: "a,,b" split on "," gives "a", "" and "b". An empty separator array
        ' splits on white space.
        Return text.Split(separators)
    End Function
End Class
Friend NotInheritable Class StringTypeAccess
    Friend Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(String).TypeHandle
    End Function
End Class
Friend NotInheritable Class SummaryDisplayFormatSetter
    Friend Shared Sub Invoke(item As DevExpress.XtraGrid.GridColumnSummaryItem, format As String)
        ' DisplayFormat is a composite format string, so "Sum={0:n2}" shows a sum of 1234.5 as
        ' "Sum=1,234.50" under a culture that uses those separators.
        item.DisplayFormat = format
    End Sub
End Class
Friend NotInheritable Class TableContains
    Friend Shared Function Invoke(table As Hashtable, key As Object) As Boolean
        ' A Nothing key throws ArgumentNullException.
        Return table.ContainsKey(key)
    End Function
End Class
Friend NotInheritable Class TableConverter
    Friend Shared Function Cast(value As Object) As DataTable
        ' Throws InvalidCastException for anything but a DataTable; Nothing passes through.
        Return CType(value, DataTable)
    End Function
End Class
Friend NotInheritable Class TableHolder
    ''' <summary>
    ''' A shared slot for one table, Nothing until a caller assigns it.
    ''' </summary>
    Friend Shared Table As DataTable
End Class
Friend NotInheritable Class TableSelector
    Friend Shared Function Invoke(tables As DataTableCollection, index As Integer) As DataTable
        ' The index is 0-based, and an index outside the collection throws
        ' IndexOutOfRangeException.
        Return tables(index)
    End Function
End Class
Friend NotInheritable Class TablesReader
    Friend Shared Function Invoke(data As DataSet) As DataTableCollection
        Return data.Tables
    End Function
End Class
''' <summary>
''' Visual Basic's string comparison: 0 when equal, -1 or 1 otherwise.
''' </summary>
Friend NotInheritable Class TextComparer
    Friend Shared Function Invoke(left As String, right As String, textCompare As Boolean) As Integer
        ' With textCompare True the current culture decides and case is ignored, so "abc" and
        ' "ABC" give 0. With False the character codes decide, so those two differ. Nothing counts
        ' as an empty string either way.
        Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(left, right, textCompare)
    End Function
End Class
Friend NotInheritable Class TextLengthReader
    Friend Shared Function Invoke(text As String) As Integer
        ' Throws NullReferenceException for Nothing, unlike DefaultValueHolder.
        Return text.Length
    End Function
End Class
Friend NotInheritable Class TextSlicer
    Friend Shared Function Invoke(text As String, startIndex As Integer, length As Integer) As String
        ' Adding 1 turns the 0-based start into Mid's 1-based one: startIndex 1 and length 3 on
        ' "abcdef" give "bcd", the same as Outline with start 2.
        Return Mid(text, startIndex + 1, length)
    End Function
End Class
''' <summary>
''' Visual Basic's Trim.
''' </summary>
Friend NotInheritable Class TextTrimmer
    Friend Shared Function Invoke(text As String) As String
        ' Gives the same result as Parser.Invoke.
        Return Trim(text)
    End Function
End Class
Friend NotInheritable Class ToolItemAdder
    Friend Shared Function Invoke(items As ToolStripItemCollection, item As ToolStripItem) As Integer
        ' Returns the index the new item took, which is at the end of the collection.
        Return items.Add(item)
    End Function
End Class
Friend NotInheritable Class ToolItemRemover
    Friend Shared Sub Invoke(items As ToolStripItemCollection, index As Integer)
        ' Items after index move down one place, so removing several items by index has to work
        ' from the highest index down.
        items.RemoveAt(index)
    End Sub
End Class
Friend NotInheritable Class ToolsAccessor
    Friend Shared Function Invoke(toolStrip As ToolStrip) As ToolStripItemCollection
        Return toolStrip.Items
    End Function
End Class
Friend NotInheritable Class ToolStripAccessor
    Friend Shared Function Invoke(toolbar As DataDynamics.ActiveReports.Viewer.Viewer.ViewerToolbar) As ToolStrip
        Return toolbar.ToolStrip
    End Function
End Class
Friend NotInheritable Class TopMarginSetter
    Friend Shared Sub Invoke(margins As DataDynamics.ActiveReports.Margins, value As Single)
        ' Takes inches, like the other margin setters.
        margins.Top = value
    End Sub
End Class
Friend NotInheritable Class Tuner
    Friend Shared Sub Invoke(target As Control, value As Boolean)
        ' Disabling a control also disables its child controls and stops it from receiving input.
        target.Enabled = value
    End Sub
End Class
Friend NotInheritable Class UpdateEnder
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView)
        ' Closes a batch that UpdateStarter opened; the view redraws here once, with every change
        ' made since.
        view.EndUpdate()
    End Sub
End Class
Friend NotInheritable Class UpdateStarter
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView)
        ' Each BeginUpdate needs a matching UpdateEnder call, or the view stays locked and does
        ' not repaint.
        view.BeginUpdate()
    End Sub
End Class
Friend NotInheritable Class UpperCaseConverter
    Friend Shared Function Invoke(text As String) As String
        ' UCase follows the current culture's casing rules.
        Return UCase(text)
    End Function
End Class
Friend NotInheritable Class ViewAppearanceAccessor
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Views.Grid.GridViewAppearances
        Return view.Appearance
    End Function
End Class
Friend NotInheritable Class ViewColumnsAccessor
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Columns.GridColumnCollection
        ' Returns the view's live collection, so changes made through it change the view.
        Return view.Columns
    End Function
End Class
Friend NotInheritable Class ViewDataSourceReader
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As Object
        Return view.DataSource
    End Function
End Class
Friend NotInheritable Class ViewerFlagSetter
    Friend Shared Sub Invoke(contents As DataDynamics.ActiveReports.Viewer.TableOfContents, value As Boolean)
        ' Shows or hides the viewer's table of contents pane.
        contents.Visible = value
    End Sub
End Class
Friend NotInheritable Class ViewerPartAccessor
    Friend Shared Function Invoke(viewer As DataDynamics.ActiveReports.Viewer.Viewer) As DataDynamics.ActiveReports.Viewer.ReportViewer
        Return viewer.ReportViewer
    End Function
End Class
Friend NotInheritable Class ViewerToolbarAccessor
    Friend Shared Function Invoke(viewer As DataDynamics.ActiveReports.Viewer.Viewer) As DataDynamics.ActiveReports.Viewer.Viewer.ViewerToolbar
        Return viewer.Toolbar
    End Function
End Class
Friend NotInheritable Class ViewOptionsAccessor
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Views.Grid.GridOptionsView
        Return view.OptionsView
    End Function
End Class
Friend NotInheritable Class ViewUpdater
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView)
        ' LayoutChanged makes the view recompute its layout and repaint, for changes the view does
        ' not pick up by itself.
        view.LayoutChanged()
    End Sub
End Class
Friend NotInheritable Class VisualBasicStringsTypeAccess
    Friend Shared Function GetHandle() As RuntimeTypeHandle
        ' The handle is for the module that holds Left, Mid, Trim and the other string functions
        ' that the wrappers above call.
        Return GetType(Microsoft.VisualBasic.Strings).TypeHandle
    End Function
End Class
''' <summary>
''' White: the fill under an exported page (MainForm.Exports paints the same fill white), the back of
''' the editable amount box and the text of the settings form's top buttons.
''' </summary>
Friend NotInheritable Class WhiteColorProvider
    Friend Shared Function Run() As Color
        Return Color.White
    End Function
End Class
''' <summary>
''' The back colour of the grid's even rows.
''' </summary>
Friend NotInheritable Class WhiteSmokeColorProvider
    Friend Shared Function Create() As Color
        Return Color.WhiteSmoke
    End Function
End Class
Friend NotInheritable Class Wizard
    Friend Shared Function Run() As SaveFileDialog
        ' The caller owns the new dialog and disposes it after use.
        Return New SaveFileDialog()
    End Function
End Class
Friend NotInheritable Class WordWrapSetter
    Friend Shared Sub Invoke(options As DevExpress.Utils.TextOptions, value As DevExpress.Utils.WordWrap)
        options.WordWrap = value
    End Sub
End Class
Friend NotInheritable Class XlsExporter
    Friend Shared Sub Invoke(grid As DevExpress.XtraGrid.GridControl, filePath As String)
        ' Writes the grid's rows, as the view shows them, to a file in the older binary workbook
        ' format.
        grid.ExportToXls(filePath)
    End Sub
End Class
Friend NotInheritable Class XlsxExporter
    Friend Shared Sub Invoke(grid As DevExpress.XtraGrid.GridControl, filePath As String)
        ' Writes the same export in the XML-based workbook format.
        grid.ExportToXlsx(filePath)
    End Sub
End Class
Friend NotInheritable Class YearReader
    Friend Shared Function Invoke(value As Date) As Integer
        ' Year gives the full year number of the date.
        Return Year(value)
    End Function
End Class
Friend NotInheritable Class ZoomSetter
    Friend Shared Sub Invoke(viewer As DataDynamics.ActiveReports.Viewer.ReportViewer, zoom As Single)
        viewer.Zoom = zoom
    End Sub
End Class
