' Drives an entry form for one meter's readings and charges: on load it either clears the inputs
' or fetches the stored record for the meter focused in MainForm's results grid and fills the
' controls from it. OnFormLoad picks between ResetFields and LoadRecords from
' SqliteDatabase.IsBusy, kept in _isConfigured, and LoadRecords needs _meterNumber to be read from
' the grid first. Both fill paths end by setting the amount box's state and colours from
' chkFixedCharge, so that box follows the checkbox. Key presses lead either to SaveUser or to the
' same call the cancel button makes.
Partial Public Class EntryForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents PrimaryLabel As Label
    Friend WithEvents SecondaryLabel As Label

    Private Sub OnFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ProtectedInstanceHolder094.Invoke(Me)
        PrintHelper09.Run(Me)
    End Sub

    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The translated key is checked against two constants: the first runs SaveUser with the
        ' original sender and arguments, the second makes the same call as OnCancelClick, and any
        ' other key does nothing.
        Dim nkey As Keys = KeyEventReader.Invoke(e)
        If nkey = IntConstantProvider.GetInt(2264) Then
            Call SaveUser(sender, e)
        ElseIf nkey = IntConstantProvider.GetInt(2268) Then
            SentinelHolder056.Invoke(Me)
        End If
    End Sub

    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintHelper22.Run(FontFactory.Create(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(2272), IntConstantProvider.GetInt(2276), IntConstantProvider.GetInt(2280), IntConstantProvider.GetInt(2284)))
        ' Settings must load before the caption is built, because the caption appends
        ' SettingsModule.Current.CompanyName.
        SqliteDatabase.LoadSettings()
        ControlTextSetter.Invoke(Me, StringConcat.Run(ResourceStrings.GetString(2751), SettingsModule.Current.CompanyName))
        ' When IsBusy is True the form opens blank through ResetFields; otherwise it loads the
        ' record of the meter focused in the main grid.
        _isConfigured = SqliteDatabase.IsBusy
        If _isConfigured Then
            Call ResetFields()
        Else
            Dim cHead As MainForm = My.Forms.MainForm
            ' The focused row's cell, in the column found by a numeric lookup, is read as text and
            ' converted to a Long. This has to happen before LoadRecords, whose query parameter is
            ' _meterNumber.
            _meterNumber = LongConverter.Run(ObjectTextConverter.Invoke(RowCellValueReader.Invoke(cHead.ResultsGridView, FocusedRowReader.Invoke(cHead.ResultsGridView), ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(cHead.ResultsGridView), IntConstantProvider.GetInt(2288)))))
            cHead = Nothing
            Call LoadRecords()
        End If
        ' Both calls run after either branch, so the meter code box gets the same handling whether
        ' the form opened blank or filled.
        ExportHelper66.Invoke(txtMeterCode, IntConstantProvider.GetInt(2292))
        ExportHelper18.Invoke(txtMeterCode)
    End Sub

    Public Sub ResetFields()
        ' Identity boxes are emptied, while the numeric boxes get one shared resource string and
        ' the unit price starts from the configured DefaultRate formatted with that string.
        ProtectedInstanceHolder079.Invoke(txtMeterCode, "")
        ProtectedInstanceHolder079.Invoke(txtConsumerName, "")
        ProtectedInstanceHolder079.Invoke(txtAddress, "")
        ProtectedInstanceHolder079.Invoke(txtOldReading, ResourceStrings.GetString(2792))
        ProtectedInstanceHolder079.Invoke(txtNewReading, ResourceStrings.GetString(2792))
        ProtectedInstanceHolder079.Invoke(txtUsage, ResourceStrings.GetString(2792))
        ProtectedInstanceHolder079.Invoke(txtUnitPrice, FormatHelper.Run(SettingsModule.Current.DefaultRate, ResourceStrings.GetString(2792)))
        ProtectedInstanceHolder079.Invoke(txtAmount, ResourceStrings.GetString(2792))
        DateValueSetter.Invoke(dtpBillDate, NowReader.Invoke())
        ' chkFixedCharge is not cleared here, so this branch uses whatever state the checkbox last
        ' held. LoadRecords repeats this block, so a change here should be mirrored there.
        If CheckedReader.Invoke(chkFixedCharge) Then
            Tuner.Invoke(txtAmount, IntConstantProvider.GetInt(2296) <> 0)
            ProtectedInstanceHolder109.Invoke(txtAmount, WhiteColorProvider.Run())
            ProtectedInstanceHolder066.Invoke(txtAmount, SentinelHolder069.Run())
        Else
            Tuner.Invoke(txtAmount, IntConstantProvider.GetInt(2300) <> 0)
            ProtectedInstanceHolder109.Invoke(txtAmount, PrintHelper03.Run())
            ProtectedInstanceHolder066.Invoke(txtAmount, ReadOnlyForeColorProvider.Run())
        End If

    End Sub
    Private Sub LoadRecords()
        ' The query text comes from resources and is bound to _meterNumber below, so it runs for
        ' one meter at a time.
        Dim S As String = ResourceStrings.GetString(2801)
        Try
            ' Nested Using blocks dispose of the connection, command and adapter even when filling
            ' or a field assignment throws. Any exception reaches the Catch and is shown as a
            ' message, not rethrown.
            Using cn As SQLite.SQLiteConnection = ConnectionFactory.Run(SqliteDatabase.OpenConnection(SqliteDatabase.DatabasePath))
                Using cmd As SQLite.SQLiteCommand = CommandFactory.Run(S, cn)
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(cmd), ResourceStrings.GetString(2892), _meterNumber)
                    Using da As SQLite.SQLiteDataAdapter = PrintHelper12.Run(cmd)
                        Dim ds As DataSet = SharedHolder024.Run()
                        Dim recs As Integer = AdapterFiller.Invoke(da, ds)
                        ' Controls are filled from one row only when the first table's row count
                        ' exceeds a constant. Otherwise a message box appears and the controls
                        ' keep their current values.
                        If ExportHelper10.Invoke(ProtectedInstanceHolder080.Invoke(TableSelector.Invoke(TablesReader.Invoke(ds), IntConstantProvider.GetInt(2304)))) > IntConstantProvider.GetInt(2308) Then

                            Dim row As DataRow = ExportHelper48.Invoke(ProtectedInstanceHolder080.Invoke(TableSelector.Invoke(TablesReader.Invoke(ds), IntConstantProvider.GetInt(2312))), IntConstantProvider.GetInt(2316))
                            ProtectedInstanceHolder079.Invoke(txtMeterCode, ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2899))))
                            SharedHolder084.Invoke(txtMeterCode, ExportHelper07.Invoke(txtMeterCode))
                            ProtectedInstanceHolder079.Invoke(txtConsumerName, ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2924))))
                            SharedHolder084.Invoke(txtConsumerName, Parser.Invoke(ExportHelper07.Invoke(txtConsumerName)))
                            ProtectedInstanceHolder079.Invoke(txtAddress, ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2943))))
                            ' Readings are converted to numbers and formatted with the same
                            ' pattern ResetFields uses, so both paths show values the same way.
                            ProtectedInstanceHolder079.Invoke(txtOldReading, FormatHelper.Run(DbNullConverter.Run(ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2958)))), ResourceStrings.GetString(2792)))
                            ProtectedInstanceHolder079.Invoke(txtNewReading, FormatHelper.Run(DbNullConverter.Run(ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2977)))), ResourceStrings.GetString(2792)))

                            ' Usage is computed from the two text boxes just filled, not from the
                            ' row, so it must follow those two lines. For example, old 120 and new
                            ' 175 give 55.
                            ProtectedInstanceHolder079.Invoke(txtUsage, FormatHelper.Run(DbNullConverter.Run(ExportHelper07.Invoke(txtNewReading)) - DbNullConverter.Run(ExportHelper07.Invoke(txtOldReading)), ResourceStrings.GetString(2792)))

                            ProtectedInstanceHolder079.Invoke(txtUnitPrice, FormatHelper.Run(DbNullConverter.Run(ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2994)))), ResourceStrings.GetString(2792)))
                            ' Checkbox states come from IniUtilities.IsEmptyText on each column's
                            ' text. chkFixedCharge must be set before the amount-box branch below,
                            ' because that branch reads it.
                            CheckedWriter.Invoke(chkFixedCharge, IniUtilities.IsEmptyText(ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(3013)))))
                            CheckedWriter.Invoke(chkArrears, IniUtilities.IsEmptyText(ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(3036)))))
                            ProtectedInstanceHolder079.Invoke(txtAmount, FormatHelper.Run(DbNullConverter.Run(ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(3057)))), ResourceStrings.GetString(2792)))

                            If CheckedReader.Invoke(chkFixedCharge) Then
                                ' Unlike ResetFields, both branches here also call SharedHolder083
                                ' on txtAmount with a flag derived from a constant.
                                SharedHolder083.Invoke(txtAmount, IntConstantProvider.GetInt(2320) <> 0)
                                Tuner.Invoke(txtAmount, IntConstantProvider.GetInt(2324) <> 0)
                                ProtectedInstanceHolder109.Invoke(txtAmount, WhiteColorProvider.Run())
                                ProtectedInstanceHolder066.Invoke(txtAmount, SentinelHolder069.Run())
                            Else
                                SharedHolder083.Invoke(txtAmount, IntConstantProvider.GetInt(2328) <> 0)
                                Tuner.Invoke(txtAmount, IntConstantProvider.GetInt(2332) <> 0)
                                ProtectedInstanceHolder109.Invoke(txtAmount, PrintHelper03.Run())
                                ProtectedInstanceHolder066.Invoke(txtAmount, ReadOnlyForeColorProvider.Run())
                            End If
                            ' The bill date is parsed from the column text by
                            ' IniUtilities.ParseDateText before it is set on the picker.
                            DateValueSetter.Invoke(dtpBillDate, DatePartReader.Run(IniUtilities.ParseDateText(ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(3074))))))
                            ProtectedInstanceHolder079.Invoke(txtRemarks, ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(3097))))
                            CheckedWriter.Invoke(chkPaid, IniUtilities.IsEmptyText(ObjectTextConverter.Invoke(ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(3114)))))
                            row = Nothing
                        Else
                            ' This message appears when the query returns no more rows than the
                            ' threshold constant.
                            MessageBoxes.Run(ResourceStrings.GetString(3141), ResourceStrings.GetString(3176), IntConstantProvider.GetInt(2336), IntConstantProvider.GetInt(2340))
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' The error text is a resource prefix followed by the exception's message, shown with
            ' the same caption as the no-record message.
            MessageBoxes.Run(StringConcat.Run(ResourceStrings.GetString(3197), ExceptionMessageReader.Invoke(ex)), ResourceStrings.GetString(3176), IntConstantProvider.GetInt(2356), IntConstantProvider.GetInt(2360))
        End Try
    End Sub

    Private Sub OnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This makes the same call as the second key handled in HandleKeyDown.
        SentinelHolder056.Invoke(Me)
    End Sub
End Class
