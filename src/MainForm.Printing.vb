' Handles the search, reload and print-preview actions of MainForm by rebinding ResultsGrid
' through BuildRecordTable, or by building SalesReport or DesignedReport objects and putting them
' in ReportViewer on PreviewTab. The two grid handlers share one sequence: BuildRecordTable,
' InitializeColumns, ConfigureGroupSummaries, then a switch to RecordsTab. The two report handlers
' first compare ResultsGridView's row count with a constant and show RecordsTab instead when it
' matches. Before building anything they call SqliteDatabase.LoadSettings and set PrintSettings
' fields, and they keep the built reports in the _currentRow and _detailForm fields between calls.
Option Explicit On
Option Strict On

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Acts only when the trimmed search text passes both checks and the typed character's code
    ''' equals a set constant. VB's Or evaluates both operands, so the search box is read and
    ''' trimmed twice.
    ''' </summary>
    Private Sub HandleKeyPress2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim isInvalid As Boolean = TextComparer.Invoke(LeftTrimmer.Run(ExportHelper07.Invoke(SearchTextBox)), "", IntConstantProvider.GetInt(7020) <> 0) = IntConstantProvider.GetInt(7024) Or DefaultValueHolder.Invoke(LeftTrimmer.Run(ExportHelper07.Invoke(SearchTextBox))) = IntConstantProvider.GetInt(7028)
        If Not isInvalid Then
            isInvalid = CharCodeConverter.Run(KeyCharReader.Invoke(e)) = IntConstantProvider.GetInt(7032)
            If isInvalid Then
                ' When the database path's length or its parsed text matches these checks, the
                ' search box is cleared, e is updated through SentinelHolder062, and the grid is
                ' left as it was.
                If TextLengthReader.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) = IntConstantProvider.GetInt(7036) Or TextComparer.Invoke(Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)), "", IntConstantProvider.GetInt(7040) <> 0) = IntConstantProvider.GetInt(7044) Then
                    ProtectedInstanceHolder079.Invoke(SearchTextBox, "")
                    SentinelHolder062.Invoke(e, IntConstantProvider.GetInt(7048) <> 0)
                    Return
                End If
                ' Otherwise the trimmed search text goes through three nested calls, each given a
                ' resource string and an empty string, and the result is written back to
                ' SearchTextBox.
                SentinelHolder062.Invoke(e, IntConstantProvider.GetInt(7052) <> 0)
                ProtectedInstanceHolder079.Invoke(SearchTextBox, ProtectedInstanceHolder040.Run(ProtectedInstanceHolder040.Run(InstanceHolder123.Invoke(LeftTrimmer.Run(ExportHelper07.Invoke(SearchTextBox)), ResourceStrings.GetString(3516), "", IntConstantProvider.GetInt(7056), IntConstantProvider.GetInt(7060), CType(IntConstantProvider.GetInt(7064), CompareMethod)), ResourceStrings.GetString(18486), ""), ResourceStrings.GetString(18489), ""))
                ' The rewritten text stays in SearchTextBox only while the grid is rebound and
                ' configured. It is cleared afterwards, so the box is empty once RecordsTab shows.
                DataSourceWriter.Invoke(ResultsGrid, BuildRecordTable(IntConstantProvider.GetInt(7068) <> 0, IntConstantProvider.GetInt(7072)))
                InitializeColumns()
                ConfigureGroupSummaries()
                ProtectedInstanceHolder079.Invoke(SearchTextBox, "")
                SelectedTabSetter.Invoke(TabHost, RecordsTab)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the grid with the same database-path checks and the same sequence as the key
    ''' handler, but leaves the search text alone when the path passes.
    ''' </summary>
    Private Sub ReloadRecords(ByVal sender As Object, ByVal e As System.EventArgs)
        If TextLengthReader.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) = IntConstantProvider.GetInt(7076) Or TextComparer.Invoke(Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)), "", IntConstantProvider.GetInt(7080) <> 0) = IntConstantProvider.GetInt(7084) Then
            ProtectedInstanceHolder079.Invoke(SearchTextBox, "")
        Else
            Try
                DataSourceWriter.Invoke(ResultsGrid, BuildRecordTable(IntConstantProvider.GetInt(7088) <> 0, IntConstantProvider.GetInt(7092)))
                InitializeColumns()
                ConfigureGroupSummaries()
                SelectedTabSetter.Invoke(TabHost, RecordsTab)
            Catch ex As Exception
                ' On a failure anywhere in the binding sequence, the exception goes to
                ' PrintHelper14.Run, a message shows a resource string joined with the exception
                ' message, and SharedHolder028.Run is called. The tab switch is skipped if the
                ' failure comes before it.
                PrintHelper14.Run(ex)
                Dim result As DialogResult = MessageBoxes.Run(StringConcat.Run(ResourceStrings.GetString(18492), ExceptionMessageReader.Invoke(ex)), ResourceStrings.GetString(11304), CType(IntConstantProvider.GetInt(7096), MessageBoxButtons), CType(IntConstantProvider.GetInt(7100), MessageBoxIcon))
                SharedHolder028.Run()
            End Try
        End If
    End Sub

    Private Sub ShowSalesReport(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When the row count equals the constant, no report is built and the records tab is shown
        ' instead.
        Dim isEmpty As Boolean = RowCountReader.Invoke(ResultsGridView) = IntConstantProvider.GetInt(7104)
        If isEmpty Then
            SelectedTabSetter.Invoke(TabHost, RecordsTab)
        Else
            SqliteDatabase.LoadSettings()
            _currentRow = DesignedReportHolder.Report
            ' Each print job counts its report pages from the first again.
            SalesReport._cacheSlot = 0
            ' The checkbox becomes 1 when checked and 0 when not, and that number is compared with
            ' a constant to choose the single or the combined branch.
            Dim isSingle As Boolean = (If(CheckedReader.Invoke(IncludeCheckBox), 1, 0)) = IntConstantProvider.GetInt(7108)
            If isSingle Then
                PrintSettings.ReportMode = CByte(IntConstantProvider.GetInt(7112))
                ' Single branch: one SalesReport is built under this mode and given straight to
                ' the viewer.
                _detailForm = New SalesReport()
                ItemList.Invoke(_detailForm)
                SentinelHolder068.Invoke(ReportViewer, ProtectedInstanceHolder060.Invoke(_detailForm))
                ZoomSetter.Invoke(ViewerPartAccessor.Invoke(ReportViewer), IntConstantProvider.GetValue(7116))
            Else
                PrintSettings.ReportMode = CByte(IntConstantProvider.GetInt(7120))
                _detailForm = New SalesReport()
                ItemList.Invoke(_detailForm)
                Dim report As New SalesReport()
                ItemList.Invoke(report)
                ' Combined branch: every index from the start up to the helper report's count
                ' minus the offset is read from the helper report's collection and passed with
                ' _detailForm's collection to ProtectedInstanceHolder061. If that upper bound is
                ' below the start, the body never runs and _detailForm is shown as built.
                Dim i As Integer = IntConstantProvider.GetInt(7124)
                Dim j As Integer = SharedHolder108.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(report))) - IntConstantProvider.GetInt(7128)
                Do While i <= j
                    Dim pageIndex As Integer = ProtectedInstanceHolder061.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(_detailForm)), ExportHelper37.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(report)), i))
                    i += IntConstantProvider.GetInt(7132)
                Loop
                ' Only _detailForm goes to the viewer. The helper report serves just as a source
                ' of elements.
                SentinelHolder068.Invoke(ReportViewer, ProtectedInstanceHolder060.Invoke(_detailForm))
                ZoomSetter.Invoke(ViewerPartAccessor.Invoke(ReportViewer), IntConstantProvider.GetValue(7136))
            End If
            SelectedTabSetter.Invoke(TabHost, PreviewTab)
        End If
    End Sub

    Private Sub RebuildItems(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim isEmpty As Boolean = RowCountReader.Invoke(ResultsGridView) = IntConstantProvider.GetInt(7140)
        If isEmpty Then
            ' With no rows to print, a message is shown before the switch back to the records tab.
            Dim result As DialogResult = MessageBoxes.Run(ResourceStrings.GetString(18507), ResourceStrings.GetString(3322), CType(IntConstantProvider.GetInt(7144), MessageBoxButtons), CType(IntConstantProvider.GetInt(7148), MessageBoxIcon))
            SelectedTabSetter.Invoke(TabHost, RecordsTab)
        Else
            SqliteDatabase.LoadSettings()
            ' These four settings are assigned after LoadSettings, so they are the values in place
            ' while the reports below are built.
            PrintSettings.OpenTab = IntConstantProvider.GetInt(7152) <> 0
            PrintSettings.Preview = IntConstantProvider.GetInt(7156) <> 0
            PrintSettings.OpenTabOutlook = IntConstantProvider.GetInt(7160) <> 0
            PrintSettings.ReportQuality = CByte(IntConstantProvider.GetInt(7164))
            Dim isSingle As Boolean = (If(CheckedReader.Invoke(IncludeCheckBox), 1, 0)) = IntConstantProvider.GetInt(7168)
            If isSingle Then
                _currentRow = New DesignedReport()
                PrintSettings.ReportMode = CByte(IntConstantProvider.GetInt(7172))
                ItemList.Invoke(_currentRow)
                ' One fresh DesignedReport is built per grid row. For row index i, the element at
                ' a fixed index of that page's collection is passed with i and _currentRow's
                ' collection to ProtectedInstanceHolder096, so _currentRow receives one call per
                ' row.
                Dim i As Integer = IntConstantProvider.GetInt(7176)
                Dim j As Integer = RowCountReader.Invoke(ResultsGridView) - IntConstantProvider.GetInt(7180)
                Do While i <= j
                    Dim pageReport As New DesignedReport()
                    ItemList.Invoke(pageReport)
                    ProtectedInstanceHolder096.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(_currentRow)), i, ExportHelper37.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(pageReport)), IntConstantProvider.GetInt(7184)))
                    i += IntConstantProvider.GetInt(7188)
                Loop
                ZoomSetter.Invoke(ViewerPartAccessor.Invoke(ReportViewer), IntConstantProvider.GetValue(7192))
                SentinelHolder068.Invoke(ReportViewer, ProtectedInstanceHolder060.Invoke(_currentRow))
            Else
                _currentRow = New DesignedReport()
                PrintSettings.ReportMode = CByte(IntConstantProvider.GetInt(7196))
                ItemList.Invoke(_currentRow)
                Dim i As Integer = IntConstantProvider.GetInt(7200)
                Dim j As Integer = RowCountReader.Invoke(ResultsGridView) - IntConstantProvider.GetInt(7204)
                Do While i <= j
                    Dim pageReport As New DesignedReport()
                    ItemList.Invoke(pageReport)
                    ProtectedInstanceHolder096.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(_currentRow)), i, ExportHelper37.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(pageReport)), IntConstantProvider.GetInt(7208)))
                    i += IntConstantProvider.GetInt(7212)
                Loop

                ' Second pass over the same row range. ReportMode is reassigned before each page
                ' is built, so these pages are made under the mode set here rather than the one
                ' set before the first pass, and that mode stays in PrintSettings after the method
                ' returns.
                Dim i2 As Integer = IntConstantProvider.GetInt(7216)
                Dim j2 As Integer = RowCountReader.Invoke(ResultsGridView) - IntConstantProvider.GetInt(7220)
                Do While i2 <= j2
                    Dim pageReport As New DesignedReport()
                    PrintSettings.ReportMode = CByte(IntConstantProvider.GetInt(7224))
                    ItemList.Invoke(pageReport)
                    ProtectedInstanceHolder096.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(_currentRow)), i2, ExportHelper37.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(pageReport)), IntConstantProvider.GetInt(7228)))
                    i2 += IntConstantProvider.GetInt(7232)
                Loop

                SentinelHolder068.Invoke(ReportViewer, ProtectedInstanceHolder060.Invoke(_currentRow))
                ZoomSetter.Invoke(ViewerPartAccessor.Invoke(ReportViewer), IntConstantProvider.GetValue(7236))
            End If
            ' Both branches end on PreviewTab with _currentRow in the viewer. _currentRow keeps
            ' that report until the next call replaces it.
            SelectedTabSetter.Invoke(TabHost, PreviewTab)
        End If
    End Sub

End Class
