Imports System.Data.SQLite

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Function"

    ''' <summary>
    ''' Builds a twelve-column table from one SQLite query and returns it, also writing the row
    ''' count to RecordCountLabel. The query takes one of three forms: unfiltered gets one fixed
    ''' fragment appended; filtered with filterId equal to a set constant uses the search box text;
    ''' any other filtered call puts filterId into the query as text. Read errors are not caught
    ''' here: the Finally blocks release resources and the exception goes to the caller, and the
    ''' count label is left unchanged.
    ''' </summary>
    Private Function BuildRecordTable(Optional isFiltered As Boolean = False, Optional filterId As Long = 0) As DataTable
        Dim table As DataTable = InstanceHolder095.Invoke()
        Dim query As String
        Dim connection As SQLiteConnection
        Dim command As SQLiteCommand
        Dim reader As SQLiteDataReader
        ' Columns are added in this order: an integer key, three strings, four decimals, two
        ' booleans, a date and one last decimal. The value slots filled for each row below follow
        ' the same order.
        Dim columns As DataColumnCollection = ColumnsHelper.Execute(table)

        SentinelHolder046.Execute(columns, ResourceStrings.GetString(10677), InstanceHolder030.Invoke(IntTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(2924), InstanceHolder030.Invoke(StringTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(2899), InstanceHolder030.Invoke(StringTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(2943), InstanceHolder030.Invoke(StringTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(2958), InstanceHolder030.Invoke(DecimalTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(2977), InstanceHolder030.Invoke(DecimalTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(10698), InstanceHolder030.Invoke(DecimalTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(2994), InstanceHolder030.Invoke(DecimalTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(3013), InstanceHolder030.Invoke(BooleanTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(3036), InstanceHolder030.Invoke(BooleanTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(3074), InstanceHolder030.Invoke(DateTimeTypeAccess.GetTypeHandle()))
        SentinelHolder046.Execute(columns, ResourceStrings.GetString(3057), InstanceHolder030.Invoke(DecimalTypeAccess.GetTypeHandle()))

        columns = SharedHolder132.Columns
        query = ResourceStrings.GetString(10717)

        If isFiltered Then
            ' Only the search-box branch reads the form's controls; the other branches depend only
            ' on the arguments.
            If filterId = IntConstantProvider.GetValue(5160) Then
                Dim searchText As String = LeftTrimmer.Run(ExportHelper07.Invoke(SearchTextBox))
                ' Doubling single quotes keeps the search text inside its SQL string literal, for
                ' example O'Brien becomes O''Brien. The Nothing check skips the replace when the
                ' trimmed text is Nothing.
                If searchText IsNot Nothing Then
                    searchText = searchText.Replace("'", "''")
                End If
                ' The escaped search text fills three slots, each placed after a different
                ' resource fragment, so the same text is tested in three places of one query.
                Dim parts As String() = StringArrayFactory.Create(IntConstantProvider.GetValue(5164))
                parts(IntConstantProvider.GetValue(5168)) = query
                parts(IntConstantProvider.GetValue(5172)) = ResourceStrings.GetString(10762)
                parts(IntConstantProvider.GetValue(5176)) = searchText
                parts(IntConstantProvider.GetValue(5180)) = ResourceStrings.GetString(10823)
                parts(IntConstantProvider.GetValue(5184)) = searchText
                parts(IntConstantProvider.GetValue(5188)) = ResourceStrings.GetString(10874)
                parts(IntConstantProvider.GetValue(5192)) = searchText
                parts(IntConstantProvider.GetValue(5196)) = ResourceStrings.GetString(10921)
                query = StringConcat.Invoke(parts)
            Else
                ' The numeric filterId is turned into text and placed between two fragments after
                ' the base query.
                query = InstanceHolder088.Invoke(query, ResourceStrings.GetString(10970), LongTextConverter.Invoke(filterId), ResourceStrings.GetString(11013))
            End If
        Else
            query = StringConcat.Invoke(query, ResourceStrings.GetString(11058))
        End If

        ' Each call opens its own connection to the file at SqliteDatabase.DatabasePath.
        connection = ConnectionFactory.Run(SqliteDatabase.OpenConnection(SqliteDatabase.DatabasePath))

        ' The three nested Try blocks release the reader, then the command, then the connection,
        ' even when a step throws. Each is disposed only when its identity test against a shared
        ' holder gives the expected constant.
        Try
            command = CommandFactory.Run(query, connection)

            Try
                reader = ProtectedInstanceHolder042.Invoke(command)

                Try
                    ' Rows are read one by one until the reader call returns False. An empty
                    ' result leaves the table with columns but no rows.
                    While SentinelHolder102.Invoke(reader)
                        Dim recordId As Integer = IntegerConverter.Invoke(HandlerOwnerResolver.Invoke(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(10677))))
                        ' The second text column is read before the first here. The values array
                        ' below puts them back in column order, so swapping these lines changes
                        ' nothing, but swapping the slots would.
                        Dim secondText As String = Parser.Execute(ObjectTextConverter.Execute(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(2899))))
                        Dim firstText As String = Parser.Execute(ObjectTextConverter.Execute(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(2924))))
                        Dim thirdText As String = Parser.Execute(ObjectTextConverter.Execute(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(2943))))
                        Dim firstAmount As Decimal = InstanceHolder047.Invoke(HandlerOwnerResolver.Invoke(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(2958))))
                        Dim secondAmount As Decimal = InstanceHolder047.Invoke(HandlerOwnerResolver.Invoke(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(2977))))
                        Dim thirdAmount As Decimal = InstanceHolder047.Invoke(HandlerOwnerResolver.Invoke(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(10698))))
                        Dim fourthAmount As Decimal = InstanceHolder047.Invoke(HandlerOwnerResolver.Invoke(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(2994))))
                        ' Both flags come from IniUtilities.IsEmptyText applied to the column's
                        ' text, not from a stored boolean value.
                        Dim firstFlag As Boolean = IniUtilities.IsEmptyText(ObjectTextConverter.Execute(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(3013))))
                        Dim secondFlag As Boolean = IniUtilities.IsEmptyText(ObjectTextConverter.Execute(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(3036))))
                        Dim recordDate As Date = DateConverter.Invoke(HandlerOwnerResolver.Invoke(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(3074))))
                        Dim fifthAmount As Decimal = InstanceHolder047.Invoke(HandlerOwnerResolver.Invoke(ProtectedInstanceHolder064.Execute(reader, ResourceStrings.GetString(3057))))

                        Dim rows As DataRowCollection = ProtectedInstanceHolder080.Invoke(table)
                        ' The row is built from this array, so each slot must line up with the
                        ' column of the same position and type defined above. A shifted slot would
                        ' put a value under the wrong column or fail its type conversion.
                        Dim values As Object() = ObjectArrayFactory.Create(IntConstantProvider.GetValue(5200))
                        values(IntConstantProvider.GetValue(5204)) = recordId
                        values(IntConstantProvider.GetValue(5208)) = firstText
                        values(IntConstantProvider.GetValue(5212)) = secondText
                        values(IntConstantProvider.GetValue(5216)) = thirdText
                        values(IntConstantProvider.GetValue(5220)) = firstAmount
                        values(IntConstantProvider.GetValue(5224)) = secondAmount
                        values(IntConstantProvider.GetValue(5228)) = thirdAmount
                        values(IntConstantProvider.GetValue(5232)) = fourthAmount
                        values(IntConstantProvider.GetValue(5236)) = firstFlag
                        values(IntConstantProvider.GetValue(5240)) = secondFlag
                        values(IntConstantProvider.GetValue(5244)) = recordDate
                        values(IntConstantProvider.GetValue(5248)) = fifthAmount
                        Dim row As DataRow = SharedHolder061.Execute(rows, values)
                    End While
                Finally
                    ' The reader is disposed here before the command and the connection are
                    ' released in the outer blocks.
                    If If(reader Is ReaderHost.DataReader, 1, 0) = IntConstantProvider.GetValue(5252) Then
                        ComponentDisposer.Execute(reader)
                    End If
                End Try
            Finally
                If If(command Is CommandHolder069.Command, 1, 0) = IntConstantProvider.GetValue(5256) Then
                    ComponentDisposer.Execute(command)
                End If
            End Try
        Finally
            If If(connection Is SQLiteConnectionHolder.SqlConnection, 1, 0) = IntConstantProvider.GetValue(5260) Then
                ComponentDisposer.Execute(connection)
            End If
        End Try

        ' The label is set only after all rows are added and the connection is released, so it
        ' shows the row count of the table being returned.
        ControlTextSetter.Invoke(RecordCountLabel,
                         StringConcat.Invoke(ResourceStrings.GetString(11101),
                                                 SharedHolder106.Invoke(ExportHelper10.Invoke(ProtectedInstanceHolder080.Invoke(table))),
                                                 ResourceStrings.GetString(11120)))
        Return table
    End Function

    ''' <summary>
    ''' Sets the form's starting control values: month and year from IniUtilities, the start date
    ''' from the current time, and fixed indexes and check states from constants.
    ''' </summary>
    Private Sub ConfigureControls()
        SelectedIndexWriter.Invoke(MonthComboBox, IniUtilities.GetMonthIndex())
        ProtectedInstanceHolder079.Invoke(YearTextBox, IniUtilities.GetCurrentYearText())
        ' Both combo boxes get fixed starting indexes. TabAlignmentComboBox uses indexes 0 to 3
        ' for top, left, bottom and right in OnTabPositionChanged.
        SelectedIndexWriter.Invoke(PaperSizeComboBox, IntConstantProvider.GetValue(5264))
        SelectedIndexWriter.Invoke(TabAlignmentComboBox, IntConstantProvider.GetValue(5268))
        DateValueSetter.Invoke(StartDatePicker, NowReader.Invoke())
        CheckedWriter.Invoke(ActiveCheckBox, IntConstantProvider.GetValue(5272) <> 0)
        ' The state of IncludeCheckBox later decides which branch ShowSalesReport and RebuildItems
        ' take, so this default sets how reports are built until the user changes it.
        CheckedWriter.Invoke(IncludeCheckBox, IntConstantProvider.GetValue(5276) <> 0)
        CheckedWriter.Invoke(PrintReceiptCheckBox, IntConstantProvider.GetValue(5280) <> 0)
    End Sub

#End Region

End Class
