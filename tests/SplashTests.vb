Imports System.Diagnostics
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The two screens that run without the hidden table: the start's splash screen and the notice
''' that the program shows after a save, a delete or an export.
''' </summary>
Public Class SplashTests
    <Fact>
    Public Sub NoticeClosesItselfWithItsBarFilled()
        Using notice As New Reports.SplashForm2()
            Dim watchdog As New Timer() With {.Interval = 10000}
            AddHandler watchdog.Tick, Sub() notice.Close()
            watchdog.Start()
            Dim clock As Stopwatch = Stopwatch.StartNew()
            notice.ShowDialog()
            watchdog.Stop()
            Assert.InRange(clock.ElapsedMilliseconds, 2000L, 9000L)
            Assert.Equal(notice.ProgressBar.Maximum, notice.ProgressBar.Value)
        End Using
    End Sub

    <Fact>
    Public Sub SplashFadesInAndWaitsForItsCountdown()
        Using splash As New Reports.SplashForm()
            Dim clock As Stopwatch = Stopwatch.StartNew()
            splash.Show()
            PumpUntil(clock, 300)
            Assert.InRange(splash.Opacity, 0.0, 0.9)
            PumpUntil(clock, 2500)
            Assert.Equal(1.0, splash.Opacity, 2)
            Assert.True(splash.Visible)
            splash.Close()
        End Using
    End Sub

    Private Shared Sub PumpUntil(clock As Stopwatch, milliseconds As Long)
        Do While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Class
