' Exports the report shown in the viewer to a PDF or Excel file, or writes each page of a report
' as a PNG image into a chosen folder, then opens the result through the shell. Each handler
' follows the same path. It returns silently when the results grid is empty, picks the first of
' _currentRow and _detailForm whose document has pages, and shows a message and stops when neither
' has any. It then asks the user for a destination. Errors from the dialogs or the export appear
' in a message box instead of propagating.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Export.Pdf
Imports DataDynamics.ActiveReports.Export.Xls

Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ExportToPdf(ByVal sender As Object, ByVal e As EventArgs)
        If Me.ResultsGridView.RowCount = 0 Then
            Return
        End If

        Dim MyReport As ActiveReport = Nothing
        ' _currentRow is chosen over _detailForm when both have pages, and a report that exists
        ' but has zero pages counts as absent.
        If _currentRow IsNot Nothing AndAlso _currentRow.Document.Pages.Count > 0 Then
            MyReport = _currentRow
        ElseIf _detailForm IsNot Nothing AndAlso _detailForm.Document.Pages.Count > 0 Then
            MyReport = _detailForm
        Else
            MessageBox.Show(R.you_dont_have_any_reports_to_export, R.too_bad, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim Pdf As New PdfExport
        Dim SL As New SaveFileDialog
        With SL
            .Title = R.title_Choose_File_Name
            .Filter = "PDF Files|*.pdf"
            .DefaultExt = ".pdf"
            .InitialDirectory = IniUtilities.NormalizeText(U.GetDesktopDirectory)
            .RestoreDirectory = True
        End With

        ' Cancelling the dialog writes and opens nothing. A failure ends as a message box, as in
        ' the other exports.
        Try
            If SL.ShowDialog() = DialogResult.OK Then
                ' The file is written from the viewer's document, not from MyReport, so the choice
                ' above only decides whether the export goes ahead. Process.Start then opens the
                ' new file with the program the system associates with .pdf.
                Pdf.Export(Me.ReportViewer.Document, SL.FileName)
                Process.Start(SL.FileName)
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, R.Sorry, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ExportToExcel(ByVal sender As Object, ByVal e As EventArgs)
        If Me.ResultsGridView.RowCount = 0 Then
            Return
        End If

        Dim MyReport As ActiveReport = Nothing
        If _currentRow IsNot Nothing AndAlso _currentRow.Document.Pages.Count > 0 Then
            MyReport = _currentRow
        ElseIf _detailForm IsNot Nothing AndAlso _detailForm.Document.Pages.Count > 0 Then
            MyReport = _detailForm
        Else
            MessageBox.Show(R.you_dont_have_any_reports_to_export, R.too_bad, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Unlike the PDF export, the dialog setup also sits inside the Try, so a failure there is
        ' reported as well.
        Try
            Dim SL As New SaveFileDialog
            With SL
                .Title = R.title_Choose_File_Name
                .Filter = "Excel Files|*.xls"
                .DefaultExt = ".xls"
                .InitialDirectory = IniUtilities.NormalizeText(U.GetDesktopDirectory)
                .RestoreDirectory = True
            End With

            If SL.ShowDialog() = DialogResult.OK Then
                Dim Xls As New XlsExport
                ' As with the PDF export, the content comes from the viewer's document.
                Xls.Export(Me.ReportViewer.Document, SL.FileName)
                Process.Start(SL.FileName)
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, R.Sorry, MessageBoxButtons.OK,
                               MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub ExportPagesToImages(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If Me.ResultsGridView.RowCount = 0 Then
                Return
            End If

            Dim MyReport As ActiveReport = Nothing
            If _currentRow IsNot Nothing AndAlso _currentRow.Document.Pages.Count > 0 Then
                MyReport = _currentRow
            ElseIf _detailForm IsNot Nothing AndAlso _detailForm.Document.Pages.Count > 0 Then
                MyReport = _detailForm
            Else
                MessageBox.Show(R.you_dont_have_any_reports_to_export, R.too_bad, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim sl As New System.Windows.Forms.FolderBrowserDialog
            sl.Description = R.FolderBrowser_Select_Path_to_save_Images
            sl.SelectedPath = IniUtilities.NormalizeText(U.GetDesktopDirectory) & ResourceStrings.GetString(18865)
            Dim p As String
            Dim c As Integer
            If sl.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                p = sl.SelectedPath
                ' The trailing separator makes p & s below name a file inside the chosen folder
                ' rather than a sibling name beside it.
                If Strings.Right(p, 1) <> "\" Then
                    p &= "\"
                End If
                c = 0
                ' Unlike the PDF and Excel exports, the images come from MyReport itself, with one
                ' file per page and c counting pages from zero.
                For Each pag As DataDynamics.ActiveReports.Document.Page In MyReport.Document.Pages
                    ' Switching the page to pixel units lets Width and Height serve as bitmap
                    ' dimensions, and CInt rounds any fraction.
                    pag.Units = DataDynamics.ActiveReports.Document.Units.Pixels
                    Using B As New Bitmap(CInt(pag.Width), CInt(pag.Height))
                        Using g As Graphics = Graphics.FromImage(B)
                            ' A new bitmap starts transparent, so the page is drawn over a white
                            ' background.
                            g.FillRectangle(Brushes.White, 0, 0, B.Width, B.Height)
                            Dim rect As New RectangleF(0, 0, pag.Width, pag.Height)
                            pag.Draw(g, rect)
                        End Using
                        ' Strings.Right(..., 2) keeps the last two characters of the prefix plus
                        ' the month number, so SelectedIndex 11 gives "12" whatever the prefix.
                        ' The page part comes from U.LangInt(c + 1), so the first page is numbered
                        ' from 1.
                        Dim MyP() As String = {R.page, Strings.Right(ResourceStrings.GetString(18071) & CStr(Me.MonthComboBox.SelectedIndex + 1), 2), ResourceStrings.GetString(18884), U.LangInt(c + 1), R.DotPng}
                        Dim s As String = String.Concat(MyP)

                        B.Save(p & s, System.Drawing.Imaging.ImageFormat.Png)
                    End Using
                    c += 1
                Next
                Waiting.ShowWaiting()
                U.HideWaiting()
                ' Opens the chosen folder so the written images can be seen.
                Process.Start(sl.SelectedPath)
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, R.Sorry, MessageBoxButtons.OK,
                               MessageBoxIcon.Information)
        End Try
    End Sub

End Class
