Partial Public NotInheritable Class InventoryReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Sets up paper and margins from the paper selector on the main window, then blanks the fields
    ''' the other handlers fill.
    ''' </summary>
    Private Sub ConfigurePage(sender As Object, e As EventArgs)
        Dim c As DataDynamics.ActiveReports.PageSettings = ExportHelper77.Invoke(Me)
        ' This is applied before the Select, so it holds for every selector value, including ones
        ' other than 0 and 1.
        SharedHolder126.Invoke(c, IntConstantProvider.GetInt32(14604))
        ' Only selector values 0 and 1 have their own margin, paper and orientation settings. Any
        ' other value keeps just the setting made above.
        Select Case SharedHolder008.Invoke(My.Forms.MainForm.PaperSelector)
            Case 0
                SharedHolder077.Invoke(ProtectedInstanceHolder011.Invoke(c), NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14608)))
                PageSetter1.Invoke(ProtectedInstanceHolder011.Invoke(c), IntConstantProvider.GetNumber(14612))
                PageSetter2.Invoke(ProtectedInstanceHolder011.Invoke(c), NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14616)))
                Timer2.Invoke(ProtectedInstanceHolder011.Invoke(c), IntConstantProvider.GetNumber(14620))
                ExportHelper79.Invoke(c, IntConstantProvider.GetInt32(14624))
                SharedHolder038.Invoke(c, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14628)))
                Checker.Invoke(c, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14632)))
            Case 1
                SharedHolder077.Invoke(ProtectedInstanceHolder011.Invoke(c), NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14636)))
                PageSetter1.Invoke(ProtectedInstanceHolder011.Invoke(c), IntConstantProvider.GetNumber(14640))
                PageSetter2.Invoke(ProtectedInstanceHolder011.Invoke(c), NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14644)))
                Timer2.Invoke(ProtectedInstanceHolder011.Invoke(c), NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14648)))
                SharedHolder126.Invoke(c, IntConstantProvider.GetInt32(14652))
                ExportHelper79.Invoke(ExportHelper77.Invoke(Me), IntConstantProvider.GetInt32(14656))
                SharedHolder038.Invoke(c, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14660)))
                Checker.Invoke(c, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14664)))
        End Select
        c = SharedHolder073.ReportPageSettings
        ' These are the same labels that FillHeaderFields and FillSummaryFields write to. If this
        ' handler ran after them, it would wipe their values.
        ExportHelper81.Invoke(lbTenChiNhanh, "")
        ExportHelper81.Invoke(lbTenDonVi, "")
        ExportHelper81.Invoke(lbDiaChi, "")
        ExportHelper81.Invoke(lbDienThoai, "")
        ExportHelper81.Invoke(lbFax, "")
        ExportHelper81.Invoke(lbTongTien, "")
        ExportHelper16.Invoke(lbTongSo, "")
        ExportHelper81.Invoke(lbMaSoThue, "")
        ExportHelper81.Invoke(lbEmail1, "")
        ExportHelper16.Invoke(lbKyHieu3, "")
        ExportHelper16.Invoke(lbChucVu3, "")
    End Sub

    Private Sub FillHeaderFields(sender As Object, e As EventArgs)
        ExportHelper81.Invoke(lbHeaderTenChiNhanh, SettingsModule.Current.CompanyBranch)
        ExportHelper81.Invoke(lbHeaderTenDonVi, SettingsModule.Current.CompanyName)
        ExportHelper81.Invoke(lbHeaderDiaChi, SettingsModule.Current.CompanyAddress)
        ExportHelper81.Invoke(lbHeaderDienThoai, StringConcat.Evaluate(ResourceStrings.GetString(31060), SettingsModule.Current.PhoneNumber))
        ExportHelper81.Invoke(lbHeaderFax, StringConcat.Evaluate(ResourceStrings.GetString(31429), SettingsModule.Current.TaxCode))
        ' The company name and address, tax code and e-mail come from the main window, not from
        ' SettingsModule.
        Dim c As MainForm
        c = My.Forms.MainForm
        ExportHelper81.Invoke(lbCompanyNameTCT, StringHelper1.Invoke(ExportHelper22.Invoke(c.CompanyInfo, StringHelper2.Invoke(c.CompanyInfo), StringHelper3.Invoke(ProtectedInstanceHolder105.Invoke(c.CompanyInfo), ResourceStrings.GetString(2899)))))
        ExportHelper81.Invoke(lbCompanyAddressTCT, StringHelper1.Invoke(ExportHelper22.Invoke(c.CompanyInfo, StringHelper2.Invoke(c.CompanyInfo), StringHelper3.Invoke(ProtectedInstanceHolder105.Invoke(c.CompanyInfo), ResourceStrings.GetString(2943)))))
        ExportHelper81.Invoke(lbMaSoThue, Directory.Invoke(c.TaxCode))
        ExportHelper81.Invoke(lbEmail1, TextSanitizer.Invoke(c.EmailAddress))
        Dim flag As Boolean
        c = SettingsHolder.Selection
        ' Each report mode gives lbCCuTroNV its own text: blank for the first mode and a resource
        ' string for each of the next two. Any other mode leaves the label's current text as it
        ' is.
        flag = (PrintSettings.ReportMode = IntConstantProvider.GetInt32(14668))
        If flag Then
            ExportHelper81.Invoke(lbCCuTroNV, "")
        Else
            flag = PrintSettings.ReportMode = IntConstantProvider.GetInt32(14672)
            If flag Then
                ExportHelper81.Invoke(lbCCuTroNV, ResourceStrings.GetString(31448))
            Else
                flag = PrintSettings.ReportMode = IntConstantProvider.GetInt32(14676)
                If flag Then
                    ExportHelper81.Invoke(lbCCuTroNV, ResourceStrings.GetString(31463))
                End If
            End If
        End If
    End Sub

    Private Sub FillSummaryFields(sender As Object, e As EventArgs)
        ExportHelper81.Invoke(lbTongTien, FormatHelper.Evaluate(_runningTotal, ResourceStrings.GetString(11139)))
        ' Writes the total in words between two fixed resource strings, using the same
        ' _runningTotal as lbTongTien so figures and words always agree.
        ExportHelper16.Invoke(lbTongSo, MessageFormatter.Evaluate(ResourceStrings.GetString(31174), IniUtilities.ParseDelimitedText(SentinelHolder080.Evaluate(_runningTotal)), ResourceStrings.GetString(31177)))
        ExportHelper16.Invoke(lbKyHieu3, SettingsModule.Current.HeaderText1)
        ExportHelper16.Invoke(lbChucVu3, SettingsModule.Current.HeaderText2)
        ExportHelper16.Invoke(lbTenHienThi3, SettingsModule.Current.HeaderText3)
        ' Every branch below writes lbFooterName3 and all three signer labels. This means the
        ' signer layout never carries over from an earlier run.
        If If(LikeMatcher.Evaluate(SettingsModule.Current.LogoFileName, "", IntConstantProvider.GetInt32(14680) <> 0) = IntConstantProvider.GetInt32(14684), 1, 0) = IntConstantProvider.GetInt32(14688) Then
            ' The path is SqliteDatabase.ConnectionTag joined with SignatureFile. The check and
            ' the image load must build the same string.
            If SharedHolder131.Evaluate(StringConcat.Evaluate(SqliteDatabase.ConnectionTag, SettingsModule.Current.LogoFileName)) Then
                PropertyWriter.Invoke(lbFooterName3, PrintHelper31.Evaluate(StringConcat.Evaluate(SqliteDatabase.ConnectionTag, SettingsModule.Current.LogoFileName)))
                DefaultValueSetter.Invoke(lbFooterName3, (IntConstantProvider.GetInt32(14692) <> 0))
                SentinelHolder071.Invoke(lbKyHieu3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14696)))
                SentinelHolder071.Invoke(lbChucVu3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14700)))
                SentinelHolder071.Invoke(lbTenHienThi3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14704)))
            Else
                DefaultValueSetter.Invoke(lbFooterName3, (IntConstantProvider.GetInt32(14708) <> 0))
                SentinelHolder071.Invoke(lbKyHieu3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14712)))
                SentinelHolder071.Invoke(lbChucVu3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14716)))
                SentinelHolder071.Invoke(lbTenHienThi3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14720)))
            End If
        Else
            DefaultValueSetter.Invoke(lbFooterName3, (IntConstantProvider.GetInt32(14724) <> 0))
            SentinelHolder071.Invoke(lbKyHieu3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14728)))
            SentinelHolder071.Invoke(lbChucVu3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14732)))
            SentinelHolder071.Invoke(lbTenHienThi3, NumberFormatter.Evaluate(IntConstantProvider.GetNumber(14736)))
        End If
        ' These run on every path, after the signer block is laid out.
        DefaultValueSetter.Invoke(linh11, (IntConstantProvider.GetInt32(14740) <> 0))
        DefaultValueSetter.Invoke(lbTongTien, (IntConstantProvider.GetInt32(14744) <> 0))
        DefaultValueSetter.Invoke(lbTongSo, (IntConstantProvider.GetInt32(14748) <> 0))
        DefaultValueSetter.Invoke(linh14, (IntConstantProvider.GetInt32(14752) <> 0))
        DefaultValueSetter.Invoke(linh15, (IntConstantProvider.GetInt32(14756) <> 0))
    End Sub

End Class
