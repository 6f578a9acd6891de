''' <summary>
''' Wraps SQLite access behind shared module state: OpenConnection builds a connection string around
''' a file path, stores the new connection in the module-level Connection and returns it.
''' LoadSettings and every query helper call it with DatabasePath, so DatabasePath must be assigned
''' before any of them runs. Each helper runs a caller-supplied SQL string, wraps the returned
''' connection in Using, and in its Catch shows a message box and returns a fallback value (Nothing,
''' False, True or 0) instead of rethrowing. LoadSettings copies one settings row into
''' SettingsModule.Current, or fills it with defaults when there is no row. ReadRecords and
''' CloseConnection take a path of their own: the first opens a private connection, and the second
''' disposes the shared one only when its data source matches.
''' </summary>
Module SqliteDatabase
    ''' <summary>
    ''' Each call to OpenConnection replaces this object, and callers that wrap the result in Using
    ''' dispose this same object when their block ends, so between calls the field can refer to a
    ''' disposed connection.
    ''' </summary>
    Public Connection As SQLite.SQLiteConnection
    Public Command As SQLite.SQLiteCommand
    Public Results As DataSet
    Public Reader As SQLite.SQLiteDataReader
    Public Adapter As SQLite.SQLiteDataAdapter
    Public Table As DataTable
    Public PendingText As String
    Public Counter As Int64
    ''' <summary>
    ''' Passed to OpenConnection by LoadSettings and by every query helper below, so it has to hold
    ''' the database file path before any of them is called.
    ''' </summary>
    Public DatabasePath As String = String.Empty
    Public AppTitle As String = IniUtilities.NormalizeText(Application.ProductName)
    ''' <summary>
    ''' Computed once when the module initializes: the product name is normalized in the same way as
    ''' AppTitle, and a fixed resource suffix is appended.
    ''' </summary>
    Public ConnectionTag As String = IniUtilities.NormalizeText(Application.ProductName) & ResourceStrings.GetString(23775)
    Public IsBusy As Boolean
    Public IsReady As Boolean
    Public Function OpenConnection(ByVal dbPath As String) As SQLite.SQLiteConnection
        Try
            ' The path is placed between a resource prefix and a resource suffix; ReadRecords
            ' builds its connection string with the same two pieces.
            Dim connectionString As String = ResourceStrings.GetString(12018) & dbPath & ResourceStrings.GetString(14791)
            ' Only a previous connection that is still open is closed and disposed here; one that
            ' is already closed, such as one disposed by a caller's Using block, is simply
            ' replaced.
            If Not Connection Is Nothing AndAlso Connection.State = ConnectionState.Open Then
                Connection.Close()
                Connection.Dispose()
            End If
            Connection = New SQLite.SQLiteConnection(connectionString)
            Connection.Open()
            OpenConnection = Connection
        Catch ex As Exception
            MessageBox.Show(ResourceStrings.GetString(23441) & ex.Message)
            ' On failure the caller receives Nothing; its Using block accepts that, and the
            ' failure then shows up when the command executes and is handled by the caller's own
            ' Catch.
            Return Nothing
        End Try
    End Function

    Public Sub CloseConnection(ByVal strPaht As String)
        Try
            If Connection Is Nothing = False Then
                ' The comparison is exact, ordinal and case-sensitive, so a path that differs only
                ' in case or separators leaves the connection untouched.
                If String.Equals(Connection.DataSource, strPaht) Then
                    If Connection.State = ConnectionState.Open Then
                        Connection.Close()
                    End If
                    Connection.Dispose()
                    ' Clearing the field lets the next OpenConnection call skip its
                    ' close-and-dispose step.
                    Connection = Nothing
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ResourceStrings.GetString(23486) & ex.Message)
        End Try
    End Sub

    Public Sub ReadRecords(ByVal str As String)
        Dim strConnectionString As String = ResourceStrings.GetString(12018) & str & ResourceStrings.GetString(14791)
        Try
            ' Uses its own connection built from the given path, so neither the shared Connection
            ' field nor DatabasePath is read or changed.
            Using connection As New SQLite.SQLiteConnection(strConnectionString)
                connection.Open()
                Using command As New SQLite.SQLiteCommand(ResourceStrings.GetString(23531), connection)
                    Using dataReader As SQLite.SQLiteDataReader = command.ExecuteReader()
                        While dataReader.Read() = True
                            Console.WriteLine(ResourceStrings.GetString(23632) & dataReader(ResourceStrings.GetString(23647)).ToString())
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' After the message, End stops the whole application, unlike the other helpers, which
            ' return a fallback value.
            MessageBox.Show(ResourceStrings.GetString(18492) & ex.Message, ResourceStrings.GetString(11304), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try
    End Sub

    Public Function JoinParameters(ByVal strSQL As String) As String
        Dim items As New Dictionary(Of String, String)()
        ' Builds exactly two key-value pairs, the given SQL text and one fixed value, and joins
        ' them into a single string of key, separator and value pairs; adding two equal keys would
        ' throw from Dictionary.Add.
        items.Add(ResourceStrings.GetString(23656), strSQL)
        items.Add(ResourceStrings.GetString(950), ResourceStrings.GetString(23679))
        Dim parameters As Dictionary(Of String, String) = items
        Return String.Join(ResourceStrings.GetString(23682), parameters.Select(Function(pair) pair.Key & ResourceStrings.GetString(23772) & pair.Value))
    End Function

    Public Sub LoadSettings()
        Dim str As String = ResourceStrings.GetString(21185)
        Try
            Using connection As SQLite.SQLiteConnection = OpenConnection(DatabasePath)
                Using command As New SQLite.SQLiteCommand(str, connection)
                    ' The single parameter is bound to the value 1, so the settings query reads
                    ' the row selected by that value.
                    command.Parameters.AddWithValue(ResourceStrings.GetString(2892), 1)
                    Using adapter As New SQLite.SQLiteDataAdapter(command)
                        Dim myDataSet As New DataSet()
                        adapter.Fill(myDataSet)
                        ' Only the first row is used; any further rows are ignored.
                        If myDataSet.Tables(0).Rows.Count > 0 Then
                            Dim myDataRow As DataRow = myDataSet.Tables(0).Rows(0)
                            SettingsModule.Current.CompanyName = myDataRow(ResourceStrings.GetString(21264)).ToString()
                            SettingsModule.Current.CompanyAddress = myDataRow(ResourceStrings.GetString(2943)).ToString()
                            SettingsModule.Current.CompanyBranch = myDataRow(ResourceStrings.GetString(21275)).ToString()
                            SettingsModule.Current.PhoneNumber = myDataRow(ResourceStrings.GetString(21294)).ToString()
                            SettingsModule.Current.TaxCode = myDataRow(ResourceStrings.GetString(21305)).ToString()
                            SettingsModule.Current.HeaderText1 = myDataRow(ResourceStrings.GetString(21326)).ToString()
                            SettingsModule.Current.HeaderText2 = myDataRow(ResourceStrings.GetString(21343)).ToString()
                            SettingsModule.Current.HeaderText3 = myDataRow(ResourceStrings.GetString(21358)).ToString()
                            SettingsModule.Current.LogoFileName = myDataRow(ResourceStrings.GetString(21373)).ToString()
                            ' The rate is parsed, formatted with a format string, then parsed
                            ' again. Only the parts that format keeps survive. Both parses use the
                            ' current culture.
                            SettingsModule.Current.DefaultRate = CDbl(Format(CDbl(myDataRow(ResourceStrings.GetString(2994)).ToString()), ResourceStrings.GetString(2792)))
                            ' CBool throws on a null column value; the Catch below then reports
                            ' it, and the fields already assigned above keep their new values.
                            SettingsModule.Current.Flag1 = ((CBool(myDataRow(ResourceStrings.GetString(13471))) = True))
                            SettingsModule.Current.Flag2 = ((CBool(myDataRow(ResourceStrings.GetString(13490))) = True))
                            SettingsModule.Current.Flag3 = ((CBool(myDataRow(ResourceStrings.GetString(13509))) = True))
                            SettingsModule.Current.ItemName = CStr(myDataRow(ResourceStrings.GetString(23685)))
                            ' CInt rounds a fractional stored value to the nearest whole number
                            ' and throws if the value does not fit in an Integer.
                            SettingsModule.Current.MonthIndex = CInt(myDataRow(ResourceStrings.GetString(13534)))
                            SettingsModule.Current.DateNumber = CInt(myDataRow(ResourceStrings.GetString(13549)))
                            myDataRow = Nothing
                        Else
                            ' With no settings row, every field is set from resource defaults or
                            ' the current date, so SettingsModule.Current never keeps values from
                            ' a previous load.
                            SettingsModule.Current.CompanyName = ResourceStrings.GetString(23698)
                            SettingsModule.Current.CompanyAddress = ResourceStrings.GetString(17346)
                            SettingsModule.Current.PhoneNumber = ResourceStrings.GetString(17514)
                            SettingsModule.Current.CompanyBranch = ResourceStrings.GetString(17478)
                            SettingsModule.Current.TaxCode = ResourceStrings.GetString(17564)
                            SettingsModule.Current.DefaultRate = CDbl(ResourceStrings.GetString(17949))
                            SettingsModule.Current.HeaderText1 = ResourceStrings.GetString(17624)
                            SettingsModule.Current.HeaderText2 = ResourceStrings.GetString(17702)
                            SettingsModule.Current.HeaderText3 = ResourceStrings.GetString(17804)
                            SettingsModule.Current.LogoFileName = ResourceStrings.GetString(17878)
                            ' Runs the default rate through the same format-and-parse round trip
                            ' as the stored value, so both branches produce rates of the same
                            ' precision.
                            SettingsModule.Current.DefaultRate = CDbl(Format(SettingsModule.Current.DefaultRate, ResourceStrings.GetString(2792)))
                            SettingsModule.Current.Flag1 = True
                            SettingsModule.Current.Flag2 = True
                            SettingsModule.Current.Flag3 = True
                            SettingsModule.Current.ItemName = ""
                            SettingsModule.Current.MonthIndex = IniUtilities.GetMonthIndex()
                            ' The year text is converted with CInt, so a year text that is not
                            ' numeric throws and is reported by the Catch below.
                            SettingsModule.Current.DateNumber = CInt(IniUtilities.GetCurrentYearText())
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Errors are only shown, so callers cannot tell a failed load from a successful one,
            ' and SettingsModule.Current may be partly updated.
            MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'حساب الجدول
    Public Function QueryTable(ByVal _SQLString As String) As DataTable
        ' Copies the reader's results into a detached DataTable, so the caller keeps the rows
        ' after the connection is disposed.
        Dim dt As New DataTable
        Using conn As SQLite.SQLiteConnection = OpenConnection(DatabasePath)
            Using cmd As New SQLite.SQLiteCommand(_SQLString, conn)
                Try
                    Using textreader As SQLite.SQLiteDataReader = cmd.ExecuteReader()
                        ' Column names and types come from the reader's schema; a query that
                        ' returns no rows still yields a table with these columns.
                        For i As Integer = 0 To textreader.FieldCount - 1
                            dt.Columns.Add(textreader.GetName(i), textreader.GetFieldType(i))
                        Next
                        While textreader.Read() = True
                            Dim dr As DataRow = dt.NewRow()
                            For i As Integer = 0 To textreader.FieldCount - 1
                                ' Values are copied by position, so the order of the row values
                                ' matches the order in which the columns were added above.
                                dr(i) = textreader.GetValue(i)
                            Next
                            dt.Rows.Add(dr)
                        End While
                    End Using
                Catch ex As Exception
                    MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Any error, including one part-way through reading, discards the rows
                    ' collected so far, and the caller receives Nothing instead of a table.
                    Return Nothing
                End Try
            End Using
        End Using
        Return dt
    End Function

    'تنفيذ أوامر
    Public Function TryExecute(ByVal _SQLString As String) As Boolean
        ' Stays False unless ExecuteNonQuery returns without throwing.
        Dim result As Boolean = False
        Using conn As SQLite.SQLiteConnection = OpenConnection(DatabasePath)
            Try
                Using cmd As New SQLite.SQLiteCommand(_SQLString, conn)
                    cmd.CommandType = CommandType.Text
                    ' The affected-row count is not used, so a statement that changes zero rows
                    ' still makes the method return True.
                    Dim rows As Integer = cmd.ExecuteNonQuery()
                End Using
                result = True
            Catch ex As Exception
                MessageBox.Show(ResourceStrings.GetString(23731) & ex.Message, ResourceStrings.GetString(13562), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
        Return result
    End Function

    'استخدمت لجلب أول عمود في أول صف من الاستعلام
    Public Function ScalarInt64(ByVal _SQLString As String) As Int64
        Try
            Using conn As SQLite.SQLiteConnection = OpenConnection(DatabasePath)
                Using cmd As New SQLite.SQLiteCommand(_SQLString, conn)
                    Dim obj As Object = cmd.ExecuteScalar()
                    If obj IsNot Nothing = True Then
                        If Not IsDBNull(obj) = True Then
                            ' CLng converts numeric or numeric-text results and rounds fractions;
                            ' a result such as 7.6 becomes 8. A value it cannot convert throws,
                            ' and the Catch returns 0.
                            Return CLng(obj) + 0
                        End If
                    End If
                    ' An empty result, a null result and an error all give 0, so a return of 0
                    ' cannot tell these cases apart from a real zero.
                    Return 0
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
    End Function

    'الإستعلام عن وجود سجل داخل قاعده البيانات
    Public Function RecordExists(ByVal _SQLString As String, Optional ByVal nameValue As Object = Nothing) As Boolean
        Try
            Using conn As SQLite.SQLiteConnection = OpenConnection(DatabasePath)
                Using cmd As New SQLite.SQLiteCommand(_SQLString, conn)
                    ' The @name parameter is bound only when a value is supplied; SQL that uses
                    ' @name without one fails and goes to the Catch.
                    If nameValue IsNot Nothing Then cmd.Parameters.AddWithValue("@name", nameValue)
                    Dim obj As Object = cmd.ExecuteScalar()
                    If obj IsNot Nothing = True Then
                        ' A count of 3 gives True and 0 gives False; a null scalar makes CInt
                        ' throw, and the Catch then reports the record as existing.
                        If CInt(obj) > 0 Then
                            Return True
                        Else
                            Return False
                        End If

                    Else
                        Return False
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After any error the method answers True, so callers treat a failed check as if the
            ' record exists.
            Return True
        End Try
    End Function

    'أول رقم في عمود مرقم
    Public Function ScalarInt64Offset(ByVal _SQLString As String) As Int64
        Try
            Using conn As SQLite.SQLiteConnection = OpenConnection(DatabasePath)
                Using cmd As New SQLite.SQLiteCommand(_SQLString, conn)
                    Dim obj As Object = cmd.ExecuteScalar()

                    If obj IsNot Nothing = True Then
                        If Not IsDBNull(obj) = True Then
                            ' Returns one more than the scalar, so a maximum of 41 gives 42; a
                            ' null result, such as from an empty table, gives 0 rather than 1.
                            Return CLng(obj) + 1
                        End If
                    End If
                    Return 0
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
    End Function

    'أول رقم
    Public Function ScalarInt32(ByVal _SQLString As String) As Integer
        Try
            Using Conn As SQLite.SQLiteConnection = OpenConnection(DatabasePath)
                Using cmd As New SQLite.SQLiteCommand(_SQLString, Conn)
                    Dim obj As Object = cmd.ExecuteScalar()

                    If obj IsNot Nothing = True Then
                        If Not IsDBNull(obj) = True Then
                            ' Convert.ToInt32 throws for values outside the Integer range, and the
                            ' Catch then returns 0 after the message.
                            Return Convert.ToInt32(obj)
                        End If
                    End If
                    Return 0
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
    End Function

End Module
