' Handles the results grid and its records: key handlers that each react to one key code, moving
' the focused row by swapping the values of two DataTable rows, and adding, editing and deleting
' records behind a check on DatabasePathTextBox. Deletion reads a Long value and a display value
' from the focused row, asks for confirmation, runs a statement through SqliteDatabase, and only
' then removes the grid row and refreshes RecordCountLabel. Export configures a save dialog and
' picks XlsExporter or XlsxExporter from the ending of the chosen file name. Errors in delete and
' export are caught, passed to PrintHelper14 and followed by SharedHolder028.Run.
Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "VALIDATE GRID"
    Private Sub OnFirstToggleKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' Acts only when the value KeyEventReader reads from e equals this handler's constant, so
        ' any other key passes through unchanged. The second and third toggle handlers follow the
        ' same pattern with their own constants but pass the same resource string 3230.
        If CInt(KeyEventReader.Invoke(e)) = IntConstantProvider.GetValue(6828) Then
            SharedHolder006.Invoke(e, IntConstantProvider.GetValue(6832) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If
    End Sub
    Private Sub OnSecondToggleKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If CInt(KeyEventReader.Invoke(e)) = IntConstantProvider.GetValue(6836) Then
            SharedHolder006.Invoke(e, IntConstantProvider.GetValue(6840) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If
    End Sub
    Private Sub OnThirdToggleKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If CInt(KeyEventReader.Invoke(e)) = IntConstantProvider.GetValue(6844) Then
            SharedHolder006.Invoke(e, IntConstantProvider.GetValue(6848) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If
    End Sub
    Private Sub OnFirstNoOpEvent(sender As Object, e As System.EventArgs)
    End Sub
    Private Sub OnSecondNoOpEvent(sender As Object, e As System.EventArgs)
    End Sub
    Private Sub OnSaveKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If CInt(KeyEventReader.Invoke(e)) = IntConstantProvider.GetValue(6852) Then
            Reporter.Invoke(e, IntConstantProvider.GetValue(6856) <> 0)
            ' Reuses the edit path with EventArgs.Empty; unlike EditRecord, this handler neither
            ' checks the database path nor switches to RecordsTab.
            EditFocusedRecord(HandlerOwnerResolver.Run(sender), EventArgs.Empty)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Exchanges the contents of rows i1 and i2 in place rather than moving DataRow objects, so
    ''' anything holding a row reference sees the new values.
    ''' </summary>
    Private Sub SwapRows(ByVal dtb As System.Data.DataTable, ByVal i1 As Integer, ByVal i2 As Integer)
        Dim skip As Integer
        ' Either index below the lower constant selects the skip value, so a negative or too-small
        ' target leaves the table untouched.
        If i1 < IntConstantProvider.GetValue(6860) OrElse i2 < IntConstantProvider.GetValue(6864) Then
            skip = IntConstantProvider.GetValue(6872)
        ElseIf i1 < ExportHelper10.Invoke(ProtectedInstanceHolder080.Invoke(dtb)) AndAlso i2 < ExportHelper10.Invoke(ProtectedInstanceHolder080.Invoke(dtb)) Then
            skip = IntConstantProvider.GetValue(6868)
        Else
            skip = IntConstantProvider.GetValue(6872)
        End If
        ' Only the low eight bits of skip decide; the swap runs when they are all zero.
        If (skip And &HFF) = 0 Then
            Dim dr1 As System.Data.DataRow = ExportHelper48.Invoke(ProtectedInstanceHolder080.Invoke(dtb), i1)
            Dim dr2 As System.Data.DataRow = ExportHelper48.Invoke(ProtectedInstanceHolder080.Invoke(dtb), i2)
            ' o captures dr1's values before dr1 is overwritten with dr2's, so dr2 can receive
            ' them in the next step; reversing these steps would leave both rows with the same
            ' values.
            Dim o As Object() = ItemArrayConverter.Cast(ProtectedInstanceHolder073.Invoke(SharedHolder103.Invoke(dr1)))
            SharedHolder039.Invoke(dr1, ItemArrayConverter.Cast(ProtectedInstanceHolder073.Invoke(SharedHolder103.Invoke(dr2))))
            SharedHolder039.Invoke(dr2, o)
        End If
    End Sub
    Private Sub MoveRowUp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = Me.ResultsGridView
        Dim r As Integer = FocusedRowReader.Invoke(gv)
        Dim dtb As System.Data.DataTable = TableConverter.Cast(DataSourceReader.Invoke(Me.ResultsGrid))
        ' There is no bounds check here; SwapRows decides whether the swap happens, but focus and
        ' the follow-up calls below still move to the new index either way.
        SwapRows(dtb, r, r - IntConstantProvider.GetValue(6876))
        SharedHolder141.Invoke(gv)
        FocusedRowWriter.Invoke(gv, r - IntConstantProvider.GetValue(6880))
        ExportHelper33.Invoke(gv, r - IntConstantProvider.GetValue(6884))
        ' Focus is set a second time through d after SharedHolder141 runs again, using the same
        ' offset form as the first pass.
        Dim d As Integer = r - IntConstantProvider.GetValue(6888)
        SharedHolder141.Invoke(gv)
        FocusedRowWriter.Invoke(gv, d)
        ExportHelper33.Invoke(gv, d)
        Dim havefocus As Boolean = ExportHelper18.Invoke(SentinelHolder028.Invoke(gv))
        Dim nFocus As Boolean = SentinelHolder020.Invoke(gv)
    End Sub
    Private Sub MoveRowDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = Me.ResultsGridView
        Dim r As Integer = FocusedRowReader.Invoke(gv)
        Dim dtb As System.Data.DataTable = TableConverter.Cast(DataSourceReader.Invoke(Me.ResultsGrid))
        ' Mirror of MoveRowUp with added offsets; a target past the last row is rejected by
        ' SwapRows' upper bound.
        SwapRows(dtb, r, r + IntConstantProvider.GetValue(6892))
        SharedHolder141.Invoke(gv)
        FocusedRowWriter.Invoke(gv, r + IntConstantProvider.GetValue(6896))
        ExportHelper33.Invoke(gv, r + IntConstantProvider.GetValue(6900))
        Dim d As Integer = r + IntConstantProvider.GetValue(6904)
        SharedHolder141.Invoke(gv)
        FocusedRowWriter.Invoke(gv, d)
        ExportHelper33.Invoke(gv, d)
        Dim havefocus As Boolean = ExportHelper18.Invoke(SentinelHolder028.Invoke(gv))
        SentinelHolder020.Invoke(gv)
    End Sub
    Private Sub EditRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' VB's Or evaluates both operands, so the parse and comparison run even when the length
        ' test already matched. The same two-part check guards AddRecord and DeleteFocusedRecord.
        If TextLengthReader.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) = IntConstantProvider.GetValue(6908) _
            Or TextComparer.Invoke(Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)), "", IntConstantProvider.GetValue(6912) <> 0) = IntConstantProvider.GetValue(6916) Then Exit Sub
        EditFocusedRecord(HandlerOwnerResolver.Run(sender), e)
        SelectedTabSetter.Invoke(TabHost, RecordsTab)
    End Sub
    Private Sub AddRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextLengthReader.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) = IntConstantProvider.GetValue(6920) Or TextComparer.Invoke(Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)), "", IntConstantProvider.GetValue(6924) <> 0) = IntConstantProvider.GetValue(6928) Then Exit Sub
        ' IsBusy is set before EntryForm is shown, so it is already set while the dialog is open.
        SqliteDatabase.IsBusy = IntConstantProvider.GetValue(6932) <> 0
        Dim result As DialogResult = DialogShower.Invoke(My.Forms.EntryForm)
        ' The grid is rebound to a fresh table from BuildRecordTable whatever the dialog returned;
        ' InitializeColumns and ConfigureGroupSummaries run after the new table is bound.
        DataSourceWriter.Invoke(ResultsGrid, BuildRecordTable(IntConstantProvider.GetValue(6936) <> 0, IntConstantProvider.GetValue(6940)))
        InitializeColumns()
        ConfigureGroupSummaries()
        SelectedTabSetter.Invoke(TabHost, RecordsTab)
    End Sub
    Private Sub DeleteFocusedRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim result As String
        Dim p As Long
        Dim b As Byte
        Dim lastError As System.Exception
        If TextLengthReader.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) = IntConstantProvider.GetValue(6944) Or TextComparer.Invoke(Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)), "", IntConstantProvider.GetValue(6948) <> 0) = IntConstantProvider.GetValue(6952) Then
            Exit Sub
        Else
            ' An empty grid, judged by the row count, has no focused record to delete.
            If RowCountReader.Invoke(ResultsGridView) = IntConstantProvider.GetValue(6956) Then Exit Sub
            Try
                ' p is parsed from the focused row's cell in the column named by resource string
                ' 10677; text that does not parse as a Long throws and lands in the Catch below.
                p = LongConverter.Run(ObjectTextConverter.Invoke(RowCellValueReader.Invoke(ResultsGridView, FocusedRowReader.Invoke(ResultsGridView), ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(ResultsGridView), ResourceStrings.GetString(10677)))))
                result = ObjectTextConverter.Invoke(RowCellValueReader.Invoke(ResultsGridView, FocusedRowReader.Invoke(ResultsGridView), ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(ResultsGridView), ResourceStrings.GetString(2899))))
                ' A p equal to this constant ends the delete before any prompt is shown.
                If p = IntConstantProvider.GetValue(6960) Then Exit Sub
                ExportHelper18.Invoke(ResultsGrid)
                ' The confirmation text joins a fixed prefix with the focused row's value from
                ' column 2899; the returned answer is narrowed to a Byte before it is compared.
                b = CByte(CInt(Mapper.Run(StringConcat.Run(ResourceStrings.GetString(18114), result), ResourceStrings.GetString(18209), CType(IntConstantProvider.GetValue(6964), MessageBoxButtons), CType(IntConstantProvider.GetValue(6968), MessageBoxIcon), CType(IntConstantProvider.GetValue(6972), MessageBoxDefaultButton))))
                If b = IntConstantProvider.GetValue(6976) Then
                    ' The statement is built from resource text plus p converted from a Long, so
                    ' the appended part comes from the parsed number rather than the raw cell
                    ' text.
                    SqliteDatabase.PendingText = StringConcat.Run(ResourceStrings.GetString(18244), LongTextConverter.Invoke(p))
                    Dim ok As Boolean = SqliteDatabase.TryExecute(SqliteDatabase.PendingText)
                    ' A failed delete has shown its error already and keeps the row.
                    If Not ok Then Exit Sub
                    DialogShower.Invoke(My.Forms.SplashForm2)
                    ' The grid row is removed only after TryExecute succeeds, so the view and the
                    ' database change together; the label then shows the new row count between two
                    ' resource strings.
                    RowDeleter.Invoke(ResultsGridView, FocusedRowReader.Invoke(ResultsGridView))
                    ControlTextSetter.Invoke(RecordCountLabel, StringConcat.Invoke(ResourceStrings.GetString(11101), SharedHolder106.Invoke(RowCountReader.Invoke(ResultsGridView)), ResourceStrings.GetString(11120)))
                End If
            Catch ex As Exception
                ' Any exception from parsing, prompting or executing ends here, and the grid row
                ' is left in place.
                PrintHelper14.Run(ex)
                lastError = ex
                SharedHolder028.Run()
            End Try
        End If
    End Sub
    Private Sub ExportGridToFile(sender As Object, e As System.EventArgs)
        Dim dlg As System.Windows.Forms.SaveFileDialog
        Dim lastError As System.Exception
        Dim dlgRef As System.Windows.Forms.SaveFileDialog
        ' With no rows there is nothing to export, so no dialog is shown.
        If RowCountReader.Invoke(ResultsGridView) = IntConstantProvider.GetValue(6980) Then Exit Sub
        Try
            dlg = Wizard.Run()
            SentinelHolder002.Invoke(ctlExportOption, IntConstantProvider.GetValue(6984) <> 0)
            dlgRef = dlg
            ' The default file name depends on whether the row count is below this constant,
            ' choosing between resource strings 18325 and 18396.
            If RowCountReader.Invoke(ResultsGridView) < IntConstantProvider.GetValue(6988) Then
                DialogFileNameWriter.Invoke(dlgRef, ResourceStrings.GetString(18325))
            Else
                DialogFileNameWriter.Invoke(dlgRef, ResourceStrings.GetString(18396))
            End If
            DialogFilterSetter.Invoke(dlgRef, ResourceStrings.GetString(18433))
            ProtectedInstanceHolder085.Invoke(dlgRef, ResourceStrings.GetString(18470))
            ExportHelper53.Invoke(dlgRef, IniUtilities.NormalizeText(SharedHolder120.Run()))
            DialogOptionSetter.Invoke(dlgRef, IntConstantProvider.GetValue(6992) <> 0)
            ' From here on dlgRef holds DialogSentinel.Value, and the dialog configured above is
            ' reached only through dlg.
            dlgRef = DialogSentinel.Value
            If CInt(ProtectedInstanceHolder018.Invoke(dlg)) = IntConstantProvider.GetValue(6996) Then
                ' The trailing characters of the chosen file name, of a length set by a constant,
                ' are compared with resource string 18479; a match selects XlsExporter and
                ' anything else falls back to XlsxExporter.
                If TextComparer.Invoke(RightSlicer.Invoke(DialogFileNameReader.Invoke(dlg), IntConstantProvider.GetValue(7000)), ResourceStrings.GetString(18479), IntConstantProvider.GetValue(7004) <> 0) = IntConstantProvider.GetValue(7008) Then
                    XlsExporter.Invoke(ResultsGrid, DialogFileNameReader.Invoke(dlg))
                Else
                    XlsxExporter.Invoke(ResultsGrid, DialogFileNameReader.Invoke(dlg))
                End If
                ' Runs only after an export call has returned without throwing, and receives the
                ' same file name.
                InstanceHolder001.Run(DialogFileNameReader.Invoke(dlg))
            End If
        Catch ex As Exception
            PrintHelper14.Run(ex)
            lastError = ex
            ' The exception's message is shown with the caption from resource string 11304; the
            ' returned answer is not acted on.
            Dim answer As DialogResult = MessageBoxes.Run(ExceptionMessageReader.Invoke(lastError), ResourceStrings.GetString(11304), CType(IntConstantProvider.GetValue(7012), MessageBoxButtons), CType(IntConstantProvider.GetValue(7016), MessageBoxIcon))
            SharedHolder028.Run()
        End Try
    End Sub
End Class
