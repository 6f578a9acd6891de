' Lays out and fills a landscape report whose header comes from application settings and the main
' form's current selections. At report start, the page size and margins follow the paper-size
' combo box, and several fields are blanked. FetchData ends the unbound data stream after a fixed
' count of calls. Each page start advances the shared counter _cacheSlot, and the page header's
' Format handler reads that counter to decide which note text, if any, TextBox5 shows.
Partial Public NotInheritable Class SalesReport
    Inherits DataDynamics.ActiveReports.ActiveReport
    
    ''' <summary>
    ''' Friend access lets other code in the assembly reset it; within this class only OnPageStart
    ''' writes it and PopulateFields reads it.
    ''' </summary>
    Friend Shared _cacheSlot As Integer
    
    Private Sub OnReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim ps As DataDynamics.ActiveReports.PageSettings = Me.PageSettings
        ps.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        ' Margin and paper values are read in centimetres and converted to inches for
        ' PageSettings. An index other than 0 or 1, such as -1 when nothing is selected, matches
        ' no case, so only the landscape orientation set above applies.
        Select Case CInt(My.Forms.MainForm.PaperSizeComboBox.SelectedIndex)
            Case 0
                ps.Margins.Top = CmToInch(IntConstantProvider.GetSingle(12996))
                ps.Margins.Bottom = CmToInch(IntConstantProvider.GetSingle(13000))
                ps.Margins.Left = CmToInch(IntConstantProvider.GetSingle(13004))
                ps.Margins.Right = CmToInch(IntConstantProvider.GetSingle(13008))
                ps.PaperKind = Printing.PaperKind.A3
                ps.PaperHeight = CmToInch(IntConstantProvider.GetSingle(13016))
                ps.PaperWidth = CmToInch(IntConstantProvider.GetSingle(13020))
            Case 1
                ps.Margins.Top = CmToInch(IntConstantProvider.GetSingle(13024))
                ps.Margins.Bottom = CmToInch(IntConstantProvider.GetSingle(13028))
                ps.Margins.Left = CmToInch(IntConstantProvider.GetSingle(13032))
                ps.Margins.Right = CmToInch(IntConstantProvider.GetSingle(13036))
                ps.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
                Me.PageSettings.PaperKind = Printing.PaperKind.A4
                ps.PaperHeight = CmToInch(IntConstantProvider.GetSingle(13048))
                ps.PaperWidth = CmToInch(IntConstantProvider.GetSingle(13052))
        End Select
        ' These fields start empty; only TextBox1 and TextBox2 are refilled in
        ' PopulateFields.
        TextBox11.Text = ""
        TextBox12.Text = ""
        TextBox13.Text = ""
        TextBox14.Text = ""
        TextBox15.Text = ""
        TextBox16.Text = ""
        Label17.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        Label18.Text = ""
        Label19.Text = ""
    End Sub
    
    Private Sub OnFetchData(ByVal sender As System.Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        _currentRow = (_currentRow + 1)
        ' Setting EOF to True ends the data. Starting from 0, the first call gives 1 and supplies
        ' a record, and the second gives 2 and stops, so the detail section gets one record.
        eArgs.EOF = (_currentRow >= 2)
    End Sub
    
    Private Sub OnPageStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PageStart
        ' _cacheSlot is Shared, so it keeps counting page starts across the SalesReports of one
        ' print job, which MainForm.ShowSalesReport starts at 0. A value below 1 restarts the count at
        ' 1, and each later page adds one (1, 2, 3...).
        If _cacheSlot < 1 Then
            _cacheSlot = 1
        Else
            _cacheSlot = (_cacheSlot + 1)
        End If
    End Sub
    
    Private Sub PopulateFields(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Company details are copied on every header format, so each page reflects the settings
        ' current at that moment.
        TextBox8.Text = SettingsModule.Current.CompanyName
        TextBox9.Text = SettingsModule.Current.CompanyAddress
        TextBox10.Text = SettingsModule.Current.CompanyBranch
        Dim frm As MainForm
        ' The phone line is resource text 31060 followed by the number, or blank when no number is
        ' set; the tax line below tests the opposite condition but has the same shown-or-blank
        ' outcome.
        Dim hasValue As Boolean = SettingsModule.Current.PhoneNumber <> ""
        If hasValue Then
            TextBox6.Text = ResourceStrings.GetString(31060) & SettingsModule.Current.PhoneNumber
        Else
            TextBox6.Text = ""
        End If
        hasValue = SettingsModule.Current.TaxCode = ""
        If hasValue Then
            TextBox7.Text = ""
        Else
            TextBox7.Text = ResourceStrings.GetString(31109) & SettingsModule.Current.TaxCode
        End If
        frm = My.Forms.MainForm
        ' Joins the values of three columns of the grid's focused row, each column looked up by a
        ' resource-named key, with resource strings between and after them.
        TextBox3.Text = CStr(frm.ResultsGridView.GetRowCellValue(frm.ResultsGridView.FocusedRowHandle, frm.ResultsGridView.Columns(ResourceStrings.GetString(2899)))) & ResourceStrings.GetString(31130) & CStr(frm.ResultsGridView.GetRowCellValue(frm.ResultsGridView.FocusedRowHandle, frm.ResultsGridView.Columns(ResourceStrings.GetString(2924)))) & ResourceStrings.GetString(31137)
        TextBox4.Text = CStr(frm.ResultsGridView.GetRowCellValue(frm.ResultsGridView.FocusedRowHandle, frm.ResultsGridView.Columns(ResourceStrings.GetString(2943))))
        TextBox1.Text = frm.cboArea.Text
        ' The route name is shown only when a route code has been entered; otherwise the field is
        ' cleared even if txtRouteName holds text.
        hasValue = frm.txtRoute.Text <> ""
        If hasValue Then
            TextBox2.Text = frm.txtRouteName.Text
        Else
            TextBox2.Text = ""
        End If
        ' The note depends on that count: slot 1 shows text 31140 or clears the label, slot 2
        ' shows text 31159 when the box is checked, and any other slot leaves TextBox5 unchanged.
        hasValue = _cacheSlot = 1
        Dim showNote As Boolean
        If hasValue Then
            showNote = frm.chkShowNote.Checked
            If showNote Then
                TextBox5.Text = ResourceStrings.GetString(31140)
            Else
                TextBox5.Text = ""
            End If
        Else
            ' Comparison binds tighter than And, so this reads as (_cacheSlot = 2) And Checked,
            ' with both sides always evaluated.
            showNote = _cacheSlot = 2 And frm.chkShowNote.Checked
            If showNote Then
                TextBox5.Text = ResourceStrings.GetString(31159)
            End If
        End If
    End Sub
End Class
