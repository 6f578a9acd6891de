''' <summary>
''' Shows a centred splash window whose progress bar a 100 ms timer advances until the form closes
''' and disposes itself.
''' </summary>
Public NotInheritable Class SplashForm2
    Private counter As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SplashForm2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Close()
        GC.SuppressFinalize(Me)
    End Sub

    Private Sub SplashForm2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = False
    End Sub

    Private Sub SplashForm2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
        With Me.ProgressBar
            .Minimum = 0
            .Value = 0
            .Maximum = 100
        End With
        RefreshTimer.Interval = 100
        RefreshTimer.Enabled = True
    End Sub

    Private Sub RefreshTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        ' counter rises only after this check, so closing happens on the 27th tick, about 2.7
        ' seconds in.
        If counter > 25 Then
            RefreshTimer.Enabled = False
            Me.Close()
            Me.Dispose()
        End If
        counter += 1
        ' Steps grow 1, 2, 3 and so on, so after 13 ticks the bar reads 91 and then stops at its
        ' Maximum of 100.
        ProgressBar.Increment(counter)
    End Sub
End Class
