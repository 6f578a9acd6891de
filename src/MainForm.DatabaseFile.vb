' Handles form events for key filtering, opening help targets, and replacing the working SQLite
' database with a new file the user picks. Both save handlers run one sequence: maybe save
' settings, point SqliteDatabase.DatabasePath and the path text box at the chosen file, delete any
' file already there, create an empty SQLite file, and run the schema statements in
' ExecuteDatabaseCommands. They then rebuild the grid, summaries, combo boxes, reports and
' sessions against that file. Each handler catches errors from this sequence and reports them in a
' message box.
Imports System.Data.SQLite
Imports System.IO

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Setting e.Handled to True stops the keystroke, so any character for which IsValidCharCode
    ''' returns True is blocked. One specific character code is handled apart, with its own message.
    ''' </summary>
    Private Sub FilterKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Asc(e.KeyChar) = IntConstantProvider.GetValue(6544) Then
            e.Handled = IntConstantProvider.GetValue(6548) <> 0
            MessageBox.Show(ResourceStrings.GetString(3230))
        Else
            e.Handled = IniUtilities.IsValidCharCode(Asc(e.KeyChar))
        End If
    End Sub

    ''' <summary>
    ''' Process.Start hands the resource string to the shell, so it opens whatever target that
    ''' string names.
    ''' </summary>
    Private Sub ShowHelpTopic(ByVal sender As Object, ByVal e As EventArgs)
        Process.Start(ResourceStrings.GetString(14315))
    End Sub

    Private Sub OpenWebsite(ByVal sender As Object, ByVal e As EventArgs)
        Dim startedProcess As Process = Process.Start(ResourceStrings.GetString(14372))
    End Sub

    Private Sub OpenManual(ByVal sender As Object, ByVal e As EventArgs)
        Dim startedProcess As Process = Process.Start(ResourceStrings.GetString(14435))
    End Sub

    ''' <summary>
    ''' Unlike SaveDatabaseWithBackup, this handler compares the chosen file with the current path
    ''' before anything is deleted.
    ''' </summary>
    Private Sub SaveDatabaseAs(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Using dialog As New SaveFileDialog()
                Dim flag As Boolean
                dialog.Filter = ResourceStrings.GetString(14480)
                dialog.Title = ResourceStrings.GetString(14535)
                If dialog.ShowDialog() = IntConstantProvider.GetValue(6552) Then
                    ' Combines a length test on the current path text with a comparison of its
                    ' trimmed text against an empty string. The non-short-circuit Or evaluates
                    ' both sides. When the result is true, settings are saved while the old path
                    ' is still current.
                    flag = If(DatabasePathTextBox.Text.Length = IntConstantProvider.GetValue(6556), 1, 0) = IntConstantProvider.GetValue(6560) Or If(String.Compare(DatabasePathTextBox.Text.Trim(), "", IntConstantProvider.GetValue(6564) <> 0) = IntConstantProvider.GetValue(6568), 1, 0) = IntConstantProvider.GetValue(6572)
                    If flag Then SaveSettings()
                    ' If this comparison of the chosen name with the current path holds, a message
                    ' naming the chosen file is shown. The handler then returns before
                    ' DatabasePath or any file on disk is changed.
                    flag = String.Compare(dialog.FileName, DatabasePathTextBox.Text, IntConstantProvider.GetValue(6576) <> 0) = IntConstantProvider.GetValue(6580)
                    If flag Then
                        Dim warningResult As DialogResult = MessageBox.Show(ResourceStrings.GetString(14594) & Path.GetFileName(dialog.FileName) & ResourceStrings.GetString(14647), ResourceStrings.GetString(3322), CType(IntConstantProvider.GetValue(6584), MessageBoxButtons), CType(IntConstantProvider.GetValue(6588), MessageBoxIcon))
                        Return
                    End If
                    ' From here on the new path is already stored. If a later step throws,
                    ' DatabasePath and the text box still point at the new file.
                    SqliteDatabase.DatabasePath = dialog.FileName
                    DatabasePathTextBox.Text = dialog.FileName
                    flag = File.Exists(SqliteDatabase.DatabasePath)
                    ' The existing file is deleted, not overwritten, so CreateFile always starts
                    ' from an empty database.
                    If flag Then File.Delete(SqliteDatabase.DatabasePath)
                    SQLiteConnection.CreateFile(SqliteDatabase.DatabasePath)
                    ' The schema must exist before BuildRecordTable and the later refresh calls
                    ' read from the file.
                    ExecuteDatabaseCommands(SqliteDatabase.DatabasePath)
                    ResultsGrid.DataSource = BuildRecordTable(IntConstantProvider.GetValue(6592) <> 0, IntConstantProvider.GetValue(6596))
                    InitializeColumns()
                    ConfigureGroupSummaries()
                    ' RowCount is read only after DataSource is assigned, so the label reflects
                    ' the freshly built table.
                    RecordCountLabel.Text = ResourceStrings.GetString(11101) & ResultsGridView.RowCount & ResourceStrings.GetString(11120)
                    SetupComboBoxes()
                    ConfigureControls()
                    SaveRecord(SqliteDatabase.DatabasePath)
                    LoadReportData()
                    TabHost.SelectedTab = RecordsTab
                    ResetSessions()
                    ' The settings form is shown modally and its result is not used. The
                    ' completion message only appears after it closes.
                    Dim setupResult As DialogResult = My.Forms.BillingSettingsForm.ShowDialog()
                    Dim doneResult As DialogResult = MessageBox.Show(ResourceStrings.GetString(14686), ResourceStrings.GetString(14749), CType(IntConstantProvider.GetValue(6600), MessageBoxButtons), CType(IntConstantProvider.GetValue(6604), MessageBoxIcon))
                End If
            End Using
        Catch ex As Exception
            ' The message shows ex.Message from whichever step failed. Nothing done before the
            ' failure is undone.
            Dim errorResult As DialogResult = MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(13562), CType(IntConstantProvider.GetValue(6612), MessageBoxButtons), CType(IntConstantProvider.GetValue(6616), MessageBoxIcon))
        End Try
    End Sub

    Private Sub SaveDatabaseWithBackup(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Using dialog As New SaveFileDialog()
                Dim flag As Boolean
                dialog.Filter = ResourceStrings.GetString(14480)
                dialog.Title = ResourceStrings.GetString(14535)
                ' This preset file name is the only setup difference from SaveDatabaseAs.
                dialog.FileName = ResourceStrings.GetString(14762)
                If dialog.ShowDialog() = IntConstantProvider.GetValue(6620) Then
                    flag = If(DatabasePathTextBox.Text.Length = IntConstantProvider.GetValue(6624), 1, 0) = IntConstantProvider.GetValue(6628) Or If(String.Compare(DatabasePathTextBox.Text.Trim(), "", IntConstantProvider.GetValue(6632) <> 0) = IntConstantProvider.GetValue(6636), 1, 0) = IntConstantProvider.GetValue(6640)
                    If flag Then
                        SaveSettings()
                    End If
                    ' No comparison with the current path is made here. If the user picks the
                    ' current file, it is deleted and recreated empty.
                    SqliteDatabase.DatabasePath = dialog.FileName
                    DatabasePathTextBox.Text = dialog.FileName
                    flag = File.Exists(SqliteDatabase.DatabasePath)
                    If flag Then File.Delete(SqliteDatabase.DatabasePath)
                    SQLiteConnection.CreateFile(SqliteDatabase.DatabasePath)
                    ExecuteDatabaseCommands(SqliteDatabase.DatabasePath)
                    ResultsGrid.DataSource = BuildRecordTable(IntConstantProvider.GetValue(6644) <> 0, IntConstantProvider.GetValue(6648))
                    InitializeColumns()
                    ConfigureGroupSummaries()
                    RecordCountLabel.Text = ResourceStrings.GetString(11101) & ResultsGridView.RowCount & ResourceStrings.GetString(11120)
                    SetupComboBoxes()
                    ConfigureControls()
                    SaveRecord(SqliteDatabase.DatabasePath)
                    LoadReportData()
                    TabHost.SelectedTab = RecordsTab
                    ResetSessions()
                    Dim setupResult As DialogResult = My.Forms.BillingSettingsForm.ShowDialog()
                    Dim doneResult As DialogResult = MessageBox.Show(ResourceStrings.GetString(14686), ResourceStrings.GetString(14749), CType(IntConstantProvider.GetValue(6652), MessageBoxButtons), CType(IntConstantProvider.GetValue(6656), MessageBoxIcon))
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(13562), CType(IntConstantProvider.GetValue(6664), MessageBoxButtons), CType(IntConstantProvider.GetValue(6668), MessageBoxIcon))
        End Try
    End Sub

    Private Sub ExecuteDatabaseCommands(ByVal databaseFile As String)
        ' The connection string is a resource prefix and suffix wrapped around the file path. The
        ' path is inserted as is, without escaping.
        Dim connectionString As String = ResourceStrings.GetString(12018) & databaseFile & ResourceStrings.GetString(14791)
        Using connection As New SQLiteConnection(connectionString)
            connection.Open()
            Dim strQuery As String = ResourceStrings.GetString(14832)
            Dim strCreate As String = ResourceStrings.GetString(15490)
            ' The first statement runs before the second on the same open connection. Any
            ' exception propagates to the calling handler, and the Using blocks still dispose the
            ' command and connection.
            Using command As New SQLiteCommand(strQuery, connection)
                command.ExecuteNonQuery()
            End Using
            Using command As New SQLiteCommand(strCreate, connection)
                ' The affected-row count is captured but not used.
                Dim affectedRows As Integer = command.ExecuteNonQuery()
            End Using
            connection.Close()
        End Using
    End Sub

End Class
