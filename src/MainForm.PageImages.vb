' Shows the report pages built for the results grid in the preview viewer, or writes them out as
' PNG files to a chosen folder. LayoutPages builds a new DesignedReport in the _currentRow field.
' It inserts one page per grid-row index, each taken from a separately prepared copy, then applies
' the PrintSettings values and zoom and switches to the preview tab. ExportPages walks the pages
' of the document obtained from that same _currentRow and draws each onto a white bitmap. It saves
' each bitmap under a name built from the folder path, the month picker and a running counter.
' Within this file only LayoutPages assigns _currentRow, so an export uses whatever layout was
' built last.
Imports DataDynamics.ActiveReports.Document

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves each page of the current report as its own PNG file in a folder the user picks, one
    ''' bitmap per page.
    ''' </summary>
    Private Sub ExportPages(ByVal sender As Object, ByVal e As EventArgs)
        Dim bounds As RectangleF
        Dim folderDialog As FolderBrowserDialog
        Dim pageNumber As Integer
        Dim reportDocument As Document
        Dim pageBitmap As Bitmap
        Dim pageGraphics As Graphics
        Dim fileName As String
        Dim nextNumber As Integer
        Dim values As String()
        ' When the grid row count equals the constant, the handler does nothing.
        If RowCountReader.Invoke(ResultsGridView) = IntConstantProvider.GetInt(7476) Then
        Else
            ' A further check on _currentRow ends the handler before any dialog is shown.
            If InstanceHolder131.Run(_currentRow) Then
                Return
            End If
            Try
                folderDialog = InstanceHolder063.Run()
                ProtectedInstanceHolder127.Invoke(folderDialog, ResourceStrings.GetString(18812))
                FolderPathSetter.Invoke(folderDialog, SqliteDatabase.ConnectionTag)
                ' Pages are written only when the dialog result matches the constant; any other
                ' result leaves the handler without saving anything.
                If ProtectedInstanceHolder018.Invoke(folderDialog) = IntConstantProvider.GetInt(7480) Then
                    pageNumber = IntConstantProvider.GetInt(7484)
                    reportDocument = InstanceHolder019.Run()
                    reportDocument = ProtectedInstanceHolder060.Invoke(_currentRow)
                    For Each reportPage As Page In SentinelHolder078.Invoke(reportDocument)
                        ProtectedInstanceHolder093.Invoke(reportPage, IntConstantProvider.GetInt(7488))
                        ' Both bitmap sizes are the page's two measurements passed through
                        ' FloorCalculator and cast to Integer, so any fractional part is dropped
                        ' rather than rounded up.
                        pageBitmap = PrintHelper16.Run(CInt(FloorCalculator.Run(ExportHelper12.Invoke(reportPage))),
                                                       CInt(FloorCalculator.Run(SharedHolder139.Invoke(reportPage))))
                        pageGraphics = GraphicsFactory.Run(pageBitmap)
                        ' The whole bitmap is filled with a white brush before the page is drawn,
                        ' so areas the page leaves empty come out white rather than keeping the
                        ' bitmap's initial pixels.
                        RectangleFiller.Invoke(pageGraphics,
                                               InstanceHolder044.Run(WhiteColorProvider.Run()),
                                               IntConstantProvider.GetInt(7492),
                                               IntConstantProvider.GetInt(7496),
                                               ExportHelper74.Invoke(pageBitmap),
                                               BitmapHeight.Invoke(pageBitmap))
                        ' bounds takes two constant offsets plus the same two page measurements
                        ' used for the bitmap, and is the area PageRenderer draws the page into.
                        SentinelHolder049.Run(bounds,
                                              IntConstantProvider.GetSingle(7500),
                                              IntConstantProvider.GetSingle(7504),
                                              ExportHelper12.Invoke(reportPage),
                                              SharedHolder139.Invoke(reportPage))
                        PageRenderer.Invoke(reportPage, pageGraphics, bounds)
                        ' The folder path is read again from the dialog for every page, so the
                        ' suffix check below runs on the unmodified path each time.
                        fileName = SentinelHolder011.Invoke(folderDialog)
                        ' The tail of the path, cut to a constant length, is compared with the
                        ' same resource string that is appended below; that outcome, mapped
                        ' through the constants, decides whether the string is added.
                        If If(TextComparer.Invoke(RightSlicer.Invoke(fileName, IntConstantProvider.GetInt(7508)),
                                              ResourceStrings.GetString(18872),
                                              IntConstantProvider.GetInt(7512) <> 0) = IntConstantProvider.GetInt(7516), 1, 0) _
                            = IntConstantProvider.GetInt(7520) Then
                            fileName = StringConcat.Run(fileName, ResourceStrings.GetString(18872))
                        End If
                        ' The slots hold the folder path, three resource strings, the month number
                        ' and the page number, and the constant indices decide their order in the
                        ' joined file path.
                        values = StringArrayFactory.Create(IntConstantProvider.GetInt(7524))
                        values(IntConstantProvider.GetInt(7528)) = fileName
                        values(IntConstantProvider.GetInt(7532)) = ResourceStrings.GetString(18875)
                        ' The month combo's selected index plus a constant is appended to a
                        ' resource-string prefix, and only the rightmost characters are kept, so
                        ' the number comes out at a fixed width.
                        values(IntConstantProvider.GetInt(7536)) =
                            RightSlicer.Invoke(
                                StringConcat.Run(ResourceStrings.GetString(18071),
                                                 SharedHolder106.Invoke(SelectedIndexReader.Invoke(MonthComboBox) +
                                                                     IntConstantProvider.GetInt(7540))),
                                IntConstantProvider.GetInt(7544))
                        values(IntConstantProvider.GetInt(7548)) = ResourceStrings.GetString(18884)
                        ' The number in the file name is pageNumber offset by a constant;
                        ' pageNumber itself only advances at the end of each pass.
                        nextNumber = pageNumber + IntConstantProvider.GetInt(7556)
                        values(IntConstantProvider.GetInt(7552)) = InstanceHolder125.Invoke(nextNumber)
                        values(IntConstantProvider.GetInt(7560)) = ResourceStrings.GetString(18887)
                        ' Each file is written in PNG format via the format object from
                        ' PngFormatProvider.
                        ImageSaver.Invoke(pageBitmap, StringConcat.Invoke(values), PngFormatProvider.Run())
                        ' Graphics and bitmap are released before the next page, so only one
                        ' page's bitmap is held at a time.
                        pageGraphics.Dispose()
                        pageBitmap.Dispose()
                        pageNumber += IntConstantProvider.GetInt(7564)
                    Next
                    ' After all pages are saved, a form is shown, U.HideWaiting is called and the
                    ' folder path is handed to InstanceHolder001.
                    DialogShower.Invoke(My.Forms.SplashForm2)
                    U.HideWaiting()
                    InstanceHolder001.Run(SentinelHolder011.Invoke(folderDialog))
                End If
            Catch ex As Exception
                ' Any exception stops the loop, so files already written stay in the folder; the
                ' message is shown with a resource-string caption.
                MessageBoxes.Run(ExceptionMessageReader.Invoke(ex),
                                 ResourceStrings.GetString(11304),
                                 IntConstantProvider.GetInt(7572),
                                 IntConstantProvider.GetInt(7576))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds _currentRow from the grid rows and shows it in ReportViewer on the preview tab.
    ''' </summary>
    Private Sub LayoutPages(ByVal sender As Object, ByVal e As EventArgs)
        ' With a row count equal to the constant, only the records tab is selected and no report
        ' is built.
        If RowCountReader.Invoke(ResultsGridView) = IntConstantProvider.GetInt(7580) Then
            SelectedTabSetter.Invoke(TabHost, RecordsTab)
        Else
            ' Settings are loaded and the shared PrintSettings values set before any
            ' DesignedReport is created; each flag is True exactly when its constant is nonzero.
            SqliteDatabase.LoadSettings()
            _detailForm = SharedHolder037.Item
            PrintSettings.ShowTitle = IntConstantProvider.GetInt(7584) <> 0
            PrintSettings.ShowDate = IntConstantProvider.GetInt(7588) <> 0
            PrintSettings.ShowLines = IntConstantProvider.GetInt(7592) <> 0
            PrintSettings.ColumnCount = IntConstantProvider.GetInt(7596)
            ' The check box state, as 1 or 0, is compared with a constant to pick one of two
            ' layouts; both replace _currentRow with a new report.
            If If(CheckedReader.Invoke(IncludeCheckBox), 1, 0) = IntConstantProvider.GetInt(7600) Then
                _currentRow = New DesignedReport()
                PrintSettings.PageMode = IntConstantProvider.GetInt(7604)
                ItemList.Invoke(_currentRow)
                ' For each index, a throwaway DesignedReport is prepared with ItemList, and one of
                ' its pages, picked by a constant, is passed with that index into _currentRow's
                ' page collection; the range end follows the grid's current row count.
                For index As Integer = IntConstantProvider.GetInt(7608) To RowCountReader.Invoke(ResultsGridView) - IntConstantProvider.GetInt(7612) Step IntConstantProvider.GetInt(7620)
                    Dim copy As New DesignedReport()
                    ItemList.Invoke(copy)
                    ProtectedInstanceHolder096.Invoke(
                        SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(_currentRow)), index,
                        ExportHelper37.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(copy)),
                                              IntConstantProvider.GetInt(7616)))
                Next
                ' In this branch the zoom is set before the document is attached to the viewer.
                ZoomSetter.Invoke(ViewerPartAccessor.Invoke(ReportViewer), IntConstantProvider.GetSingle(7624))
                SentinelHolder068.Invoke(ReportViewer, ProtectedInstanceHolder060.Invoke(_currentRow))
            Else
                _currentRow = New DesignedReport()
                PrintSettings.PageMode = IntConstantProvider.GetInt(7628)
                ItemList.Invoke(_currentRow)
                ' This branch makes two passes over index ranges built from the grid row count,
                ' both feeding pages into the same collection of _currentRow.
                For index As Integer = IntConstantProvider.GetInt(7632) To RowCountReader.Invoke(ResultsGridView) - IntConstantProvider.GetInt(7636) Step IntConstantProvider.GetInt(7644)
                    Dim copy As New DesignedReport()
                    ItemList.Invoke(copy)
                    ProtectedInstanceHolder096.Invoke(
                        SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(_currentRow)), index,
                        ExportHelper37.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(copy)),
                                              IntConstantProvider.GetInt(7640)))
                Next
                For index As Integer = IntConstantProvider.GetInt(7648) To RowCountReader.Invoke(ResultsGridView) - IntConstantProvider.GetInt(7652) Step IntConstantProvider.GetInt(7664)
                    Dim extraCopy As New DesignedReport()
                    ' PageMode is set again before each extra copy's ItemList call, so those
                    ' copies are prepared under the value from this constant rather than the one
                    ' set for the first pass.
                    PrintSettings.PageMode = IntConstantProvider.GetInt(7656)
                    ItemList.Invoke(extraCopy)
                    ProtectedInstanceHolder096.Invoke(
                        SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(_currentRow)), index,
                        ExportHelper37.Invoke(SentinelHolder078.Invoke(ProtectedInstanceHolder060.Invoke(extraCopy)),
                                              IntConstantProvider.GetInt(7660)))
                Next
                ' Here the document is attached first and the zoom applied afterwards.
                SentinelHolder068.Invoke(ReportViewer, ProtectedInstanceHolder060.Invoke(_currentRow))
                ZoomSetter.Invoke(ViewerPartAccessor.Invoke(ReportViewer), IntConstantProvider.GetSingle(7668))
            End If
            SelectedTabSetter.Invoke(TabHost, PreviewTab)
        End If
    End Sub

End Class
