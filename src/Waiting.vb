''' <summary>
''' The waiting notice that MainForm shows when an export is done.
''' </summary>
Friend NotInheritable Class Waiting
    ''' <summary>Shows the notice form, which closes itself after its short countdown.</summary>
    Friend Shared Sub ShowWaiting()
        My.Forms.SplashForm2.ShowDialog()
    End Sub
End Class
