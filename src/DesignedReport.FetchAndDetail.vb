' Sets up and fills a report whose pages are driven by the main form's state. ApplyPageSettings
' runs at ReportStart and does several things: it picks the paper layout from the paper-size combo
' box, blanks the labels, and positions _loadCount inside BillRecord according to the ReportState
' flags. It then fills Nam and TextBox10 from slices of that record. FetchRecord then yields
' ReportState.RowCount rows by stepping _pageIndex. For each row, FormatDetail reads grid cells at
' positions derived from _loadCount, formats them into the detail labels and adds each amount to
' _runningTotal.
Partial Public NotInheritable Class DesignedReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private Sub ApplyPageSettings(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Dim pageSetup As DataDynamics.ActiveReports.PageSettings = Me.PageSettings
        pageSetup.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        ' Index 0 gives a custom portrait page with margins, and index 1 gives landscape A5 with
        ' zero margins; any other index keeps the existing size and margins with portrait
        ' orientation.
        Select Case CInt(My.Forms.MainForm.PaperSizeComboBox.SelectedIndex)
            Case 0
                pageSetup.Margins.Left = 0.6
                pageSetup.Margins.Right = 0.8
                pageSetup.Margins.Top = 0.2
                pageSetup.Margins.Bottom = 0.6
                pageSetup.PaperKind = System.Drawing.Printing.PaperKind.Custom
                pageSetup.PaperWidth = 7.48
                pageSetup.PaperHeight = 11.0
            Case 1
                pageSetup.Margins.Left = 0.0
                pageSetup.Margins.Right = 0.0
                pageSetup.Margins.Top = 0.0
                pageSetup.Margins.Bottom = 0.0
                ' This overrides the portrait orientation set above, but only for the second
                ' layout.
                pageSetup.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
                Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A5
                pageSetup.PaperWidth = 5.9
                pageSetup.PaperHeight = 8.2
        End Select
        ' These labels are blanked so that text from an earlier run does not remain before
        ' FormatDetail fills them.
        TenKH.Text = ""
        DiaChi.Text = ""
        GiaBieu.Text = ""
        TieuThu.Text = ""
        DinhMuc.Text = ""
        NgayGiaoBaoTruoc3.Text = ""
        Label39.Text = ""
        Ngay.Text = ""
        Thang.Text = ""
        Label40.Text = ""
        Label41.Text = ""
        ' Only these three flag combinations move _loadCount, and any other combination keeps its
        ' previous value. The middle branch adds to the existing value, so repeated runs advance
        ' through the record.
        If ReportState.PrintBook AndAlso ReportState.BookAtEnd AndAlso Not ReportState.BookAtOffset Then
            _loadCount = Len(My.Forms.MainForm.BillRecord) + IntConstantProvider.GetInt32(16216)
        ElseIf ReportState.PrintBook AndAlso Not ReportState.BookAtEnd AndAlso Not ReportState.BookAtOffset Then
            _loadCount = _loadCount + IntConstantProvider.GetInt32(16228)
        ElseIf ReportState.PrintBook AndAlso Not ReportState.BookAtEnd AndAlso ReportState.BookAtOffset Then
            _loadCount = ReportState.BookOffset + IntConstantProvider.GetInt32(16240)
        End If
        Dim form As MainForm = My.Forms.MainForm
        ' The guard keeps the start position inside BillRecord before the Mid calls; Math.Min caps
        ' each slice length at the record length.
        If _loadCount > IntConstantProvider.GetInt32(16244) AndAlso _loadCount <= Len(form.BillRecord) Then
            ' If the first parsed slice is non-empty, Nam joins two parsed slices with resource
            ' text; otherwise it shows a single slice.
            If Parser.Parse(Trim(Mid(form.BillRecord, _loadCount - IntConstantProvider.GetInt32(16256), Math.Min(Len(form.BillRecord), IntConstantProvider.GetInt32(16260))))) <> "" Then
                Nam.Text = Parser.Parse(Trim(Mid(form.BillRecord, _loadCount - IntConstantProvider.GetInt32(16276), Math.Min(Len(form.BillRecord), IntConstantProvider.GetInt32(16280))))) & ResourceStrings.GetString(31130) & Parser.Parse(Trim(Mid(form.BillRecord, _loadCount - IntConstantProvider.GetInt32(16284), Math.Min(Len(form.BillRecord), IntConstantProvider.GetInt32(16288))))) & ResourceStrings.GetString(31137)
            Else
                Nam.Text = Parser.Parse(Trim(Mid(form.BillRecord, _loadCount - IntConstantProvider.GetInt32(16292), Math.Min(Len(form.BillRecord), IntConstantProvider.GetInt32(16296)))))
            End If
            TextBox10.Text = Trim(Mid(form.BillRecord, _loadCount - IntConstantProvider.GetInt32(16300), Math.Min(Len(form.BillRecord), IntConstantProvider.GetInt32(16304))))
        Else
            Nam.Text = ""
            TextBox10.Text = ""
        End If
        ' The index starts at -1 so that the first FetchRecord increment lands on row 0.
        _pageIndex = -1
        _lastRowIndex = 0
    End Sub

    Private Sub FetchRecord(sender As Object, e As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' With RowCount 3, indexes 0, 1 and 2 report EOF False and 3 reports True, giving three
        ' details. With RowCount 0, no detail is formatted.
        _pageIndex += 1
        e.EOF = If(_pageIndex < ReportState.RowCount, False, True)
    End Sub

    Private Sub FormatDetail(sender As Object, e As EventArgs) Handles Detail.Format
        TenKH.Text = CStr(_pageIndex) & ResourceStrings.GetString(23865)
        Dim quantity, oldReading, newReading As Integer
        Dim unitPrice, amount As Double
        Dim form As MainForm = My.Forms.MainForm
        ' The row argument for each cell read comes from _loadCount rather than _pageIndex.
        oldReading = CInt(RowCellValueReader.Invoke(form.ResultsGridView, _loadCount - IntConstantProvider.GetInt32(16332), ResourceStrings.GetString(2958)))
        newReading = CInt(RowCellValueReader.Invoke(form.ResultsGridView, _loadCount - IntConstantProvider.GetInt32(16336), ResourceStrings.GetString(2977)))
        quantity = CInt(RowCellValueReader.Invoke(form.ResultsGridView, _loadCount - IntConstantProvider.GetInt32(16340), ResourceStrings.GetString(10698)))
        unitPrice = CDbl(RowCellValueReader.Invoke(form.ResultsGridView, _loadCount - IntConstantProvider.GetInt32(16344), ResourceStrings.GetString(2994)))
        amount = CDbl(RowCellValueReader.Invoke(form.ResultsGridView, _loadCount - IntConstantProvider.GetInt32(16348), ResourceStrings.GetString(3057)))
        ' When the box is checked, the old and new readings are appended around ItemName.
        If CBool(form.ActiveCheckBox.Checked) Then
            DiaChi.Text = SettingsModule.Current.ItemName & ResourceStrings.GetString(31180) & Format(oldReading, ResourceStrings.GetString(11139)) & ResourceStrings.GetString(31185) & Format(newReading, ResourceStrings.GetString(11139)) & ResourceStrings.GetString(31192)
        Else
            DiaChi.Text = SettingsModule.Current.ItemName
        End If
        TieuThu.Text = Format(quantity, ResourceStrings.GetString(11139))
        GiaBieu.Text = Format(unitPrice, ResourceStrings.GetString(11139))
        DinhMuc.Text = Format(amount, ResourceStrings.GetString(11139))
        ' The amount is recomputed from the displayed price and quantity text, so the format must
        ' yield text CDbl can parse; for example, price 5 and quantity 12 give 60.
        DinhMuc.Text = Format(CDbl(GiaBieu.Text) * CDbl(TieuThu.Text), ResourceStrings.GetString(11139))
        ' This sums the displayed amount of each formatted detail.
        _runningTotal += CDbl(DinhMuc.Text)
    End Sub
End Class
