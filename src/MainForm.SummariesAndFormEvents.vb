' Handles the main form's row saving, grid summaries and window events. SaveRowsToDatabase builds
' a connection string, hands the connection to a helper once, then runs one parameterized command
' per row of the given table over that shared connection. ConfigureGroupSummaries rebuilds the
' results grid's footer and group sums for two columns. The key handlers route keys to record
' actions, closing asks for confirmation before saving settings and exiting, and loading sets
' fonts, titles and combo box choices before calling InitializeData and then SetupToolbar.
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports System.Data.SQLite
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The same SQL text is reused for every row, but each row gets a fresh command, so parameters
    ''' never carry over from one row to the next.
    ''' </summary>
    Private Sub SaveRowsToDatabase(ByVal table As DataTable)
        ' The connection string is three pieces joined together, and the middle piece is a path
        ' value passed through NormalizeText.
        Dim connectionString As String = StringConcat.Invoke(ResourceStrings.GetString(12018), IniUtilities.NormalizeText(SharedHolder120.Run()), ResourceStrings.GetString(12043))
        Using connection As SQLiteConnection = SentinelHolder091.Execute(connectionString)
            SharedHolder100.Invoke(connection)

            Dim sql As String = ResourceStrings.GetString(12098)
            ' Rows come from a helper applied to the table, so which rows are written depends on
            ' that helper; if it yields no rows, nothing is written.
            For Each row As DataRow In ProtectedInstanceHolder080.Invoke(table)
                Using command As SQLiteCommand = CommandFactory.Run(sql, connection)
                    ' Twelve parameters are bound, each pairing one parameter name with one column
                    ' of the current row, so adding a column to the statement needs a matching
                    ' pair here.
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5249), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(10677)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5272), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2899)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5299), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2924)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5320), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2943)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5337), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2958)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5358), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2977)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5377), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(10698)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5398), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2994)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5419), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(11497)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5444), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(2134)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5486), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(3074)))
                    ParameterAdder.Invoke(ProtectedInstanceHolder099.Invoke(command), ResourceStrings.GetString(5467), ProtectedInstanceHolder003.Invoke(row, ResourceStrings.GetString(3057)))
                    ' Executes this row's command; an exception here leaves the loop, and both
                    ' Using blocks still dispose the command and the connection.
                    Dim affectedRows As Integer = ExportHelper31.Invoke(command)
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Groups are expanded and existing group summary items are cleared first, so repeated calls
    ''' rebuild the summaries instead of stacking duplicates.
    ''' </summary>
    Public Sub ConfigureGroupSummaries()
        GroupsExpander.Invoke(ResultsGridView)
        ColumnsClearer.Invoke(GroupSummaryAccessor.Invoke(ResultsGridView))
        ShowFooterSetter.Invoke(ViewOptionsAccessor.Invoke(ResultsGridView), True)
        GroupFooterShowModeSetter.Invoke(ViewOptionsAccessor.Invoke(ResultsGridView), GroupFooterShowMode.VisibleAlways)

        Dim secondColumn As GridColumn
        Dim firstColumn As GridColumn = ColumnFactory.Run()
        ' The summary settings are applied to the grid's own column found by field name, not to
        ' the column created on the line before.
        firstColumn = ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(ResultsGridView), ResourceStrings.GetString(2924))
        SentinelHolder004.Invoke(SentinelHolder057.Invoke(firstColumn), DevExpress.Data.SummaryItemType.Sum)
        SummaryDisplayFormatSetter.Invoke(SentinelHolder057.Invoke(firstColumn), ResourceStrings.GetString(12728))
        ' Using the same field name as the column lookup ties this group sum to that column's
        ' values.
        Dim groupSummaryItem As GridGroupSummaryItem = GroupSummaryAdder.Invoke(GroupSummaryAccessor.Invoke(ResultsGridView), DevExpress.Data.SummaryItemType.Sum, ResourceStrings.GetString(2924))
        secondColumn = ColumnFactory.Run()
        secondColumn = ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(ResultsGridView), ResourceStrings.GetString(3057))
        SentinelHolder004.Invoke(SentinelHolder057.Invoke(secondColumn), DevExpress.Data.SummaryItemType.Sum)
        SummaryDisplayFormatSetter.Invoke(SentinelHolder057.Invoke(secondColumn), ResourceStrings.GetString(12765))
        GroupSummaryAdder.Invoke(GroupSummaryAccessor.Invoke(ResultsGridView), DevExpress.Data.SummaryItemType.Sum, ResourceStrings.GetString(3057))
    End Sub

    Private Sub HandleKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' When the pressed character's code equals one configured value, a helper runs with a
        ' resource string.
        If CharCodeConverter.Run(KeyCharReader.Invoke(e)) = IntConstantProvider.GetInt32(6368) Then
            SentinelHolder062.Invoke(e, True)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If

        ' Every key press is marked handled, whether it matched or not, so no typed character
        ' reaches the control's default handling.
        SentinelHolder062.Invoke(e, True)
    End Sub

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        ' The OK or Cancel choice is converted to a byte before it is compared with
        ' DialogResult.OK.
        Dim answer As Byte = CType(Mapper.Run(ResourceStrings.GetString(12788), ResourceStrings.GetString(12867), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1), Byte)
        If answer = DialogResult.OK Then
            ' Settings are saved only when this check on the database path box passes; either way,
            ' the form is then torn down and the application exits.
            If TextLengthReader.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) Or Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) = ResourceStrings.GetString(3310) Then
                SaveSettings()
            End If
            ProtectedInstanceHolder094.Invoke(Me)
            PrintHelper09.Run(Me)
            ExitHelper.Run()
        Else
            ' Setting Cancel keeps the form open when the user picks Cancel.
            CancelSetter.Invoke(e, True)
        End If
    End Sub

    Private Sub HandleKeyDown2(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Subtracting a base key code turns the key into an offset: 0 adds, 1 edits, 2 deletes, 4
        ' shows the sales report and 6 lays out pages. For example, a key two above the base
        ' reaches the delete case; offsets 3, 5 and 7, and any others, do nothing.
        Select Case CInt(KeyEventReader.Invoke(e)) - IntConstantProvider.GetInt32(6420)
            Case 0
                AddRecord(sender, e)
            Case 1
                EditFocusedRecord(sender, e)
            Case 2
                DeleteFocusedRecord(sender, e)
            Case 4
                ShowSalesReport(sender, e)
            Case 6
                LayoutPages(sender, e)
            Case 7

        End Select
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)
        ' Sets a bold font, measured in points, from a resource font name and a configured size.
        PrintHelper22.Run(FontFactory.Create(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(6424), FontStyle.Bold, GraphicsUnit.Point, CType(163, Byte)))
        ' The title joins two resource strings around a slice of the helper's returned text, taken
        ' with the arguments 10 and 11.
        ControlTextSetter.Invoke(Me, StringConcat.Invoke(ResourceStrings.GetString(12906), TextSlicer.Invoke(InstanceHolder012.Run(), 10, 11), ResourceStrings.GetString(13027)))
        ControlTextSetter.Invoke(HeaderLabel, ProductNameReader.Run())
        ExportHelper58.Invoke(Me, FormWindowState.Maximized)

        ' Two paper size choices are added first, so the configured selected index must point at
        ' one of them.
        ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(PaperSizeComboBox), ResourceStrings.GetString(13064))
        ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(PaperSizeComboBox), ResourceStrings.GetString(13101))
        SelectedIndexWriter.Invoke(PaperSizeComboBox, IntConstantProvider.GetInt32(6452))

        ' Four tab alignment choices are added before the selected index is set from a configured
        ' value.
        ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(TabAlignmentComboBox), ResourceStrings.GetString(13158))
        ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(TabAlignmentComboBox), ResourceStrings.GetString(13163))
        ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(TabAlignmentComboBox), ResourceStrings.GetString(13172))
        ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(TabAlignmentComboBox), ResourceStrings.GetString(13181))
        SelectedIndexWriter.Invoke(TabAlignmentComboBox, IntConstantProvider.GetInt32(6456))
        ' InitializeData runs only after both combo boxes are filled, and SetupToolbar runs last.
        InitializeData()
        SetupToolbar()
    End Sub

End Class
