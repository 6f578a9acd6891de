' A splash window that fades in, counts down and then fades out to show the main form. The Shown
' handler starts a fade-in timer and a one-second countdown timer. When the countdown reaches
' countdownTotal, or Escape is pressed, StartFadeOut switches the shared fadeMode so the same fade
' timer reverses direction. At zero opacity the main form is shown and the splash is hidden.
' Closing stops, detaches and disposes both timers.
Public NotInheritable Partial Class SplashForm
    Private WithEvents tmrCountdown As New System.Windows.Forms.Timer()
    Private WithEvents tmrFade As New System.Windows.Forms.Timer()
    Private countdownElapsed As Integer = 0
    Private countdownTotal As Integer = 10
    ''' <summary>
    ''' 0 means no fade, 1 means fading in and 2 means fading out; tmrFade_Tick acts only on 1 or 2.
    ''' </summary>
    Private fadeMode As Integer = 0

    Public Sub New()

        ' This call is required by the Splash Screen Designer.
        InitializeComponent()

    End Sub

    Private Sub frmSplashScreen_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ControlBox = False
        ' Failures while setting up the progress bar are ignored so the splash still appears.
        Try
            Me.ProgressBar1.Properties.MarqueeAnimationSpeed = 30
            Me.ProgressBar1.Properties.ShowTitle = False
            Me.ProgressBar1.Properties.Stopped = False
        Catch ex As Exception
        End Try

        If Me.Controls.Contains(Me._lblMessage) Then Me._lblMessage.Text = "Đang khởi tạo kết nối cơ sở dữ liệu"
        ' Starting fully transparent and adding 0.05 every 50 ms reaches full opacity in about 20
        ' ticks, roughly one second.
        Me.Opacity = 0.0
        Me.fadeMode = 1
        tmrFade.Interval = 50
        tmrFade.Start()

        ' Start countdown
        tmrCountdown.Interval = 1000
        Me.countdownElapsed = 0
        tmrCountdown.Start()
    End Sub

    Private Sub HandlerKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            tmrCountdown.Stop()
            StartFadeOut()
            e.Handled = True
        End If
    End Sub

    Private Sub tmrCountdown_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrCountdown.Tick
        ' Countdown
        Me.countdownElapsed = Me.countdownElapsed + 1
        Dim Min As Integer
        Dim Second As Integer
        ' Remaining seconds, clamped at zero; with countdownTotal 10, after 3 ticks Total is 7.
        Dim Total As Integer = Math.Max(0, Me.countdownTotal - Me.countdownElapsed)
        Min = Total \ 3600
        Second = Total Mod 3600 \ 60
        Dim Milli As Integer = Total Mod 60
        Dim TimeShow As String = String.Format("Nếu không có lệnh từ bạn, cửa sổ sẽ tự đóng trong: {1} Phút {2} Giây", Min, Second, Milli)
        If Me.Controls.Contains(Me._lblMessage) Then
            Me._lblMessage.Text = String.Format("{0}", TimeShow)
        End If
        ' At 1000 ms per tick and a total of 10, this fires after about ten seconds.
        If Me.countdownElapsed >= Me.countdownTotal Then
            tmrCountdown.Stop()
            StartFadeOut()
        End If
    End Sub

    ''' <summary>
    ''' Setting mode 2 also reverses a fade-in that is still running, and the timer is started only
    ''' when it is stopped.
    ''' </summary>
    Private Sub StartFadeOut()
        Me.fadeMode = 2
        tmrFade.Interval = 50
        If Not tmrFade.Enabled Then tmrFade.Start()
    End Sub

    Private Sub tmrFade_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrFade.Tick
        If Me.fadeMode = 1 Then
            Me.Opacity = Math.Min(1.0, Me.Opacity + 0.05)
            If Me.Opacity >= 1.0 Then
                Me.Opacity = 1.0
                tmrFade.Stop()
                Me.fadeMode = 0
            End If
        ElseIf Me.fadeMode = 2 Then
            Me.Opacity = Math.Max(0.0, Me.Opacity - 0.05)
            If Me.Opacity <= 0.0 Then
                tmrFade.Stop()
                Me.fadeMode = 0
                ' fadeMode is already 0 here, so any late tick does nothing more before the main
                ' form is shown.
                ShowMainForm()
            End If
        End If
    End Sub

    Private Sub ShowMainForm()
        Try
            Dim frm As MainForm = Nothing
            frm = My.Forms.MainForm
            frm.Show()
            ' The splash is hidden, not closed, so OnFormClosing does not run on this path.
            Me.Hide()
        Catch ex As Exception
            Dim ret As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show("Error: " & ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Try
                ' If showing the main form failed, the splash is closed after the error message,
                ' and any error from closing is ignored.
                Me.Close()
            Catch aex As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Each timer is stopped and detached in its own Try block, so a failure with one does not skip
    ''' cleanup of the other.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Try
            If tmrCountdown IsNot Nothing Then
                tmrCountdown.Stop()
                RemoveHandler tmrCountdown.Tick, AddressOf tmrCountdown_Tick
                tmrCountdown.Dispose()
            End If
        Catch ex As Exception
        End Try
        Try
            If tmrFade IsNot Nothing Then
                tmrFade.Stop()
                RemoveHandler tmrFade.Tick, AddressOf tmrFade_Tick
                tmrFade.Dispose()
            End If
        Catch ex As Exception
        End Try
        MyBase.OnFormClosing(e)
    End Sub
End Class
