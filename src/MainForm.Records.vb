' Holds the main form's database and UI helpers. SaveRecord opens its own connection from a file
' path and inserts one record with fixed values. CheckDuplicate, ExecuteUpdate and
' ExecuteScalarQuery instead share SqliteDatabase's Connection, Command, Adapter, Table and
' PendingText, which each call overwrites. They open the connection if it is closed and close it
' when they finish, so a caller cannot expect it to stay open afterwards. Errors are shown in
' message boxes rather than passed to the caller.
Imports System.Data.SQLite
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SaveRecord(ByVal _Path As String)
        Try
            ' The connection string puts the given path between two fixed pieces, so the database
            ' file is chosen entirely by the caller.
            Dim conStr As String = ResourceStrings.GetString(12018) & _Path & ResourceStrings.GetString(14791)
            Using sqliteCon As New SQLiteConnection(conStr)
                sqliteCon.Open()
                Dim sqlString As String
                sqlString = ResourceStrings.GetString(16422)

                ' Binds eighteen named parameters. Most are fixed strings. Two are DBNull, three
                ' come from IntConstantProvider, one is an empty string, and the last two take the
                ' current month index and year text from IniUtilities.
                Using command As New SQLiteCommand(sqlString, sqliteCon)
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17284), ResourceStrings.GetString(17297))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(5320), ResourceStrings.GetString(17346))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17457), ResourceStrings.GetString(17478))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17501), ResourceStrings.GetString(17514))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17541), ResourceStrings.GetString(17564))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17605), ResourceStrings.GetString(17624))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17647), DBNull.Value)
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17666), DBNull.Value)
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17685), ResourceStrings.GetString(17702))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17787), ResourceStrings.GetString(17804))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17861), ResourceStrings.GetString(17878))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(5398), ResourceStrings.GetString(17949))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(14058), IntConstantProvider.GetValue(6684))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(14079), IntConstantProvider.GetValue(6688))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(14100), IntConstantProvider.GetValue(6692))
                    command.Parameters.AddWithValue(ResourceStrings.GetString(17960), "")
                    command.Parameters.AddWithValue(ResourceStrings.GetString(14127), IniUtilities.GetMonthIndex())
                    command.Parameters.AddWithValue(ResourceStrings.GetString(14144), IniUtilities.GetCurrentYearText())

                    Dim row As Integer
                    ' The affected-row count is kept but never checked, so an insert that affects
                    ' zero rows still looks like success.
                    row = command.ExecuteNonQuery()
                End Using
                sqliteCon.Close()
            End Using
        Catch ex As Exception
            ' Any failure, including a missing file or an SQL error, only shows a message with a
            ' fixed prefix, and the caller carries on as if the save had worked.
            MsgBox(ResourceStrings.GetString(17975) & ex.Message)
        End Try
    End Sub

    Private Sub ForwardClick(ByVal sender As Object, ByVal e As EventArgs)
        OnBrowseClick(sender, e)
    End Sub

    Private Sub EditBillingSettings(ByVal sender As Object, ByVal e As EventArgs)
        ' An empty path box makes this handler do nothing, so the settings dialog opens only after
        ' a database path has been entered.
        If IsNothing(DatabasePathTextBox.Text) = True Or CStr(DatabasePathTextBox.Text) = "" Then
        Else
            Dim result As DialogResult = My.Forms.BillingSettingsForm.ShowDialog()
            ' The dialog is modal, so this check runs after it closes. Settings are reloaded only
            ' when the dialog set the flag, and the flag is then reset so the next call starts
            ' clean.
            If PrintSettings.SettingsChanged Then
                SqliteDatabase.LoadSettings()
            End If
            PrintSettings.SettingsChanged = False
        End If
    End Sub

    Public Function BuildTimestampedName(ByVal name As Integer) As String
        ' Takes a fixed-length prefix of the formatted current time and left-pads it to a fixed
        ' width by adding pad text and keeping the rightmost characters.
        Dim head As String = Strings.Left(Format(Now, ResourceStrings.GetString(18054)), IntConstantProvider.GetValue(6720))
        head = Strings.Right(ResourceStrings.GetString(18071) & head, IntConstantProvider.GetValue(6724))
        ' Builds the tail the same way from the end of the same formatted time. Now is read a
        ' second time, so a clock tick between the two reads can mix two moments.
        Dim tail As String = Strings.Right(Format(Now, ResourceStrings.GetString(18054)), IntConstantProvider.GetValue(6728))
        tail = Strings.Right(ResourceStrings.GetString(18071) & tail, IntConstantProvider.GetValue(6732))
        ' The result is tail, then head, then the number padded to a fixed width. The tail
        ' therefore comes first even though it was taken from the end of the time text.
        Return tail & head & Strings.Right(ResourceStrings.GetString(18076) & CStr(name), IntConstantProvider.GetValue(6736))
    End Function

    Public Function CheckDuplicate(ByVal tableName As String, ByVal columnName As String) As Boolean
        Dim result As Boolean
        Dim columnIndex As Integer
        If SqliteDatabase.Connection.State = ConnectionState.Closed Then
            SqliteDatabase.Connection.Open()
        End If
        ' Overwrites the shared Table, PendingText and Adapter, so anything else holding them sees
        ' this query's state afterwards.
        SqliteDatabase.Table = New DataTable
        SqliteDatabase.PendingText = ResourceStrings.GetString(18085) & tableName
        SqliteDatabase.Adapter = New SQLiteDataAdapter(SqliteDatabase.PendingText, SqliteDatabase.Connection)
        ' Fill loads the rows returned by a fixed query prefix plus the table name. Only the
        ' resulting column set is used below.
        Dim rows As Integer = SqliteDatabase.Adapter.Fill(SqliteDatabase.Table)
        ' IndexOf returns -1 when no column has this name, so the result is True exactly when the
        ' column exists.
        columnIndex = SqliteDatabase.Table.Columns.IndexOf(columnName)
        If columnIndex = -1 Then
            result = False
        Else
            result = True
        End If
        SqliteDatabase.Table.Dispose()
        ' Closes the connection even when it was already open before the call.
        SqliteDatabase.Connection.Close()
        Return result
    End Function

    Public Sub ExecuteUpdate(ByVal sql As String)
        Try
            If SqliteDatabase.Connection.State = ConnectionState.Closed Then SqliteDatabase.Connection.Open()
            ' Replaces the shared Command with one for this statement. The statement text is run
            ' as given.
            SqliteDatabase.Command = New SQLiteCommand(sql, SqliteDatabase.Connection)
            SqliteDatabase.Command.ExecuteNonQuery()
            SqliteDatabase.Connection.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, ResourceStrings.GetString(11304), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub ExecuteScalarQuery(ByVal sql As String)
        Try
            If SqliteDatabase.Connection.State = ConnectionState.Closed Then SqliteDatabase.Connection.Open()
            SqliteDatabase.Command = New SQLiteCommand(sql, SqliteDatabase.Connection)
            ' Runs the statement as a non-query and discards the row count, so it behaves the same
            ' as ExecuteUpdate.
            Dim row As Integer = SqliteDatabase.Command.ExecuteNonQuery()
            SqliteDatabase.Connection.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, ResourceStrings.GetString(11304), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ShowInfoForm(ByVal sender As Object, ByVal e As EventArgs)
        Dim result As DialogResult = My.Forms.frmInfo.ShowDialog()
    End Sub

    Private Sub ShowBillingSettings(ByVal sender As Object, ByVal e As EventArgs)
        My.Forms.BillingSettingsForm.ShowDialog(Me)
    End Sub

    Private Sub HandleEnterKey(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' Marks Delete as handled so the control does not act on the key, then writes a debug
        ' line.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            LogDebug("After xoa")
        End If
    End Sub

    Private Sub OnTabPositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Indexes 0 to 3 map to top, left, bottom and right. Any other index, such as -1 with
        ' nothing selected, leaves the alignment unchanged.
        Select Case TabAlignmentComboBox.SelectedIndex
            Case 0
                Me.TabHost.TabStripAlignment = eTabStripAlignment.Top
            Case 1
                Me.TabHost.TabStripAlignment = eTabStripAlignment.Left
            Case 2
                Me.TabHost.TabStripAlignment = eTabStripAlignment.Bottom
            Case 3
                Me.TabHost.TabStripAlignment = eTabStripAlignment.Right
        End Select
    End Sub

    ''' <summary>
    ''' Maps True to 1 and False to 0, for storing a Boolean as a byte.
    ''' </summary>
    Public Function ToByteFlag(ByVal r As Boolean) As Byte
        If r = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Private Sub HandleTabKey(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' Same Delete suppression as HandleEnterKey, attached to a different control.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            LogDebug("After xoa")
        End If
    End Sub

    Private Sub HandleEditKey(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' Same Delete suppression again. Only the Delete key is affected, and all other keys pass
        ' through.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            LogDebug("After xoa")
        End If
    End Sub

End Class
