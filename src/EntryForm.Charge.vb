' Handles the charge section of the entry form: key-press and format handlers on the old reading,
' new reading and unit price boxes normalise the text and then recompute usage and amount through
' CalculateCharge. The snapshot handlers copy both reading texts into form fields on enter and
' leave. When a new reading below the old one is rejected, both boxes are put back from that copy.
' Enter is swallowed and replaced by a SendKeys call, and any other key is filtered through
' IniUtilities.IsCharInSet.
Imports DevExpress.XtraEditors
Partial Public NotInheritable Class EntryForm
    Inherits XtraForm

    ''' <summary>
    ''' Returns True when it stops early (unparsable or out-of-order readings) and False once an
    ''' amount is written; every caller here discards the result.
    ''' </summary>
    Private Function CalculateCharge() As Boolean
        Dim oldReading As Double
        Dim newReading As Double

        If Not (Double.TryParse(txtOldReading.Text, oldReading) AndAlso Double.TryParse(txtNewReading.Text, newReading)) Then
            Return True
        End If

        ' For example, old 120 and new 100 puts back the texts saved by the snapshot handlers and
        ' shows a warning, leaving usage and amount unchanged.
        If oldReading > newReading Then
            txtOldReading.Text = _notationText
            txtNewReading.Text = _meterCodeText
            XtraMessageBox.Show(ResourceStrings.GetString(5559), ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End If
        Dim usage As Double

        ' Unchecked: old 100 and new 130 give usage 30, and a unit price of 2.5 gives 75. The
        ' amount is computed from the formatted usage text, not from the usage variable. Checked:
        ' the usage box keeps whatever it holds and only the amount is recomputed. CDbl throws if
        ' either text is not numeric.
        If chkFixedCharge.Checked = False Then
            usage = newReading - oldReading
            txtUsage.Text = usage.ToString(ResourceStrings.GetString(5670))
            txtAmount.Text = Format(CDbl(txtUsage.Text) * CDbl(txtUnitPrice.Text), ResourceStrings.GetString(2792))
            Return False
        Else
            txtAmount.Text = Format(CDbl(txtUsage.Text) * CDbl(txtUnitPrice.Text), ResourceStrings.GetString(2792))
        End If

        Return False
    End Function

    Private Sub SnapshotReadingsEnter(sender As Object, e As EventArgs)
        _notationText = txtOldReading.Text
        _meterCodeText = txtNewReading.Text
    End Sub

    Private Sub FirstReadingKeyPress(sender As Object, e As KeyPressEventArgs)
        If AscW(e.KeyChar) = 13 Then
            e.Handled = True
            SendKeys.Send(ResourceStrings.GetString(3230))
            Dim kt = CalculateCharge()
        Else
            ' A True result from IsCharInSet, given the key code and current text, marks the key
            ' handled so it is not typed.
            e.Handled = IniUtilities.IsCharInSet(AscW(e.KeyChar), txtOldReading.Text)
        End If
    End Sub

    Private Sub SnapshotReadingsLeave(sender As Object, e As EventArgs)
        _notationText = txtOldReading.Text
        _meterCodeText = txtNewReading.Text
    End Sub

    Private Sub SecondReadingKeyPress(sender As Object, e As KeyPressEventArgs)
        If AscW(e.KeyChar) = 13 Then
            e.Handled = True
            SendKeys.Send(ResourceStrings.GetString(3230))
            Dim kt = CalculateCharge()
        Else
            e.Handled = IniUtilities.IsCharInSet(AscW(e.KeyChar), txtNewReading.Text)
        End If
    End Sub

    Private Sub RateKeyPress(sender As Object, e As KeyPressEventArgs)
        If AscW(e.KeyChar) = 13 Then
            e.Handled = True
            SendKeys.Send(ResourceStrings.GetString(3230))
            Dim kt = CalculateCharge()
        Else
            e.Handled = IniUtilities.IsCharInSet(AscW(e.KeyChar), txtUnitPrice.Text)
        End If
    End Sub

    ''' <summary>
    ''' Parses readings and price without throwing and computes an integer usage and a Decimal
    ''' amount. On rejection it restores from _customerNameText and _addressText, fields the
    ''' snapshot handlers here do not set.
    ''' </summary>
    Private Sub CalculateWithDecimal()
        Dim oldReading As Double
        Dim newReading As Double
        Dim unitPrice As Decimal
        Dim amount As Decimal
        Dim usage As Integer

        If Not (Integer.TryParse(txtOldReading.Text, oldReading) AndAlso Integer.TryParse(txtNewReading.Text, newReading) AndAlso Decimal.TryParse(txtUnitPrice.Text, unitPrice)) Then
            Exit Sub
        End If

        If oldReading > newReading Then
            txtOldReading.Text = _customerNameText
            txtNewReading.Text = _addressText
            MessageBox.Show(ResourceStrings.GetString(5675), ResourceStrings.GetString(5760), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' For example, 100 and 130 give usage 30, and a price of 2.5 gives an amount of 75.0.
            usage = CInt(newReading - oldReading)
            amount = usage * unitPrice
            txtUsage.Text = usage.ToString(ResourceStrings.GetString(5670))
            txtAmount.Text = amount.ToString(ResourceStrings.GetString(5670))
        End If
    End Sub

    ''' <summary>
    ''' Same SendKeys handling as the key-press handlers, but on KeyDown and without recalculating.
    ''' </summary>
    Private Sub EnterKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub FormatFirstReading(sender As Object, e As EventArgs)
        ' Blank or whitespace text becomes "0" first, so CDbl always gets a number string. The
        ' value is then reformatted and the charge recalculated.
        If Trim(txtOldReading.Text) = "" Or Len(txtOldReading.Text) = 0 Then txtOldReading.Text = CStr(0)
        txtOldReading.Text = Format(CDbl(txtOldReading.Text), ResourceStrings.GetString(2792))
        Dim kt = CalculateCharge()
    End Sub

    Private Sub FormatSecondReading(sender As Object, e As EventArgs)
        If Trim(txtNewReading.Text) = "" Or Len(txtNewReading.Text) = 0 Then txtNewReading.Text = CStr(0)
        txtNewReading.Text = Format(CDbl(txtNewReading.Text), ResourceStrings.GetString(2792))
        Dim kt = CalculateCharge()
    End Sub

    Private Sub FormatRate(sender As Object, e As EventArgs)
        If Trim(txtUnitPrice.Text) = "" Or Len(txtUnitPrice.Text) = 0 Then txtUnitPrice.Text = CStr(0)
        Dim rate As Double = CDbl(txtUnitPrice.Text)
        txtUnitPrice.Text = Format(rate, ResourceStrings.GetString(2792))
        Dim kt = CalculateCharge()
    End Sub

    Private Sub FormatTotal(sender As Object, e As EventArgs)
        If Trim(txtAmount.Text) = "" Or Len(txtAmount.Text) = 0 Then txtAmount.Text = CStr(0)
        ' Val takes only the leading numeric part, so stray trailing characters give a number
        ' instead of an error. There is no recalculation because the amount is an output.
        Dim total As Double = Val(txtAmount.Text)
        txtAmount.Text = Format(total, ResourceStrings.GetString(2792))
    End Sub

    ''' <summary>
    ''' Enter only: no recalculation and no filtering of other keys.
    ''' </summary>
    Private Sub SubmitKeyPress(sender As Object, e As KeyPressEventArgs)
        If AscW(e.KeyChar) = 13 Then
            e.Handled = True
            SendKeys.Send(ResourceStrings.GetString(3230))
        End If
    End Sub
End Class
