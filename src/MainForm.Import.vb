' Imports a SQLite file the user picks into a new file: the source is copied to a chosen target,
' rows read from the copy are rewritten through one parameterized statement inside a transaction,
' and the form then switches to the new file. The single handler runs its steps in a fixed order.
' First come two file dialogs and guards against overwriting the source or the open database. Then
' the copy, the read, the rewrite and the commit. Last, the grid, combos, report data and settings
' are refreshed. Any failure after the copy shows an error and leaves the copied file in place,
' and the transaction's changes persist only if every row succeeds.
Imports System.IO
Imports System.Data.SQLite
Imports DevExpress.XtraEditors

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub OnImportButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sd As New OpenFileDialog()
        sd.Filter = ResourceStrings.GetString(14535)
        sd.Title = ResourceStrings.GetString(18896)
        sd.InitialDirectory = _reportFolder
        If sd.ShowDialog() = DialogResult.OK Then
            Dim sourceFile As String = sd.FileName

            Dim save As New SaveFileDialog()
            ' The save dialog uses the same filter as the open dialog, so source and target are
            ' the same kind of file.
            save.Filter = ResourceStrings.GetString(14535)
            save.InitialDirectory = _reportFolder
            save.Title = ResourceStrings.GetString(18943)
            ' Cancelling either dialog ends the handler with nothing on disk changed.
            If save.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            Dim fileName As String = save.FileName
            ' The target can't be the source either: it would be deleted before the copy.
            If String.Equals(Path.GetFullPath(fileName), Path.GetFullPath(sourceFile), StringComparison.OrdinalIgnoreCase) Then
                XtraMessageBox.Show(ResourceStrings.GetString(18988), ResourceStrings.GetString(19067), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' GetFullPath rejects an empty string, so this comparison only runs when a database
            ' path is actually set.
            If Len(Trim(DatabasePathTextBox.Text)) <> 0 Then
                ' Writing over the database the form currently has open would delete it at the
                ' step below, so this is refused with the same warning as the source clash.
                If String.Equals(Path.GetFullPath(fileName), Path.GetFullPath(Trim(DatabasePathTextBox.Text)), StringComparison.OrdinalIgnoreCase) Then
                    XtraMessageBox.Show(ResourceStrings.GetString(18988), ResourceStrings.GetString(19067), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If

            ' A failed delete stops here with its own message, so the copy is never attempted over
            ' a file that couldn't be removed.
            If File.Exists(fileName) Then
                Try
                    File.Delete(fileName)
                Catch ex As Exception
                    XtraMessageBox.Show(ResourceStrings.GetString(19082) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End If

            Try
                ' Overwrite is True, so a file that reappears between the delete and the copy is
                ' still replaced.
                File.Copy(sourceFile, fileName, True)
            Catch ex As Exception
                XtraMessageBox.Show(ResourceStrings.GetString(19131) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' The connection string is the resource prefix, the target file name and the resource
            ' suffix joined directly, so it opens the copy, not the source.
            Dim cnsql As New SQLiteConnection(ResourceStrings.GetString(12018) & fileName & ResourceStrings.GetString(14791))
            Try
                cnsql.Open()
                ' All rows are read into memory and the adapter is disposed before the transaction
                ' begins, so the loop below walks a detached table while writing through the same
                ' connection.
                Dim dtt As DataTable = New DataTable
                Dim da_6 As New SQLiteDataAdapter(ResourceStrings.GetString(11454), cnsql)
                Try
                    da_6.Fill(dtt)
                Finally
                    If da_6 IsNot Nothing Then
                        da_6.Dispose()
                    End If
                End Try
                Dim tran As SQLiteTransaction = Nothing
                Try
                    tran = cnsql.BeginTransaction
                    ' This runs inside the same transaction as the per-row statement, so it is
                    ' undone together with the row writes if anything later fails.
                    Dim cmd As SQLiteCommand = New SQLiteCommand(ResourceStrings.GetString(19188), cnsql, tran)
                    Try
                        cmd.ExecuteNonQuery()
                    Finally
                        If cmd IsNot Nothing Then
                            cmd.Dispose()
                        End If
                    End Try
                    Dim query As String = ResourceStrings.GetString(19227)
                    Dim cmd12 As SQLiteCommand = New SQLiteCommand(query, cnsql, tran)
                    Try
                        ' Fourteen typed parameters are declared once and reused for every row.
                        ' Each iteration must assign every one of them, or a value from the
                        ' previous row would carry over.
                        cmd12.Parameters.Add(ResourceStrings.GetString(5249), DbType.Int64)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5299), DbType.String)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5272), DbType.String)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5320), DbType.String)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5337), DbType.Decimal)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5358), DbType.Decimal)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5377), DbType.Decimal)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5398), DbType.Decimal)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5419), DbType.Int64)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5444), DbType.Int64)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5467), DbType.Decimal)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5486), DbType.String)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5511), DbType.String)
                        cmd12.Parameters.Add(ResourceStrings.GetString(5530), DbType.Int64)

                        For Each test As DataRow In dtt.Rows
                            ' Each source column is optional: Columns.Contains guards tables that
                            ' lack it. A missing or null value maps to DBNull, but a present value
                            ' that CLng can't convert throws and sends the whole import to the
                            ' rollback.
                            If test.Table.Columns.Contains(ResourceStrings.GetString(10677)) AndAlso Not test.IsNull(ResourceStrings.GetString(10677)) Then
                                cmd12.Parameters(ResourceStrings.GetString(5249)).Value = CLng(test(ResourceStrings.GetString(10677)))
                            Else
                                cmd12.Parameters(ResourceStrings.GetString(5249)).Value = DBNull.Value
                            End If

                            Dim param_2 As SQLiteParameter = cmd12.Parameters(ResourceStrings.GetString(5299))
                            ' Text columns fall back to an empty string rather than DBNull when
                            ' missing or null.
                            param_2.Value = If(test.Table.Columns.Contains(ResourceStrings.GetString(2924)) AndAlso Not test.IsNull(ResourceStrings.GetString(2924)), CStr(test(ResourceStrings.GetString(2924))), "")

                            Dim param_3 As SQLiteParameter = cmd12.Parameters(ResourceStrings.GetString(5272))
                            param_3.Value = If(test.Table.Columns.Contains(ResourceStrings.GetString(2899)) AndAlso Not test.IsNull(ResourceStrings.GetString(2899)), CStr(test(ResourceStrings.GetString(2899))), "")

                            Dim param_4 As SQLiteParameter = cmd12.Parameters(ResourceStrings.GetString(5320))
                            param_4.Value = If(test.Table.Columns.Contains(ResourceStrings.GetString(2943)) AndAlso Not test.IsNull(ResourceStrings.GetString(2943)), CStr(test(ResourceStrings.GetString(2943))), "")

                            Dim mprice As Decimal = 0
                            ' Non-numeric prices become 0 instead of failing. For example, "12.5"
                            ' puts 12.5 into both 5358 and 5337, "n/a" puts 0 into both, and 5377
                            ' is set to zero either way.
                            If test.Table.Columns.Contains(ResourceStrings.GetString(2977)) AndAlso Not test.IsNull(ResourceStrings.GetString(2977)) AndAlso IsNumeric(test(ResourceStrings.GetString(2977))) Then
                                mprice = CDec(test(ResourceStrings.GetString(2977)))
                            End If
                            cmd12.Parameters(ResourceStrings.GetString(5358)).Value = mprice
                            cmd12.Parameters(ResourceStrings.GetString(5337)).Value = mprice
                            cmd12.Parameters(ResourceStrings.GetString(5377)).Value = Decimal.Zero

                            Dim quantity As Decimal = 0
                            ' Quantity follows the same rule as price: missing, null or
                            ' non-numeric gives 0.
                            If test.Table.Columns.Contains(ResourceStrings.GetString(2994)) AndAlso Not test.IsNull(ResourceStrings.GetString(2994)) AndAlso IsNumeric(test(ResourceStrings.GetString(2994))) Then
                                quantity = CDec(test(ResourceStrings.GetString(2994)))
                            End If
                            cmd12.Parameters(ResourceStrings.GetString(5398)).Value = quantity

                            ' Unlike price and quantity, there is no IsNumeric check here. Missing
                            ' or null gives 0, but a non-numeric value makes CLng throw and aborts
                            ' the import.
                            If test.Table.Columns.Contains(ResourceStrings.GetString(3013)) AndAlso Not test.IsNull(ResourceStrings.GetString(3013)) Then
                                cmd12.Parameters(ResourceStrings.GetString(5419)).Value = CLng(test(ResourceStrings.GetString(3013)))
                            Else
                                cmd12.Parameters(ResourceStrings.GetString(5419)).Value = 0
                            End If
                            cmd12.Parameters(ResourceStrings.GetString(5444)).Value = 0
                            cmd12.Parameters(ResourceStrings.GetString(5467)).Value = Decimal.Zero
                            Dim param_12 As SQLiteParameter = cmd12.Parameters(ResourceStrings.GetString(5486))
                            ' The clock is read once per row, so rows written across a second
                            ' boundary can carry different stamps. The format string comes from
                            ' resource 19963.
                            Dim now As DateTime = DateTime.Now
                            param_12.Value = now.ToString(ResourceStrings.GetString(19963))
                            cmd12.Parameters(ResourceStrings.GetString(5511)).Value = ""
                            cmd12.Parameters(ResourceStrings.GetString(5530)).Value = 0
                            cmd12.ExecuteNonQuery()
                        Next
                    Finally
                        If cmd12 IsNot Nothing Then
                            cmd12.Dispose()
                        End If
                    End Try
                    ' Commit happens before any UI refresh, so from here on the rows stay written
                    ' even if a later step throws.
                    tran.Commit()
                    ' The dialog is modal, so the refresh below waits until this form is closed.
                    My.Forms.SplashForm2.ShowDialog()
                    ' The form switches to the new file only after commit. The text box is
                    ' refilled from SqliteDatabase.DatabasePath rather than from fileName, so it
                    ' shows whatever that property holds after the assignment.
                    SqliteDatabase.DatabasePath = fileName
                    DatabasePathTextBox.Text = SqliteDatabase.DatabasePath
                    ResultsGrid.DataSource = BuildRecordTable(False, 0)
                    InitializeColumns()
                    ConfigureGroupSummaries()
                    ' RowCount is read after the grid is rebound to the new file's table, so the
                    ' count reflects the imported data.
                    RecordCountLabel.Text = ResourceStrings.GetString(11101) & CStr(ResultsGridView.RowCount) & ResourceStrings.GetString(11120)
                    SetupComboBoxes()
                    LoadReportData()
                    SqliteDatabase.LoadSettings()
                    SummaryNavigator.NavigatableControl = ResultsGrid
                    ResetSessions()
                    XtraMessageBox.Show(ResourceStrings.GetString(19984), ResourceStrings.GetString(14749), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    Try
                        ' If the failure came after Commit, Rollback itself throws. That exception
                        ' is discarded here, so the user still sees the original error.
                        If tran IsNot Nothing Then
                            tran.Rollback()
                        End If
                    Catch exRollback As Exception
                    End Try
                    XtraMessageBox.Show(ResourceStrings.GetString(20065) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Close runs on both success and failure, and the outer Finally then disposes
                    ' the connection.
                    cnsql.Close()
                End Try
            Finally
                If cnsql IsNot Nothing Then
                    cnsql.Dispose()
                End If
            End Try
        End If
    End Sub
End Class
