' Fills each detail row of the report from one row of the main form's BillTable, chosen by
' _columnCount, which this handler advances after every row. The report's detail bands must
' therefore come in the same order as the table's rows. Each amount shown is also added to
' _runningTotal.
Partial Public NotInheritable Class InventoryReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Rows.Item throws once _columnCount reaches the table's row count.
    ''' </summary>
    Private Sub FormatDetailRow(sender As Object, eArgs As EventArgs) Handles Detail.Format
        txt_cylce_date.Value = CStr(_currentRecordId) & ResourceStrings.GetString(23865)
        With My.Forms.MainForm
            ' CInt and CDbl throw if a field holds DBNull.
            Dim customerTypeId As Integer = CInt(.BillTable.Rows.Item(_columnCount).Item(ResourceStrings.GetString(2958)))
            Dim bookNo As Integer = CInt(.BillTable.Rows.Item(_columnCount).Item(ResourceStrings.GetString(2977)))
            Dim customerNo As Integer = CInt(.BillTable.Rows.Item(_columnCount).Item(ResourceStrings.GetString(10698)))
            Dim padj As Double = CDbl(.BillTable.Rows.Item(_columnCount).Item(ResourceStrings.GetString(2994)))
            Dim cadj As Double = CDbl(.BillTable.Rows.Item(_columnCount).Item(ResourceStrings.GetString(3057)))
            ' When the box is checked, the customer type and book number are added to the item
            ' name.
            If CBool(.ActiveCheckBox.Checked) Then
                txt_different_latrine_rate.Value = SettingsModule.Current.ItemName & ResourceStrings.GetString(31180) & CStr(customerTypeId) & ResourceStrings.GetString(31185) & CStr(bookNo) & ResourceStrings.GetString(31192)
            Else
                txt_different_latrine_rate.Value = SettingsModule.Current.ItemName
            End If
            txt_tank_capacity.Value = Format(customerNo, ResourceStrings.GetString(31474))
            txt_hh.Value = Format(padj, ResourceStrings.GetString(2792))
            txt_one_month_total_amount.Value = Format(cadj, ResourceStrings.GetString(11139))
            ' The total is parsed back from the formatted text, so it includes whatever rounding
            ' the format string applies.
            _runningTotal += CDbl(txt_one_month_total_amount.Value)
        End With
        _columnCount += 1
    End Sub
End Class
