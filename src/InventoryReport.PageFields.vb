' Sets up the report's page and fills its header and footer from three event handlers that share
' the report's fields. At ReportStart, the page settings are adjusted according to the paper-size
' combo box on MainForm, and the header and footer fields are set to empty text. Each PageHeader
' Format fills company details from SettingsModule.Current and values from the focused row of
' MainForm's grid, then picks the txt_cr_no text from PrintSettings.ReportMode. Each PageFooter
' Format writes _runningTotal in figures and words, the three signer labels, the logo and the
' footer control visibility.
Partial Public NotInheritable Class InventoryReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private Sub ConfigurePage(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' The page settings are read once into c, and every call below in this handler except one
        ' works on c.
        Dim c As DataDynamics.ActiveReports.PageSettings = ExportHelper77.Invoke(Me)
        SharedHolder126.Invoke(c, IntConstantProvider.GetInt32(14604))
        Select Case SelectedIndexReader.Invoke(My.Forms.MainForm.PaperSizeComboBox)
            Case 0
                ' The four margins are set through the object returned for c, and each margin call
                ' fetches that object again.
                TopMarginSetter.Invoke(ProtectedInstanceHolder011.Invoke(c), CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14608)))
                BottomMarginSetter.Invoke(ProtectedInstanceHolder011.Invoke(c), IntConstantProvider.GetNumber(14612))
                LeftMarginSetter.Invoke(ProtectedInstanceHolder011.Invoke(c), CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14616)))
                RightMarginSetter.Invoke(ProtectedInstanceHolder011.Invoke(c), IntConstantProvider.GetNumber(14620))
                ExportHelper79.Invoke(c, IntConstantProvider.GetInt32(14624))
                SharedHolder038.Invoke(c, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14628)))
                PaperWidthSetter.Invoke(c, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14632)))
            Case 1
                TopMarginSetter.Invoke(ProtectedInstanceHolder011.Invoke(c), CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14636)))
                BottomMarginSetter.Invoke(ProtectedInstanceHolder011.Invoke(c), IntConstantProvider.GetNumber(14640))
                LeftMarginSetter.Invoke(ProtectedInstanceHolder011.Invoke(c), CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14644)))
                RightMarginSetter.Invoke(ProtectedInstanceHolder011.Invoke(c), CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14648)))
                SharedHolder126.Invoke(c, IntConstantProvider.GetInt32(14652))
                ' This call fetches the page settings from the report again instead of using c.
                ExportHelper79.Invoke(ExportHelper77.Invoke(Me), IntConstantProvider.GetInt32(14656))
                SharedHolder038.Invoke(c, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14660)))
                PaperWidthSetter.Invoke(c, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14664)))
        End Select
        ' These fields are set to empty text before any section formats, and the Format handlers
        ' later fill each of them; txt_cr_no, txt_price and Label19 are not in this list.
        ExportHelper81.Invoke(txt_customer_name, "")
        ExportHelper81.Invoke(txt_account_no, "")
        ExportHelper81.Invoke(txt_address, "")
        ExportHelper81.Invoke(txt_account_name, "")
        ExportHelper81.Invoke(txt_cycle_name, "")
        ExportHelper81.Invoke(txt_page_no, "")
        ReportTextSetter.Invoke(Label16, "")
        ExportHelper81.Invoke(txt_route_name, "")
        ExportHelper81.Invoke(txt_grand_total_amount, "")
        ReportTextSetter.Invoke(Label17, "")
        ReportTextSetter.Invoke(Label18, "")
    End Sub

    Private Sub FillHeaderFields(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Settings are read again on every page header Format, not cached at report start.
        ExportHelper81.Invoke(txt_customer_name, SettingsModule.Current.CompanyBranch)
        ExportHelper81.Invoke(txt_account_no, SettingsModule.Current.CompanyName)
        ExportHelper81.Invoke(txt_address, SettingsModule.Current.CompanyAddress)
        ' The phone number and the tax code are each appended to a resource string through
        ' StringConcat.Evaluate.
        ExportHelper81.Invoke(txt_account_name, StringConcat.Evaluate(ResourceStrings.GetString(31060), SettingsModule.Current.PhoneNumber))
        ExportHelper81.Invoke(txt_cycle_name, StringConcat.Evaluate(ResourceStrings.GetString(31429), SettingsModule.Current.TaxCode))
        Dim c As MainForm
        c = My.Forms.MainForm
        ' Each price cell is found by looking up a column by resource-string name among the view's
        ' columns, reading that cell on the focused row and converting it to text, so the printed
        ' values follow whichever row has focus when the header formats.
        ExportHelper81.Invoke(txt_price, ObjectTextConverter.Invoke(RowCellValueReader.Invoke(c.ResultsGridView, FocusedRowReader.Invoke(c.ResultsGridView), ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(c.ResultsGridView), ResourceStrings.GetString(2899)))))
        ExportHelper81.Invoke(txt_normal_latrine_rate, ObjectTextConverter.Invoke(RowCellValueReader.Invoke(c.ResultsGridView, FocusedRowReader.Invoke(c.ResultsGridView), ColumnLookup.Invoke(ViewColumnsAccessor.Invoke(c.ResultsGridView), ResourceStrings.GetString(2943)))))
        ' These two fields take their text from MainForm's TaxCode and EmailAddress, not from
        ' SettingsModule.Current.
        ExportHelper81.Invoke(txt_route_name, TextTrimmer.Invoke(c.TaxCode))
        ExportHelper81.Invoke(txt_grand_total_amount, RightTrimmer.Invoke(c.EmailAddress))
        Dim flag As Boolean
        ' Each report mode gives txt_cr_no its own text: blank for the first mode and a resource
        ' string for each of the next two. Any other mode leaves the label's current text as it
        ' is.
        flag = (PrintSettings.ReportMode = IntConstantProvider.GetInt32(14668))
        If flag Then
            ExportHelper81.Invoke(txt_cr_no, "")
        Else
            flag = PrintSettings.ReportMode = IntConstantProvider.GetInt32(14672)
            If flag Then
                ExportHelper81.Invoke(txt_cr_no, ResourceStrings.GetString(31448))
            Else
                flag = PrintSettings.ReportMode = IntConstantProvider.GetInt32(14676)
                If flag Then
                    ExportHelper81.Invoke(txt_cr_no, ResourceStrings.GetString(31463))
                End If
            End If
        End If
    End Sub

    Private Sub FillSummaryFields(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' txt_page_no shows _runningTotal formatted with a pattern read from the resource strings.
        ExportHelper81.Invoke(txt_page_no, FormatHelper.Invoke(_runningTotal, ResourceStrings.GetString(11139)))
        ' Writes the total in words between two fixed resource strings, using the same
        ' _runningTotal as txt_page_no so figures and words always agree.
        ReportTextSetter.Invoke(Label16, StringConcat.Invoke(ResourceStrings.GetString(31174), IniUtilities.ParseDelimitedText(SentinelHolder080.Invoke(_runningTotal)), ResourceStrings.GetString(31177)))
        ' The signer texts come from the settings' header text properties and are set on every
        ' footer Format.
        ReportTextSetter.Invoke(Label17, SettingsModule.Current.HeaderText1)
        ReportTextSetter.Invoke(Label18, SettingsModule.Current.HeaderText2)
        ReportTextSetter.Invoke(Label19, SettingsModule.Current.HeaderText3)
        ' Every branch below writes Picture1 and all three signer labels. This means the
        ' signer layout never carries over from an earlier run.
        If If(TextComparer.Invoke(SettingsModule.Current.LogoFileName, "", IntConstantProvider.GetInt32(14680) <> 0) = IntConstantProvider.GetInt32(14684), 1, 0) = IntConstantProvider.GetInt32(14688) Then
            If SharedHolder131.Execute(StringConcat.Evaluate(SqliteDatabase.ConnectionTag, SettingsModule.Current.LogoFileName)) Then
                PictureImageSetter.Invoke(Picture1, PrintHelper31.Execute(StringConcat.Evaluate(SqliteDatabase.ConnectionTag, SettingsModule.Current.LogoFileName)))
                ReportControlVisibleSetter.Invoke(Picture1, (IntConstantProvider.GetInt32(14692) <> 0))
                ReportControlLeftSetter.Invoke(Label17, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14696)))
                ReportControlLeftSetter.Invoke(Label18, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14700)))
                ReportControlLeftSetter.Invoke(Label19, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14704)))
            Else
                ' When the file check fails, Picture1's visibility and the three label positions
                ' come from a separate set of constants.
                ReportControlVisibleSetter.Invoke(Picture1, (IntConstantProvider.GetInt32(14708) <> 0))
                ReportControlLeftSetter.Invoke(Label17, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14712)))
                ReportControlLeftSetter.Invoke(Label18, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14716)))
                ReportControlLeftSetter.Invoke(Label19, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14720)))
            End If
        Else
            ' This is the branch taken when the LogoFileName test fails, and it uses its own
            ' constants for visibility and positions.
            ReportControlVisibleSetter.Invoke(Picture1, (IntConstantProvider.GetInt32(14724) <> 0))
            ReportControlLeftSetter.Invoke(Label17, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14728)))
            ReportControlLeftSetter.Invoke(Label18, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14732)))
            ReportControlLeftSetter.Invoke(Label19, CmToInchConverter.Invoke(IntConstantProvider.GetNumber(14736)))
        End If
        ' Visibility of these footer controls is reapplied from constants on every footer Format,
        ' whichever logo branch ran.
        ReportControlVisibleSetter.Invoke(Label13, (IntConstantProvider.GetInt32(14740) <> 0))
        ReportControlVisibleSetter.Invoke(txt_page_no, (IntConstantProvider.GetInt32(14744) <> 0))
        ReportControlVisibleSetter.Invoke(Label16, (IntConstantProvider.GetInt32(14748) <> 0))
        ReportControlVisibleSetter.Invoke(Label20, (IntConstantProvider.GetInt32(14752) <> 0))
        ReportControlVisibleSetter.Invoke(txt_user_name, (IntConstantProvider.GetInt32(14756) <> 0))
    End Sub

End Class
