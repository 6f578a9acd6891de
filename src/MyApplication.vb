Namespace My
    ''' <summary>
    ''' The start: the splash screen is the startup form; it counts down, fades out and opens
    ''' MainForm itself.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Reports.SplashForm
        End Sub
    End Class
End Namespace
