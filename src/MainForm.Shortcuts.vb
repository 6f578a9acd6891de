' Three key handlers each compare the pressed key code with a constant from IntConstantProvider;
' on a match they mark the event handled and pass one resource string to SharedHolder085.Send.
' CloseDatabase skips all work when its path test on DatabasePathTextBox holds. Otherwise it saves
' settings, shows a prompt and, on the matching answer, closes the connection and resets the
' form's state.
Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ToggleFirstShortcut(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If CInt(KeyEventReader.ReadKeyCode(e)) = IntConstantProvider.GetValue(8080) Then
            ' The handled flag is true only when the provided constant is nonzero.
            Reporter.SetHandled(e, IntConstantProvider.GetValue(8084) <> 0)
            ' All three handlers send string 3230, so the receiver cannot tell which handler
            ' matched.
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleSecondShortcut(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If CInt(KeyEventReader.ReadKeyCode(e)) = IntConstantProvider.GetValue(8088) Then
            Reporter.SetHandled(e, IntConstantProvider.GetValue(8092) <> 0)
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub ToggleThirdShortcut(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If CInt(KeyEventReader.ReadKeyCode(e)) = IntConstantProvider.GetValue(8096) Then
            Reporter.SetHandled(e, IntConstantProvider.GetValue(8100) <> 0)
            SharedHolder085.Send(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub CloseDatabase(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim result As Byte
        ' Or evaluates both comparisons, so the text is read and parsed even when the length test
        ' already matches.
        Dim isEmpty As Boolean = TextLengthReader.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)) = IntConstantProvider.GetValue(8104) Or TextComparer.Invoke(Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)), "", IntConstantProvider.GetValue(8108) <> 0) = IntConstantProvider.GetValue(8112)
        If isEmpty Then
        Else
            ' Settings are saved before the prompt, so they are kept whatever answer is given.
            SaveSettings()
            result = CByte(Mapper.Run(ResourceStrings.GetString(20132), ResourceStrings.GetString(20203), CType(IntConstantProvider.GetValue(8116), MessageBoxButtons), CType(IntConstantProvider.GetValue(8120), MessageBoxIcon), CType(IntConstantProvider.GetValue(8124), MessageBoxDefaultButton)))
            ' isEmpty is reused here and now means the prompt's answer equalled the constant.
            isEmpty = result = IntConstantProvider.GetValue(8128)
            If isEmpty Then
                ' The path is read from the text box before the next line clears it; swapping the
                ' two lines would pass an empty path.
                SqliteDatabase.CloseConnection(Parser.Invoke(ExportHelper07.Invoke(DatabasePathTextBox)))
                ProtectedInstanceHolder079.Invoke(DatabasePathTextBox, "")
                SqliteDatabase.DatabasePath = String.Empty
                ' InitializeData and ResetSessions run only after both the text box and
                ' DatabasePath are cleared.
                InitializeData()
                ResetSessions()
            End If
        End If
    End Sub

End Class
