' Fills the page header and page footer of this ActiveReports report each time those sections are
' formatted, taking values from the shared settings, the main form's controls and the report's
' _runningTotal. PageHeaderFormat picks title, phone, tax-code, date and month texts.
' PageFooterFormat writes the total as figures and as words, fills the company lines, and lays out
' the logo and header labels. Nothing is cached between pages, so every page reflects the settings
' and form state at the moment it is formatted. The footer reads _runningTotal, so that total must
' already be accumulated by the time the footer is formatted.
Partial Public NotInheritable Class DesignedReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private Sub PageHeaderFormat(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        ' TextBox11 is set only when PrintMode matches one of the three values; for any other mode
        ' no branch runs and it keeps the text it already had.
        If ReportState.PrintMode = IntConstantProvider.GetInt32(16380) Then
            ExportHelper81.Execute(TextBox11, "")
        ElseIf ReportState.PrintMode = IntConstantProvider.GetInt32(16384) Then
            ExportHelper81.Execute(TextBox11, ResourceStrings.GetString(31140))
        ElseIf ReportState.PrintMode = IntConstantProvider.GetInt32(16388) Then
            ExportHelper81.Execute(TextBox11, ResourceStrings.GetString(31159))
        End If
        ' The first branch clears the box, and the other joins a resource prefix in front of the
        ' number, so the prefix only prints with a number after it. The tax-code block below
        ' follows the same pattern.
        If TextComparer.Invoke(SettingsModule.Current.PhoneNumber, "", IntConstantProvider.GetInt32(16392) <> 0) = IntConstantProvider.GetInt32(16396) Then
            ExportHelper81.Execute(NgayGiaoBaoTruoc4, "")
        Else
            ExportHelper81.Execute(NgayGiaoBaoTruoc4, StringConcat.Evaluate(ResourceStrings.GetString(31060), SettingsModule.Current.PhoneNumber))
        End If
        If TextComparer.Invoke(SettingsModule.Current.TaxCode, "", IntConstantProvider.GetInt32(16400) <> 0) = IntConstantProvider.GetInt32(16404) Then
            ExportHelper81.Execute(TextBox6, "")
        Else
            ExportHelper81.Execute(TextBox6, StringConcat.Evaluate(ResourceStrings.GetString(31109), SettingsModule.Current.TaxCode))
        End If
        ' The date is read from the main form's picker on every header format, with surrounding
        ' whitespace trimmed.
        ExportHelper81.Execute(Ngay, TextTrimmer.Invoke(My.Forms.MainForm.StartDatePicker.Text))
        ' The test runs on the value that ExportHelper07 returns for the combo box, but the text
        ' written is the combo's Text, trimmed on the right. The other branch clears Thang.
        If If(TextComparer.Invoke(ExportHelper07.Invoke(My.Forms.MainForm.MonthComboBox), "", IntConstantProvider.GetInt32(16408) <> 0) = IntConstantProvider.GetInt32(16412), 1, 0) = IntConstantProvider.GetInt32(16416) Then
            ExportHelper81.Execute(Thang, RightTrimmer.Invoke(My.Forms.MainForm.MonthComboBox.Text))
        Else
            ExportHelper81.Execute(Thang, "")
        End If
    End Sub

    Private Sub PageFooterFormat(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The figures and the words are built from _runningTotal as it stands when the page
        ' footer is formatted.
        ExportHelper81.Execute(NgayGiaoBaoTruoc3, FormatHelper.Invoke(_runningTotal, ResourceStrings.GetString(11139)))
        ' The total is passed through SentinelHolder080 and then IniUtilities.ParseDelimitedText,
        ' and the result is placed between two resource strings.
        ReportTextSetter.Invoke(Label39, StringConcat.Invoke(ResourceStrings.GetString(31174), IniUtilities.ParseDelimitedText(SentinelHolder080.Invoke(_runningTotal)), ResourceStrings.GetString(31177)))
        ExportHelper81.Execute(TextBox7, SettingsModule.Current.CompanyName)
        ExportHelper81.Execute(TextBox8, SettingsModule.Current.CompanyAddress)
        ExportHelper81.Execute(NgayGiaoBaoThang, SettingsModule.Current.CompanyBranch)
        ' These three labels are repositioned further down according to whether a logo is shown.
        ReportTextSetter.Invoke(Label40, SettingsModule.Current.HeaderText1)
        ReportTextSetter.Invoke(Label41, SettingsModule.Current.HeaderText2)
        ReportTextSetter.Invoke(Label38, SettingsModule.Current.HeaderText3)
        ' Every path below sets the logo's visibility and all three company lines, so no
        ' page inherits the layout of the one before.
        If If(TextComparer.Invoke(SettingsModule.Current.LogoFileName, "", IntConstantProvider.GetInt32(16420) <> 0) = IntConstantProvider.GetInt32(16424), 1, 0) = IntConstantProvider.GetInt32(16428) Then
            ' The logo path is ConnectionTag joined directly with LogoFileName. The same joined
            ' path is checked here and then loaded, so the picture is loaded only when this check
            ' passes.
            If SharedHolder131.Execute(StringConcat.Evaluate(SqliteDatabase.ConnectionTag, SettingsModule.Current.LogoFileName)) Then
                PictureImageSetter.Invoke(Picture1, PrintHelper31.Execute(StringConcat.Evaluate(SqliteDatabase.ConnectionTag, SettingsModule.Current.LogoFileName)))
                ReportControlVisibleSetter.Invoke(Picture1, IntConstantProvider.GetInt32(16432) <> 0)
                ' Each label's Left comes from a stored number passed through CmToInchConverter.
                ' The three branches use separate constants, so each layout can place the labels
                ' differently.
                ReportControlLeftSetter.Invoke(Label40, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16436)))
                ReportControlLeftSetter.Invoke(Label41, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16440)))
                ReportControlLeftSetter.Invoke(Label38, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16444)))
            Else
                ' This branch applies when a logo name is set but the check on its path fails. It
                ' sets visibility and positions independently of the branch that runs when no name
                ' is set.
                ReportControlVisibleSetter.Invoke(Picture1, IntConstantProvider.GetInt32(16448) <> 0)
                ReportControlLeftSetter.Invoke(Label40, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16452)))
                ReportControlLeftSetter.Invoke(Label41, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16456)))
                ReportControlLeftSetter.Invoke(Label38, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16460)))
            End If
        Else
            ReportControlVisibleSetter.Invoke(Picture1, IntConstantProvider.GetInt32(16464) <> 0)
            ReportControlLeftSetter.Invoke(Label40, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16468)))
            ReportControlLeftSetter.Invoke(Label41, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16472)))
            ReportControlLeftSetter.Invoke(Label38, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(16476)))
        End If
        ' These visibilities are set on every footer format, whatever branch ran above.
        ReportControlVisibleSetter.Invoke(Label32, IntConstantProvider.GetInt32(16480) <> 0)
        ReportControlVisibleSetter.Invoke(NgayGiaoBaoTruoc3, IntConstantProvider.GetInt32(16484) <> 0)
        ReportControlVisibleSetter.Invoke(Label39, IntConstantProvider.GetInt32(16488) <> 0)
        ' Both branches set both labels, so one page's choice never carries over to the
        ' next.
        If CheckedReader.Invoke(My.Forms.MainForm.PrintReceiptCheckBox) Then
            ReportControlVisibleSetter.Invoke(Label42, IntConstantProvider.GetInt32(16492) <> 0)
            ReportControlVisibleSetter.Invoke(Label37, IntConstantProvider.GetInt32(16496) <> 0)
        Else
            ReportControlVisibleSetter.Invoke(Label42, IntConstantProvider.GetInt32(16500) <> 0)
            ReportControlVisibleSetter.Invoke(Label37, IntConstantProvider.GetInt32(16504) <> 0)
        End If
    End Sub

End Class
