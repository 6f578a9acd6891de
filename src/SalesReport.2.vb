Partial Public NotInheritable Class SalesReport
    Inherits DataDynamics.ActiveReports.ActiveReport
    
    Private Shared _cacheSlot As Integer
    
    Private Sub OnReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ps As DataDynamics.ActiveReports.PageSettings = Me.PageSettings
        ps.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        ' Only settings 0 and 1 change the margins and paper size; any other value keeps the
        ' defaults, still in landscape.
        Select Case CInt(My.Forms.MainForm.caotGiayInBCChuaTB)
            Case 0
                ps.Margins.Top = CmToInch(IntConstantProvider.GetSingle(12996))
                ps.Margins.Bottom = IntConstantProvider.GetSingle(13000)
                ps.Margins.Left = CmToInch(IntConstantProvider.GetSingle(13004))
                ps.Margins.Right = IntConstantProvider.GetSingle(13008)
                ps.PaperKind = Printing.PaperKind.A3
                ps.PaperHeight = CmToInch(IntConstantProvider.GetSingle(13016))
                ps.PaperWidth = CmToInch(IntConstantProvider.GetSingle(13020))
            Case 1
                ps.Margins.Top = CmToInch(IntConstantProvider.GetSingle(13024))
                ps.Margins.Bottom = IntConstantProvider.GetSingle(13028)
                ps.Margins.Left = CmToInch(IntConstantProvider.GetSingle(13032))
                ps.Margins.Right = CmToInch(IntConstantProvider.GetSingle(13036))
                ps.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
                Me.PageSettings.PaperKind = Printing.PaperKind.A4
                ps.PaperHeight = CmToInch(IntConstantProvider.GetSingle(13048))
                ps.PaperWidth = CmToInch(IntConstantProvider.GetSingle(13052))
        End Select
        ' These labels start empty; only lblLBDetail8 and lbDetail9 are refilled in
        ' PopulateFields.
        lbDetail1.Text = ""
        lbDetail2.Text = ""
        lbDetail3.Text = ""
        lbDetail4.Text = ""
        lblLBDetail5.Text = ""
        lblLBDetail6.Text = ""
        lblLBDetail7.Text = ""
        lblLBDetail8.Text = ""
        lbDetail9.Text = ""
        lblLBDetail10.Text = ""
        Label100.Text = ""
    End Sub
    
    Private Sub OnFetchData(ByVal sender As System.Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs)
        _currentRow = (_currentRow + 1)
        ' Starting from zero, the first fetch leaves EOF False and the second sets it True, which
        ' ends the data.
        eArgs.EOF = (_currentRow >= 2)
    End Sub
    
    Private Sub OnPageStart(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' _cacheSlot is Shared, so it keeps counting page starts across every SalesReport
        ' instance, not just this run. A value below 1 restarts the count at 1, and each later
        ' page adds one (1, 2, 3...).
        If _cacheSlot < 1 Then
            _cacheSlot = 1
        Else
            _cacheSlot = (_cacheSlot + 1)
        End If
    End Sub
    
    Private Sub PopulateFields(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lbUnitName.Text = SettingsModule.Current.CompanyName
        lbUnitAddress.Text = SettingsModule.Current.CompanyAddress
        lbParentUnit.Text = SettingsModule.Current.CompanyBranch
        Dim frm As MainForm
        Dim hasValue As Boolean = SettingsModule.Current.PhoneNumber <> ""
        If hasValue Then
            lbPhone.Text = ResourceStrings.GetString(31060) & SettingsModule.Current.PhoneNumber
        Else
            lbPhone.Text = ""
        End If
        ' hasValue is reused here with the opposite meaning: True means there is no tax code.
        hasValue = SettingsModule.Current.TaxCode = ""
        If hasValue Then
            lbTaxCode.Text = ""
        Else
            lbTaxCode.Text = ResourceStrings.GetString(31109) & SettingsModule.Current.TaxCode
        End If
        frm = My.Forms.MainForm
        lbPeriod.Text = CStr(frm.gvPeriod.GetRowCellValue(frm.gvPeriod.FocusedRowHandle, frm.gvPeriod.Columns(ResourceStrings.GetString(2899)))) & ResourceStrings.GetString(31130) & CStr(frm.gvPeriod.GetRowCellValue(frm.gvPeriod.FocusedRowHandle, frm.gvPeriod.Columns(ResourceStrings.GetString(2924)))) & ResourceStrings.GetString(31137)
        lbPeriodYear.Text = CStr(frm.gvPeriod.GetRowCellValue(frm.gvPeriod.FocusedRowHandle, frm.gvPeriod.Columns(ResourceStrings.GetString(2943))))
        lblLBDetail8.Text = frm.cboArea.Text
        ' The route name is printed only when a route code has been entered.
        hasValue = frm.txtRoute.Text <> ""
        If hasValue Then
            lbDetail9.Text = frm.txtRouteName.Text
        Else
            lbDetail9.Text = ""
        End If
        ' The note depends on that count: slot 1 shows text 31140 or clears the label, slot 2
        ' shows text 31159 when the box is checked, and any other slot leaves lbNote unchanged.
        hasValue = _cacheSlot = 1
        Dim showNote As Boolean
        If hasValue Then
            showNote = frm.chkShowNote.Checked
            If showNote Then
                lbNote.Text = ResourceStrings.GetString(31140)
            Else
                lbNote.Text = ""
            End If
        Else
            showNote = _cacheSlot = 2 And frm.chkShowNote.Checked
            If showNote Then
                lbNote.Text = ResourceStrings.GetString(31159)
            End If
        End If
    End Sub
End Class
