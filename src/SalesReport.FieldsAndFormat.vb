' Lays out one sales report: each detail band is filled from the main form's results grid, and the
' page footer shows the running total, company details and the logo. OnDetailFormat reads the
' grid's focused row, writes the description, quantity, price and amount boxes, and then adds the
' printed amount to _runningTotal. OnPageFooterFormat only reads _runningTotal, so the footer
' shows whatever has been added by the time it is formatted. Both handlers also read checkbox
' state from My.Forms.MainForm when they run, so that form must exist while the report renders.
Partial Public NotInheritable Class SalesReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    Friend WithEvents txtGrandTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCompanyName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCompanyAddress As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCompanyPhone As DataDynamics.ActiveReports.Label
    Friend WithEvents picLogo As DataDynamics.ActiveReports.Picture
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOptional As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOptional As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRowNumber As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDescription As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtQuantity As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAmount As DataDynamics.ActiveReports.TextBox

    ''' <summary>
    ''' Runs when the page footer is formatted and rebuilds every footer control each time, so
    ''' nothing is carried over from an earlier page.
    ''' </summary>
    Private Sub OnPageFooterFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' TextBox16 is filled from _runningTotal, which only OnDetailFormat adds to. It uses the
        ' same format string as the row amounts, so the total looks like the rows.
        ExportHelper81.Apply(TextBox16, FormatHelper.Invoke(_runningTotal, ResourceStrings.GetString(11139)))
        ' Label17 also shows the running total: a converted text form of _runningTotal is placed
        ' between two resource strings.
        ReportTextSetter.Invoke(Label17, StringConcat.Invoke(ResourceStrings.GetString(31174), IniUtilities.ParseDelimitedText(SentinelHolder080.Invoke(_runningTotal)), ResourceStrings.GetString(31177)))
        ' The company name, address and tax code are read from the current settings each time the
        ' footer is formatted.
        ReportTextSetter.Invoke(Label18, SettingsModule.Current.CompanyName)
        ReportTextSetter.Invoke(Label19, SettingsModule.Current.CompanyAddress)
        ReportTextSetter.Invoke(Label20, SettingsModule.Current.TaxCode)
        Dim flag As Boolean
        ' Each of the three branches sets Picture1 and all three company labels. Nothing later
        ' touches them, so a new branch must set all four.
        If If(TextComparer.Invoke(SettingsModule.Current.LogoFileName, "", IntConstantProvider.GetInt(13132) <> 0) = IntConstantProvider.GetInt(13136), 1, 0) = IntConstantProvider.GetInt(13140) Then
            ' The logo path is SqliteDatabase.ConnectionTag followed by the file name. The image
            ' below is loaded from the same concatenation, so the checked path and the loaded path
            ' agree.
            flag = SharedHolder131.Execute(StringConcat.Invoke(SqliteDatabase.ConnectionTag, SettingsModule.Current.LogoFileName))
            If flag Then
                PictureImageSetter.Invoke(Picture1, PrintHelper31.Execute(StringConcat.Invoke(SqliteDatabase.ConnectionTag, SettingsModule.Current.LogoFileName)))
                ReportControlVisibleSetter.Invoke(Picture1, IntConstantProvider.GetInt(13144) <> 0)
                ' Label offsets are given in centimetres and converted with CmToInchConverter.
                ' Each branch has its own set of offsets, so the labels move to suit whether the
                ' picture is shown.
                ReportControlLeftSetter.Invoke(Label18, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13148)))
                ReportControlLeftSetter.Invoke(Label19, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13152)))
                ReportControlLeftSetter.Invoke(Label20, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13156)))
            Else
                ReportControlVisibleSetter.Invoke(Picture1, IntConstantProvider.GetInt(13160) <> 0)
                ReportControlLeftSetter.Invoke(Label18, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13164)))
                ReportControlLeftSetter.Invoke(Label19, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13168)))
                ReportControlLeftSetter.Invoke(Label20, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13172)))
            End If
        Else
            ReportControlVisibleSetter.Invoke(Picture1, IntConstantProvider.GetInt(13176) <> 0)
            ReportControlLeftSetter.Invoke(Label18, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13180)))
            ReportControlLeftSetter.Invoke(Label19, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13184)))
            ReportControlLeftSetter.Invoke(Label20, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(13188)))
        End If
        ' These three visibility flags come from constants and are set on every footer pass,
        ' whatever the logo branch did.
        ReportControlVisibleSetter.Invoke(Label15, IntConstantProvider.GetInt(13192) <> 0)
        ReportControlVisibleSetter.Invoke(TextBox16, IntConstantProvider.GetInt(13196) <> 0)
        ReportControlVisibleSetter.Invoke(Label17, IntConstantProvider.GetInt(13200) <> 0)
        ' The receipt checkbox is read when the footer is formatted, so its state at render time
        ' decides the pair below.
        flag = CheckedReader.Invoke(My.Forms.MainForm.PrintReceiptCheckBox)
        If flag Then
            ' The optional caption and its value are always switched together, so the pair shows
            ' or hides as one.
            ReportControlVisibleSetter.Invoke(Label21, IntConstantProvider.GetInt(13204) <> 0)
            ReportControlVisibleSetter.Invoke(Label16, IntConstantProvider.GetInt(13208) <> 0)
        Else
            ReportControlVisibleSetter.Invoke(Label21, IntConstantProvider.GetInt(13212) <> 0)
            ReportControlVisibleSetter.Invoke(Label16, IntConstantProvider.GetInt(13216) <> 0)
        End If
    End Sub

    ''' <summary>
    ''' Runs once for each detail band. Every pass reads the grid's focused row rather than stepping
    ''' through rows.
    ''' </summary>
    Private Sub OnDetailFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The row-number text is _currentRow with a resource suffix. This handler never changes
        ' _currentRow.
        ExportHelper81.Apply(TextBox11, StringConcat.Invoke(SharedHolder106.Invoke(_currentRow), ResourceStrings.GetString(23865)))
        Dim quantity, detailValue1, detailValue2, price, amount As Double
        ' mainWindow and My.Forms.MainForm both point to the default form instance, so the grid
        ' reads below all use the same grid.
        Dim mainWindow As MainForm = My.Forms.MainForm
        ' Each value is a cell of the focused row, in a column named by a resource string,
        ' converted to Double.
        detailValue1 = DoubleConverter.Invoke(RowCellValueReader.Invoke(mainWindow.ResultsGridView, FocusedRowReader.Invoke(My.Forms.MainForm.ResultsGridView), ResourceStrings.GetString(2958)))
        detailValue2 = DoubleConverter.Invoke(RowCellValueReader.Invoke(mainWindow.ResultsGridView, FocusedRowReader.Invoke(My.Forms.MainForm.ResultsGridView), ResourceStrings.GetString(2977)))
        quantity = DoubleConverter.Invoke(RowCellValueReader.Invoke(mainWindow.ResultsGridView, FocusedRowReader.Invoke(My.Forms.MainForm.ResultsGridView), ResourceStrings.GetString(10698)))
        price = DoubleConverter.Invoke(RowCellValueReader.Invoke(mainWindow.ResultsGridView, FocusedRowReader.Invoke(My.Forms.MainForm.ResultsGridView), ResourceStrings.GetString(2994)))
        amount = DoubleConverter.Invoke(RowCellValueReader.Invoke(mainWindow.ResultsGridView, FocusedRowReader.Invoke(My.Forms.MainForm.ResultsGridView), ResourceStrings.GetString(3057)))
        ' When ActiveCheckBox is checked, the description holds the item name plus two formatted
        ' detail values; otherwise it holds only the item name.
        If CheckedReader.Invoke(mainWindow.ActiveCheckBox) Then
            Dim descriptionBox As DataDynamics.ActiveReports.TextBox = TextBox12
            ' The array's size comes from a constant, and its six slots are filled with the item
            ' name and values between resource strings, then joined in index order.
            Dim parts As String() = StringArrayFactory.Create(IntConstantProvider.GetInt(13220))
            parts(IntConstantProvider.GetInt(13224)) = SettingsModule.Current.ItemName
            parts(IntConstantProvider.GetInt(13228)) = ResourceStrings.GetString(31180)
            parts(IntConstantProvider.GetInt(13232)) = FormatHelper.Invoke(detailValue1, ResourceStrings.GetString(11139))
            parts(IntConstantProvider.GetInt(13236)) = ResourceStrings.GetString(31185)
            parts(IntConstantProvider.GetInt(13240)) = FormatHelper.Invoke(detailValue2, ResourceStrings.GetString(11139))
            parts(IntConstantProvider.GetInt(13244)) = ResourceStrings.GetString(31192)
            ExportHelper81.Apply(descriptionBox, StringConcat.Invoke(parts))
        Else
            ExportHelper81.Apply(TextBox12, SettingsModule.Current.ItemName)
        End If
        ' Quantity, price and amount all use the same format string as the footer total.
        ExportHelper81.Apply(TextBox14, FormatHelper.Invoke(quantity, ResourceStrings.GetString(11139)))
        ExportHelper81.Apply(TextBox13, FormatHelper.Invoke(price, ResourceStrings.GetString(11139)))
        ' Because the total adds this printed text, rounding carries into it. For example, if the
        ' format showed two decimals, amounts of 1.004 and 1.004 would add as 1.00 + 1.00 = 2.00,
        ' not 2.008.
        ExportHelper81.Apply(TextBox15, FormatHelper.Invoke(amount, ResourceStrings.GetString(11139)))
        ' The total adds the text already written to TextBox15, not the raw amount, so it sums the
        ' values as formatted and printed. A row's amount must be written before this line runs.
        _runningTotal += DbNullConverter.Invoke(ReportTextReader.Apply(TextBox15))
    End Sub

End Class
