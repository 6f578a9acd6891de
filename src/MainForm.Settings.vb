' Fills a results grid and a group of settings controls, reads stored settings from a SQLite
' database into those controls, writes them back, and adds export buttons to a report viewer
' toolbar. InitializeData binds the grid and applies default selections. It calls SetupComboBoxes
' for the month list. LoadReportData and SaveSettings handle the same fields: paper size, tab
' alignment, three check boxes, month and year. If LoadReportData runs after InitializeData, the
' stored values replace the defaults. SetupToolbar connects the new toolbar buttons to
' ExportToPdf, ExportToExcel and ExportPagesToImages.
Imports System.Data.SQLite

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Binds StateHolder.Payload to the grid before the columns and group summaries are configured,
    ''' so those steps act on a grid that already has its data source. It then applies starting
    ''' values: today's date, two combo box indexes taken from constants, and the records tab.
    ''' </summary>
    Private Sub InitializeData()
        DataSourceWriter.Invoke(Me.ResultsGrid, StateHolder.Payload)
        Call Me.InitializeColumns()
        Call Me.ConfigureGroupSummaries()
        ' The label joins a prefix string, the formatted row count and a suffix string. It reads
        ' the count after binding, so the count reflects the rows in the payload.
        ControlTextSetter.Invoke(Me.RecordCountLabel, StringConcat.Invoke(ResourceStrings.GetString(11101), SharedHolder106.Invoke(RowCountReader.Invoke(Me.ResultsGridView)), ResourceStrings.GetString(11120)))
        Call Me.SetupComboBoxes()
        Call Me.ConfigureControls()
        DateValueSetter.Invoke(Me.StartDatePicker, NowReader.Invoke())
        SelectedIndexWriter.Invoke(Me.PaperSizeComboBox, IntConstantProvider.GetValue(6460))
        SelectedIndexWriter.Invoke(Me.TabAlignmentComboBox, IntConstantProvider.GetValue(6464))
        SelectedTabSetter.Invoke(Me.TabHost, Me.RecordsTab)

    End Sub
    ''' <summary>
    ''' Adds twelve entries to MonthComboBox in a fixed order, one per resource string, then selects
    ''' one by position. Reordering these additions changes which entry is selected for a given
    ''' month.
    ''' </summary>
    Private Sub SetupComboBoxes()


        ' Runs on the same item collection before any entries are added to it.
        Call Index.Invoke(ExportHelper87.Invoke(Me.MonthComboBox))

        Dim x As ComboBox = Me.MonthComboBox
        Dim dcmbCurYear As Integer = ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13188))
        Call ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13201))
        Dim dcmbCurYear6 As Integer = ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13222))
        Dim dcmbCurYear7 As Integer = ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13235))
        Call ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13248))
        Call ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13263))
        Dim dcmbCurYear8 As Integer = ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13280))
        Call ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13295))
        Dim dcmbCurYear9 As Integer = ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13310))
        Dim dcmbCurYear10 As Integer = ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13325))
        Call ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13338))
        Dim dcmbCurYear11 As Integer = ProtectedInstanceHolder118.Invoke(ExportHelper87.Invoke(x), ResourceStrings.GetString(13357))

        x = SelectorHolder129.Selector
        ' The index is the current month number (1 to 12) minus a constant. The entry order above
        ' must therefore line up with month numbers, or the wrong entry is chosen.
        Call SelectedIndexWriter.Invoke(Me.MonthComboBox, MonthReader.Invoke(NowReader.Invoke()) - IntConstantProvider.GetValue(6468))
    End Sub
    ''' <summary>
    ''' Opens a connection, runs one query and copies columns of the result into seven controls.
    ''' Integer columns become combo box indexes, boolean columns set the check boxes, and the year
    ''' column fills the text box. The nested Using blocks dispose the reader, then the command,
    ''' then the connection, even when an exception is thrown.
    ''' </summary>
    Public Sub LoadReportData()

        Try
            Using connection As SQLiteConnection = ConnectionFactory.Run(SqliteDatabase.OpenConnection(SqliteDatabase.DatabasePath))
                ' This conditional step on the new connection happens before the query runs, so
                ' anything it sets up is already in place when the command executes.
                If ProtectedInstanceHolder017.Invoke(connection) = IntConstantProvider.GetValue(6472) Then
                    SharedHolder100.Invoke(connection)
                End If

                Dim query As String = ResourceStrings.GetString(13372)
                Using command As SQLiteCommand = CommandFactory.Run(query, connection)
                    Using reader As SQLiteDataReader = ProtectedInstanceHolder042.Invoke(command)
                        ' Controls change only when this check on the reader passes. Otherwise
                        ' every control keeps the value it already had.
                        If SentinelHolder102.Invoke(reader) Then
                            SelectedIndexWriter.Invoke(Me.PaperSizeComboBox, IntegerConverter.Invoke(HandlerOwnerResolver.Execute(ProtectedInstanceHolder064.Invoke(reader, ResourceStrings.GetString(13429)))))
                            SelectedIndexWriter.Invoke(Me.TabAlignmentComboBox, IntegerConverter.Invoke(HandlerOwnerResolver.Execute(ProtectedInstanceHolder064.Invoke(reader, ResourceStrings.GetString(13448)))))
                            CheckedWriter.Invoke(Me.ActiveCheckBox, BooleanConverter.Execute(HandlerOwnerResolver.Execute(ProtectedInstanceHolder064.Invoke(reader, ResourceStrings.GetString(13471)))))
                            CheckedWriter.Invoke(Me.IncludeCheckBox, BooleanConverter.Execute(HandlerOwnerResolver.Execute(ProtectedInstanceHolder064.Invoke(reader, ResourceStrings.GetString(13490)))))
                            CheckedWriter.Invoke(Me.PrintReceiptCheckBox, BooleanConverter.Execute(HandlerOwnerResolver.Execute(ProtectedInstanceHolder064.Invoke(reader, ResourceStrings.GetString(13509)))))
                            SelectedIndexWriter.Invoke(Me.MonthComboBox, IntegerConverter.Invoke(HandlerOwnerResolver.Execute(ProtectedInstanceHolder064.Invoke(reader, ResourceStrings.GetString(13534)))))
                            ' The year goes through a different conversion from the other columns
                            ' and is written as text, not as an index or a checked state.
                            ProtectedInstanceHolder079.Invoke(Me.YearTextBox, SentinelHolder059.Invoke(ProtectedInstanceHolder064.Invoke(reader, ResourceStrings.GetString(13549))))
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Any failure while opening, querying or converting ends up here. The message shows a
            ' fixed prefix plus the exception text. Controls set before the failing column keep
            ' their new values.
            MessageBoxes.Execute(StringConcat.Execute(ResourceStrings.GetString(3197), ExceptionMessageReader.Invoke(ex)), ResourceStrings.GetString(13562), IntConstantProvider.GetValue(6488), IntConstantProvider.GetValue(6492))
        End Try


    End Sub

    ''' <summary>
    ''' Writes the current control values with one parameterised command. Unlike LoadReportData, it
    ''' has no Try block, so any exception raised here reaches the caller, including one from the
    ''' year parse.
    ''' </summary>
    Private Sub SaveSettings()

        Dim cQuery As String = String.Empty
        cQuery = ResourceStrings.GetString(13573)
        Using connection As SQLiteConnection = ConnectionFactory.Run(SqliteDatabase.OpenConnection(SqliteDatabase.DatabasePath))
            Using cmd As SQLiteCommand = CommandFactory.Run(cQuery, connection)
                Dim cParam As SQLiteParameterCollection = ProtectedInstanceHolder099.Invoke(cmd)

                ' The first parameter is a constant, not a control value.
                Dim param As SQLiteParameter = ParameterAdder.Invoke(cParam, ResourceStrings.GetString(13995), IntConstantProvider.GetValue(6496))

                Call ParameterAdder.Invoke(cParam, ResourceStrings.GetString(14012), SelectedIndexReader.Invoke(Me.PaperSizeComboBox))
                Call ParameterAdder.Invoke(cParam, ResourceStrings.GetString(14033), SelectedIndexReader.Invoke(Me.TabAlignmentComboBox))
                ' Each check box is stored as one of two integer constants, chosen by its checked
                ' state. LoadReportData turns these back into booleans, so the pair must stay
                ' convertible by BooleanConverter.
                param = ParameterAdder.Invoke(cParam, ResourceStrings.GetString(14058), If(CheckedReader.Invoke(Me.ActiveCheckBox), IntConstantProvider.GetValue(6504), IntConstantProvider.GetValue(6500)))
                param = ParameterAdder.Invoke(cParam, ResourceStrings.GetString(14079), If(CheckedReader.Invoke(Me.IncludeCheckBox), IntConstantProvider.GetValue(6512), IntConstantProvider.GetValue(6508)))
                param = ParameterAdder.Invoke(cParam, ResourceStrings.GetString(14100), If(CheckedReader.Invoke(Me.PrintReceiptCheckBox), IntConstantProvider.GetValue(6520), IntConstantProvider.GetValue(6516)))
                param = ParameterAdder.Invoke(cParam, ResourceStrings.GetString(14127), SelectedIndexReader.Invoke(Me.MonthComboBox))
                ' The year text box content is parsed into a number before it is bound.
                Call ParameterAdder.Invoke(cParam, ResourceStrings.GetString(14144), Parser.Invoke(ExportHelper07.Invoke(Me.YearTextBox)))


                cParam = SharedHolder003.Parameters
                ' Executes once, after all eight parameters are added. Moving this call earlier
                ' would run the command with parameters missing.
                ExportHelper31.Invoke(cmd)
            End Using
        End Using

    End Sub



    ''' <summary>
    ''' Removes one item from the viewer toolbar, then adds three buttons and attaches their click
    ''' handlers. An extra value is applied to a button only when SharedHolder131 returns True for
    ''' ConnectionTag joined with that button's resource string. The same joined string is passed to
    ''' PrintHelper31.
    ''' </summary>
    Private Sub SetupToolbar()

        ' The removal runs before any additions, so the constant index refers to the toolbar's own
        ' items.
        ToolItemRemover.Invoke(ToolsAccessor.Invoke(ToolStripAccessor.Invoke(ViewerToolbarAccessor.Invoke(Me.ReportViewer))), IntConstantProvider.GetValue(6532))

        Dim cPrint As Windows.Forms.ToolStripButton
        Dim cPdf As Windows.Forms.ToolStripButton = InstanceHolder130.Execute(ResourceStrings.GetString(14159))
        Dim toolIndex As Integer = ToolItemAdder.Invoke(ToolsAccessor.Invoke(ToolStripAccessor.Invoke(ViewerToolbarAccessor.Invoke(Me.ReportViewer))), cPdf)
        Dim eXport As Windows.Forms.ToolStripButton
        Dim viwer As DataDynamics.ActiveReports.Viewer.Viewer


        If SharedHolder131.Execute(StringConcat.Execute(SqliteDatabase.ConnectionTag, ResourceStrings.GetString(14188))) = True Then
            Call SentinelHolder058.Invoke(cPdf, PrintHelper31.Execute(StringConcat.Execute(SqliteDatabase.ConnectionTag, ResourceStrings.GetString(14188))))
        End If
        SharedHolder086.Invoke(cPdf, New EventHandler(AddressOf Me.ExportToPdf))

        eXport = InstanceHolder130.Execute(ResourceStrings.GetString(14211))
        Call ToolItemAdder.Invoke(ToolsAccessor.Invoke(ToolStripAccessor.Invoke(ViewerToolbarAccessor.Invoke(Me.ReportViewer))), eXport)
        If SharedHolder131.Execute(StringConcat.Execute(SqliteDatabase.ConnectionTag, ResourceStrings.GetString(14240))) = True Then
            Call SentinelHolder058.Invoke(eXport, PrintHelper31.Execute(StringConcat.Execute(SqliteDatabase.ConnectionTag, ResourceStrings.GetString(14240))))
        End If
        SharedHolder086.Invoke(eXport, New EventHandler(AddressOf Me.ExportToExcel))

        ' The state comes from a constant compared with zero, so it is fixed and does not depend
        ' on data.
        ButtonStateSetter.Invoke(eXport, IntConstantProvider.GetValue(6536) <> 0)
        cPrint = InstanceHolder130.Execute(ResourceStrings.GetString(14263))
        toolIndex = ToolItemAdder.Invoke(ToolsAccessor.Invoke(ToolStripAccessor.Invoke(ViewerToolbarAccessor.Invoke(Me.ReportViewer))), cPrint)
        If SharedHolder131.Execute(StringConcat.Execute(SqliteDatabase.ConnectionTag, ResourceStrings.GetString(14292))) = True Then
            Call SentinelHolder058.Invoke(cPrint, PrintHelper31.Execute(StringConcat.Execute(SqliteDatabase.ConnectionTag, ResourceStrings.GetString(14292))))
        End If
        SharedHolder086.Invoke(cPrint, New EventHandler(AddressOf Me.ExportPagesToImages))
        viwer = Me.ReportViewer
        ' The viewer flag is also fixed by a constant compared with zero.
        ViewerFlagSetter.Invoke(SharedHolder056.Invoke(viwer), IntConstantProvider.GetValue(6540) <> 0)

        viwer = SharedHolder081.ReportViewer
    End Sub

    ''' <summary>
    ''' The body is empty, so attaching this handler to a KeyDown event changes nothing.
    ''' </summary>
    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

    End Sub
End Class
