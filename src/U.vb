''' <summary>
''' Small utilities that MainForm's exports call.
''' </summary>
Friend NotInheritable Class U
    ''' <summary>The current user's desktop folder, where the export dialogs start.</summary>
    Friend Shared Function GetDesktopDirectory() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
    End Function

    ''' <summary>The number as text, as it goes into an exported page's file name.</summary>
    Friend Shared Function LangInt(value As Integer) As String
        Return value.ToString()
    End Function

    ''' <summary>Closes the waiting notice (SplashForm2) should it still be open.</summary>
    Friend Shared Sub HideWaiting()
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            If TypeOf Application.OpenForms(i) Is SplashForm2 Then Application.OpenForms(i).Close()
        Next
    End Sub
End Class
