' Handles the results grid of the main form. It edits the focused record through EntryForm and
' then rebuilds the grid, lets the user pick a SQLite database file and reloads every dependent
' view, swaps a focused row's values with a neighbouring row, and fills the grid from a SQLite
' query. EditFocusedRecord and OnBrowseClick share the same rebuild sequence: BuildRecordTable,
' then InitializeColumns, then ConfigureGroupSummaries. SqliteDatabase carries state shared across
' these steps, namely IsBusy and DatabasePath.
Imports System.Data.SQLite
Imports DevExpress.XtraGrid.Views.Grid

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Captures the focused row handle and that row's record id before showing EntryForm, because
    ''' the rebuild that follows replaces the grid's data source. After the rebuild it tries to
    ''' refocus the same record by id. If that fails, it falls back to the old handle.
    ''' </summary>
    Private Sub EditFocusedRecord(sender As Object, e As EventArgs)
        Dim recordId As Long
        Dim previousHandle, foundHandle As Integer
        Dim flag As Boolean = RowCountReader.Invoke(ResultsGridView) = IntConstantProvider.GetValue(5576)
        If flag Then
        Else
            SqliteDatabase.IsBusy = IntConstantProvider.GetValue(5580) <> 0
            previousHandle = FocusedRowReader.Invoke(ResultsGridView)
            ' recordId is preset here so that a failed cell read or CLng conversion leaves this
            ' value in place. The swallowed exception then lets the threshold check below decide
            ' whether to return.
            recordId = IntConstantProvider.GetValue(5584)
            Try
                recordId = CLng(RowCellValueReader.Invoke(ResultsGridView, previousHandle, ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(ResultsGridView), IntConstantProvider.GetValue(5588))))
            Catch ex As Exception
            End Try
            flag = If(recordId > IntConstantProvider.GetValue(5592), 1, 0) = IntConstantProvider.GetValue(5596)
            If flag Then
                Return
            End If
            ' The rebuild starts only after DialogShower returns, so the grid shows the data as it
            ' stands when the dialog closes.
            DialogShower.Invoke(My.Forms.EntryForm)
            ' UpdateStarter and UpdateEnder bracket the data source swap and the column setup.
            ' Keep any new view changes inside this pair.
            UpdateStarter.Invoke(ResultsGridView)
            DataSourceWriter.Invoke(ResultsGrid, BuildRecordTable(IntConstantProvider.GetValue(5600) <> 0, IntConstantProvider.GetValue(5604)))
            InitializeColumns()
            ConfigureGroupSummaries()
            UpdateEnder.Invoke(ResultsGridView)
            ' The column is looked up again on the rebuilt view. RowLocator receives that column's
            ' field name and the saved recordId, and its result is then treated as a row handle.
            foundHandle = RowLocator.Invoke(ResultsGridView, FieldNameReader.Invoke(ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(ResultsGridView), IntConstantProvider.GetValue(5608))), recordId, OperationCompletedArrayFactory.Create(IntConstantProvider.GetValue(5612)))
            flag = If(foundHandle < IntConstantProvider.GetValue(5616), 1, 0) = IntConstantProvider.GetValue(5620)
            If flag Then
                ExportHelper33.Invoke(ResultsGridView, foundHandle)
                RowSelector.Invoke(ResultsGridView, foundHandle)
            Else
                Dim restore As Integer
                ' previousHandle is checked against the rebuilt grid's row count, because the
                ' rebuild may leave fewer rows than the handle assumes.
                If previousHandle < IntConstantProvider.GetValue(5624) OrElse previousHandle >= RowCountReader.Invoke(ResultsGridView) Then restore = IntConstantProvider.GetValue(5628) Else restore = IntConstantProvider.GetValue(5632)
                flag = restore <> 0
                If flag Then
                    ExportHelper33.Invoke(ResultsGridView, previousHandle)
                    RowSelector.Invoke(ResultsGridView, previousHandle)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Routes a matching key press to EditFocusedRecord, first passing e and a flag to Reporter.
    ''' </summary>
    Private Sub HandleEnterKey2(sender As Object, e As KeyEventArgs)
        If KeyEventReader.Invoke(e) = IntConstantProvider.GetValue(5636) Then
            Reporter.Invoke(e, IntConstantProvider.GetValue(5640) <> 0)
            Me.EditFocusedRecord(sender, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose a database file. When the dialog result matches, it points
    ''' SqliteDatabase at that file and reloads the grid, record count label, tab, combo boxes,
    ''' report data, settings and sessions, in that order. Any exception is shown in a message box,
    ''' and Finally disposes the dialog.
    ''' </summary>
    Private Sub OnBrowseClick(sender As Object, e As EventArgs)
        Dim dialog As OpenFileDialog = Nothing
        ' SaveSettings runs before the path can change when either the path text length check or
        ' the comparison against an empty string matches its constant.
        Dim flag As Boolean = (If(TextLengthReader.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) = IntConstantProvider.GetValue(5644), 1, 0) = IntConstantProvider.GetValue(5648)) Or (If(TextComparer.Invoke(Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)), "", IntConstantProvider.GetValue(5652) <> 0) = IntConstantProvider.GetValue(5656), 1, 0) = IntConstantProvider.GetValue(5660))
        If flag Then SaveSettings()
        Try
            dialog = InstanceHolder020.Execute()
            DialogTitleSetter.Invoke(dialog, ResourceStrings.GetString(11185))
            DialogFilterSetter.Invoke(dialog, ResourceStrings.GetString(11268))
            ProtectedInstanceHolder085.Invoke(dialog, ResourceStrings.GetString(11299))
            ExportHelper53.Invoke(dialog, IniUtilities.NormalizeText(SharedHolder120.Run()))
            DialogOptionSetter.Invoke(dialog, IntConstantProvider.GetValue(5664) <> 0)
            flag = ProtectedInstanceHolder018.Invoke(dialog) = IntConstantProvider.GetValue(5668)
            If flag Then
                ' DatabasePath is assigned before every reload step that follows.
                SqliteDatabase.DatabasePath = DialogFileNameReader.Invoke(dialog)
                ProtectedInstanceHolder079.Invoke(DatabasePathTextBox, SqliteDatabase.DatabasePath)
                DataSourceWriter.Invoke(ResultsGrid, BuildRecordTable(IntConstantProvider.GetValue(5672) <> 0, IntConstantProvider.GetValue(5676)))
                InitializeColumns()
                ConfigureGroupSummaries()
                ' The label is built after the rebuild, so the count it shows comes from the new
                ' table.
                ControlTextSetter.Invoke(RecordCountLabel, StringConcat.Invoke(ResourceStrings.GetString(11101), SharedHolder106.Invoke(RowCountReader.Invoke(ResultsGridView)), ResourceStrings.GetString(11120)))
                SelectedTabSetter.Invoke(TabHost, RecordsTab)
                SetupComboBoxes()
                LoadReportData()
                ' LoadSettings and ResetSessions run last, after the new data and combo boxes are
                ' in place.
                SqliteDatabase.LoadSettings()
                ResetSessions()
            End If
        Catch ex As Exception
            Dim result As DialogResult = MessageBoxes.Execute(ExceptionMessageReader.Invoke(ex), ResourceStrings.GetString(11304), IntConstantProvider.GetValue(5680), IntConstantProvider.GetValue(5684))
        Finally
            If dialog IsNot Nothing Then dialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Handles _currentRow and _detailForm in the same way. When the field's reference comparison
    ''' with its holder value matches, the method passes ProtectedInstanceHolder060's result for
    ''' that field to SharedHolder053 and resets the field to the holder value. It then hands
    ''' DocumentHolder.Document to ReportViewer.
    ''' </summary>
    Private Sub ResetSessions()
        Dim flag As Boolean = If(_currentRow Is DesignedReportHolder.Report, 1, 0) = IntConstantProvider.GetValue(5688)
        If flag Then
            SharedHolder053.Invoke(ProtectedInstanceHolder060.Invoke(_currentRow))
            _currentRow = DesignedReportHolder.Report
        End If
        flag = If(_detailForm Is SharedHolder037.Item, 1, 0) = IntConstantProvider.GetValue(5692)
        If flag Then
            SharedHolder053.Invoke(ProtectedInstanceHolder060.Invoke(_detailForm))
            _detailForm = SharedHolder037.Item
        End If
        SentinelHolder068.Invoke(ReportViewer, DocumentHolder.Document)
    End Sub

    ''' <summary>
    ''' Moves the focused row's values by offset positions. It swaps the value arrays of the current
    ''' and target DataRows through a temporary row and then focuses the target. For example, offset
    ''' -1 on handle 3 swaps rows 3 and 2 and focuses 2. The focused handle is used directly as the
    ''' DataTable row index.
    ''' </summary>
    Private Sub ShiftRow(view As GridView, offset As Integer)
        Dim current As Integer
        Dim table As DataTable
        Dim target As Integer
        Dim tempRow As DataRow
        Dim flag As Boolean = FocusedRowReader.Invoke(view) < IntConstantProvider.GetValue(5696)
        If flag Then
        Else
            table = TableConverter.Cast(ViewDataSourceReader.Invoke(view))
            ' Returns when the data source cast yields TableHolder.Table, so the swap never runs
            ' on that table.
            flag = table Is TableHolder.Table
            If flag Then
                Return
            End If
            current = FocusedRowReader.Invoke(view)
            target = current + offset
            Dim outOfRange As Integer
            ' target is range-checked against the table's row count, so shifting the first or last
            ' row past either end does nothing.
            If target >= IntConstantProvider.GetValue(5700) AndAlso target < ExportHelper10.Invoke(ProtectedInstanceHolder080.Invoke(table)) Then outOfRange = IntConstantProvider.GetValue(5704) Else outOfRange = IntConstantProvider.GetValue(5708)
            flag = outOfRange <> 0
            If flag Then
                Return
            End If
            ' The row from NewRowFactory serves only as a holder for the current row's values
            ' during the three-step swap.
            tempRow = NewRowFactory.Invoke(table)
            ' The current values are copied out as an array before the current row is overwritten,
            ' so the swap loses no data.
            SharedHolder039.Invoke(tempRow, ItemArrayConverter.Cast(ProtectedInstanceHolder073.Invoke(SharedHolder103.Invoke(ExportHelper48.Invoke(ProtectedInstanceHolder080.Invoke(table), current)))))
            SharedHolder039.Invoke(ExportHelper48.Invoke(ProtectedInstanceHolder080.Invoke(table), current), SharedHolder103.Invoke(ExportHelper48.Invoke(ProtectedInstanceHolder080.Invoke(table), target)))
            SharedHolder039.Invoke(ExportHelper48.Invoke(ProtectedInstanceHolder080.Invoke(table), target), SharedHolder103.Invoke(tempRow))
            ExportHelper33.Invoke(view, target)
        End If
    End Sub

    ''' <summary>
    ''' Opens a connection built from a resource connection string and fills a new DataTable through
    ''' an adapter over a resource query. It then binds that table to ResultsGrid. Errors are shown
    ''' in a message box, and Using disposes the connection on both paths.
    ''' </summary>
    Private Sub LoadFromSqlite()
        Dim connectionString As String = ResourceStrings.GetString(11339)
        Using connection As SQLiteConnection = SentinelHolder091.Execute(connectionString)
            Try
                SharedHolder100.Invoke(connection)
                Dim adapter As SQLiteDataAdapter
                Dim command As SQLiteCommand
                Dim table As DataTable
                Dim query As String = ResourceStrings.GetString(11454)
                command = CommandFactory.Run(query, connection)
                adapter = PrintHelper12.Run(command)
                table = InstanceHolder095.Invoke()
                Dim rowCount As Integer = AdapterFiller.Invoke(adapter, table)
                DataSourceWriter.Invoke(ResultsGrid, table)
            Catch ex As Exception
                Dim result As DialogResult = MessageBoxes.Execute(ExceptionMessageReader.Invoke(ex), ResourceStrings.GetString(11304), IntConstantProvider.GetValue(5712), IntConstantProvider.GetValue(5716))
            End Try
        End Using
    End Sub
End Class
