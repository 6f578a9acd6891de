' Loads stored water-expense settings into the form and lets the keyboard drive it: Enter calls
' SaveRecord and Escape closes the form. On load, only the first row of tblWaterExpense is read.
' Its values fill the text boxes, the two check boxes and the side picture. Any failure while
' reading is shown in an error box instead of stopping the form.
Imports System.IO
Imports System.Xml.Serialization
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SQLite

Partial Public NotInheritable Class BillingSettingsForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents QrCodeButton As System.Windows.Forms.Button
    Friend WithEvents QrCodePicture As System.Windows.Forms.PictureBox
    Friend WithEvents QrCodeLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ExpenseTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Enter passes the same sender and key arguments on to SaveRecord, so saving works as if it
    ''' were called from a button click. Escape closes the form without calling SaveRecord.
    ''' </summary>
    Private Sub HandleKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                SaveRecord(sender, e)
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The title is a resource-string prefix followed by the company name from the current
    ''' settings.
    ''' </summary>
    Private Sub HandleFormLoad(sender As Object, e As EventArgs)
        Me.Text = ResourceStrings.GetString(21152) & SettingsModule.Current.CompanyName
        Dim SQL As String
        SQL = "SELECT * FROM tblWaterExpense"
        Try
            Using CN As New SQLiteConnection(SqliteDatabase.OpenConnection(SqliteDatabase.DatabasePath))
                Using CMD As New SQLiteCommand(SQL, CN)
                    CMD.Parameters.AddWithValue(ResourceStrings.GetString(2892), 1)
                    Using DA As SQLiteDataAdapter = New SQLiteDataAdapter(CMD)
                        Dim DT As New DataSet
                        DA.Fill(DT)
                        ' With no rows, the fields stay as they were and only an information box
                        ' is shown.
                        If DT.Tables(0).Rows.Count > 0 Then
                            With DT.Tables(0).Rows(0)
                                txtField1.Text = .Item(ResourceStrings.GetString(21264))
                                txtField2.Text = .Item(ResourceStrings.GetString(2943))
                                txtField3.Text = .Item(ResourceStrings.GetString(21275))
                                txtField4.Text = .Item(ResourceStrings.GetString(21294))
                                txtField5.Text = .Item(ResourceStrings.GetString(21305))
                                ' The bang syntax looks up the column by its literal name through
                                ' the row's default Item property, not through a resource string.
                                txtField6.Text = !YearForExpenseI
                                txtField7.Text = .Item(ResourceStrings.GetString(21343))
                                txtField8.Text = .Item(ResourceStrings.GetString(21358))
                                txtField9.Text = .Item(ResourceStrings.GetString(21373))
                                ' Val reads only the leading numeric part of the text, so text
                                ' that is not a number becomes 0 before the format pattern is
                                ' applied.
                                txtField10.Text = Format(Val(CStr(.Item(ResourceStrings.GetString(2994)))), ResourceStrings.GetString(2792))
                                ' CBool throws on a DBNull value, so a null flag ends loading in
                                ' the Catch block.
                                chkOption1.Checked = CBool(.Item(ResourceStrings.GetString(13471)))
                                chkOption2.Checked = CBool(.Item(ResourceStrings.GetString(13509)))
                                ' Null is tested before CStr so that a DBNull column yields ""
                                ' rather than throwing. A value of only spaces also trims to ""
                                ' and falls to the default image.
                                Dim QRPath As String = If(Not IsDBNull(.Item(ResourceStrings.GetString(21388))) AndAlso .Item(ResourceStrings.GetString(21388)) IsNot Nothing, Trim(CStr(.Item(ResourceStrings.GetString(21388)))), "")
                                If QRPath <> "" Then
                                    SetImageFromPath(QRPath)
                                Else
                                    ' If the file is missing, Image.FromFile throws, and the Catch
                                    ' below reports it.
                                    pctSide.Image = Image.FromFile(Path.Combine(SqliteDatabase.ConnectionTag, ResourceStrings.GetString(21401)))
                                End If
                            End With
                        Else
                            MessageBox.Show(ResourceStrings.GetString(3141), ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' The exception text is appended to a resource prefix, so the user sees the real
            ' cause.
            MessageBox.Show(ResourceStrings.GetString(3197) & ex.Message, ResourceStrings.GetString(3176), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
