' Saves the billing settings form and handles its keyboard input. SaveRecord runs the txtField1
' checks. On failure it warns and returns focus to that field. On success it binds every rate
' field, txtField10, both checkboxes and ExtractFileName to one SQLite command, executes it,
' refreshes MainForm, calls SqliteDatabase.LoadSettings and closes the form. The key handlers each
' compare the pressed key with one constant and, on a match, consume it and pass a resource string
' to SharedHolder085.Send.
Imports System.Data.SQLite

Partial Public NotInheritable Class BillingSettingsForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Validates txtField1, then writes the rates and both options in one command. If validation
    ''' fails, nothing is written and the form stays open.
    ''' </summary>
    Private Sub SaveRecord(ByVal a As Object,
                           ByVal b As System.EventArgs)

        ' Or does not short-circuit, so all three tests on txtField1 run even after one has
        ' already matched. Any single True result rejects the save.
        If TextComparer.Invoke(Me.txtField1.Text, "", IntConstantProvider.GetValue(10032) <> 0) = IntConstantProvider.GetValue(10036) Or InstanceHolder131.Run(Me.txtField1.Text) Or TextLengthReader.Invoke(Me.txtField1.Text) = IntConstantProvider.GetValue(10040) Then
            MessageBox.Show(ResourceStrings.GetString(21424), ResourceStrings.GetString(3322), CType(IntConstantProvider.GetValue(10044), System.Windows.Forms.MessageBoxButtons), CType(IntConstantProvider.GetValue(10048), System.Windows.Forms.MessageBoxIcon))
            ' Only focus changes here: no parameter is built and no connection is opened.
            Me.txtField1.Focus()
        Else
            ' The statement text comes from ResourceStrings, so each parameter name added below
            ' must match a name used in that statement.
            Dim sqlQuery As String = ResourceStrings.GetString(21505)
            ' The connection and command are disposed when their Using blocks exit, including when
            ' ExecuteNonQuery throws.
            Using conn As New SQLiteConnection(SqliteDatabase.OpenConnection(SqliteDatabase.DatabasePath))
                Using cmd As New SQLiteCommand(sqlQuery, conn)
                    With cmd.Parameters
                        .AddWithValue(ResourceStrings.GetString(13995), IntConstantProvider.GetValue(10052))
                        ' Parser.Parse converts each rate field's text before binding. Only
                        ' txtField1 is checked beforehand.
                        .AddWithValue(ResourceStrings.GetString(17284), Parser.Parse(Me.txtField1.Text))
                        .AddWithValue(ResourceStrings.GetString(5320), Parser.Parse(Me.txtField2.Text))
                        .AddWithValue(ResourceStrings.GetString(17541), Parser.Parse(Me.txtField5.Text))
                        .AddWithValue(ResourceStrings.GetString(17501), Parser.Parse(Me.txtField4.Text))
                        .AddWithValue(ResourceStrings.GetString(17605), Parser.Parse(Me.txtField6.Text))
                        .AddWithValue(ResourceStrings.GetString(17685), Parser.Parse(Me.txtField7.Text))
                        .AddWithValue(ResourceStrings.GetString(17787), Parser.Parse(Me.txtField8.Text))
                        .AddWithValue(ResourceStrings.GetString(17861), Parser.Parse(Me.txtField9.Text))
                        ' txtField10 is bound through DbNullConverter instead of Parser, so its
                        ' text does not go through the same parsing as the rate fields.
                        .AddWithValue(ResourceStrings.GetString(5398), DbNullConverter.Invoke(Me.txtField10.Text))
                        ' Each checkbox is stored as one of two constants: for chkOption1, checked
                        ' binds GetValue(10060) and unchecked binds GetValue(10056).
                        .AddWithValue(ResourceStrings.GetString(14058), If(Me.chkOption1.Checked, IntConstantProvider.GetValue(10060), IntConstantProvider.GetValue(10056)))
                        .AddWithValue(ResourceStrings.GetString(14100), If(Me.chkOption2.Checked, IntConstantProvider.GetValue(10068), IntConstantProvider.GetValue(10064)))
                        .AddWithValue(ResourceStrings.GetString(17960), ExtractFileName())
                    End With
                    ' If this throws, the refresh, LoadSettings and Close below do not run, and
                    ' the form stays open.
                    cmd.ExecuteNonQuery()
                    ' MainForm is refreshed while the connection is still open, right after the
                    ' write.
                    FormRefresher.Invoke(My.Forms.MainForm)
                End Using
            End Using
            ' Settings are reloaded only on the success path, after both Using blocks have
            ' disposed their objects.
            SqliteDatabase.LoadSettings()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes without touching the database, so any edits in the fields are discarded.
    ''' </summary>
    Private Sub OnCancelClick(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub OnFormClosed(ByVal a As Object,
                             ByVal b As System.Windows.Forms.FormClosedEventArgs)
        ' On close, the form passes itself first to ProtectedInstanceHolder094 and then to
        ' PrintHelper09.
        ProtectedInstanceHolder094.Invoke(Me)
        PrintHelper09.Run(Me)
    End Sub

    Private Sub ToggleFlagOnKeyPress1(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        ' ChrW turns the constant into a character, and the handler acts only when KeyChar equals
        ' it.
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10080)) Then
            ' When Handled is True, the text box does not insert the character.
            b.Handled = IntConstantProvider.GetValue(10084) <> 0
            ' Every matching handler sends the same resource string, so these keys are treated
            ' alike whichever field has focus.
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyPress2(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10088)) Then
            b.Handled = IntConstantProvider.GetValue(10092) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyPress3(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10096)) Then
            b.Handled = IntConstantProvider.GetValue(10100) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyPress4(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10104)) Then
            b.Handled = IntConstantProvider.GetValue(10108) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyPress5(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10112)) Then
            b.Handled = IntConstantProvider.GetValue(10116) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyPress6(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10120)) Then
            b.Handled = IntConstantProvider.GetValue(10124) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyPress7(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10128)) Then
            b.Handled = IntConstantProvider.GetValue(10132) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyPress8(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10136)) Then
            b.Handled = IntConstantProvider.GetValue(10140) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        Else
            ' For any other key, IsCharInSet gets the character's Asc code and the current
            ' txtField10 text. A True result discards the keystroke.
            b.Handled = IniUtilities.IsCharInSet(Asc(b.KeyChar), Me.txtField10.Text)
        End If
    End Sub

    Private Sub ToggleFlagOnKeyPress9(ByVal a As Object,
                                      ByVal b As System.Windows.Forms.KeyPressEventArgs)
        If b.KeyChar = ChrW(IntConstantProvider.GetValue(10144)) Then
            b.Handled = IntConstantProvider.GetValue(10148) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyDown1(ByVal a As Object,
                                     ByVal b As System.Windows.Forms.KeyEventArgs)
        ' KeyDown compares the key code rather than a character, so it can catch keys that never
        ' raise KeyPress.
        If CInt(b.KeyCode) = IntConstantProvider.GetValue(10152) Then
            ' Setting SuppressKeyPress to True also sets Handled and stops the KeyPress event for
            ' this key.
            b.SuppressKeyPress = IntConstantProvider.GetValue(10156) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleFlagOnKeyDown2(ByVal a As Object,
                                     ByVal b As System.Windows.Forms.KeyEventArgs)
        If CInt(b.KeyCode) = IntConstantProvider.GetValue(10160) Then
            b.SuppressKeyPress = IntConstantProvider.GetValue(10164) <> 0
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

End Class
