''' <summary>
''' Shows a topmost, maximized break window that fades in to 0.8 opacity, counts the break in
''' seconds on a progress bar, then fades out and closes. Three timers are chained: each fade-in
''' tick adds a step until 0.8, then hands over to the one-second counter, which in turn starts the
''' fade-out that closes the form. The skip button jumps straight to a fast fade-out. The postpone
''' buttons stop all three timers, hide the form and start a fourth timer that replays the Shown
''' setup.
''' </summary>
Public Class Screen

    Dim lama As Integer = 0
    Dim stepFadeIn As Decimal
    Dim stepFadeOut As Decimal

    Private Sub Screen_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Me.BackColor = Color.Black
        progbarIstirahat.Minimum = 0
        progbarIstirahat.Maximum = My.Settings.LamaIstirahat * 60
        tmrFadeIn.Interval = 10
        tmrLamatampil.Interval = 1000
        tmrFadeOut.Interval = 10

        ' This must run after the intervals are set, because the step sizes are divided by them.
        Me.hitungFadeStep()
        Me.Opacity = 0
        tmrFadeIn.Enabled = True
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub tmrFadeIn_Tick(sender As System.Object, e As System.EventArgs) Handles tmrFadeIn.Tick
        Me.Opacity += stepFadeIn
        If Me.Opacity >= 0.8 Then
            tmrFadeIn.Enabled = False
            tmrLamatampil.Enabled = True
        End If

    End Sub

    Private Sub tmrLamatampil_Tick(sender As System.Object, e As System.EventArgs) Handles tmrLamatampil.Tick
        ' The > check lets lama go one past Maximum, so Math.Min keeps Value in range. For
        ' example, LamaIstirahat 5 gives Maximum 300, and fade-out starts on the tick where lama
        ' is 301.
        If lama > My.Settings.LamaIstirahat * 60 Then
            tmrLamatampil.Enabled = False
            tmrFadeOut.Enabled = True
        End If
        progbarIstirahat.Value = Math.Min(lama, progbarIstirahat.Maximum)
        lama += 1
    End Sub

    Private Sub tmrFadeOut_Tick(sender As System.Object, e As System.EventArgs) Handles tmrFadeOut.Tick
        Me.Opacity -= stepFadeOut
        If Me.Opacity <= 0 Then
            tmrFadeOut.Enabled = False
            Me.Close()
        End If
    End Sub

    Private Sub hitungFadeStep()
        ' A zero fade setting would divide by zero, so both fades then take a single tick.
        If My.Settings.FadeIn = 0 Or My.Settings.FadeOut = 0 Then
            stepFadeIn = 0.8
            stepFadeOut = 0.8
        Else
            ' With FadeIn 2 and a 10 ms interval: 0.8 / 100 / 2 = 0.004 per tick, which reaches
            ' 0.8 in 200 ticks, about 2 seconds.
            stepFadeIn = ((0.8 / (1000 / tmrFadeIn.Interval)) / My.Settings.FadeIn)  'Lama waktu dijadikan milisecond lalu dibagikan dengan interval
            stepFadeOut = ((0.8 / (1000 / tmrFadeOut.Interval)) / My.Settings.FadeOut)
        End If
    End Sub

    Private Sub btnAbaikan_Click(sender As System.Object, e As System.EventArgs) Handles btnAbaikan.Click
        ' This is 0.8 / 50 = 0.016 per tick, about half a second whatever the settings say.
        stepFadeOut = (0.8 / (500 / tmrFadeOut.Interval))
        tmrFadeIn.Enabled = False
        tmrLamatampil.Enabled = False
        tmrFadeOut.Enabled = True
    End Sub

    Private Sub btnTunda_Click(sender As System.Object, e As System.EventArgs) Handles btnTunda1.Click, btnTunda2.Click
        ' Postpones the break by 1 or 5 minutes: the screen hides now and tmrTunda brings it back.
        tmrFadeIn.Enabled = False
        tmrLamatampil.Enabled = False
        tmrFadeOut.Enabled = False
        tmrTunda.Interval = If(sender Is btnTunda1, 1, 5) * 60000
        tmrTunda.Enabled = True
        Me.Hide()
    End Sub

    Private Sub tmrTunda_Tick(sender As System.Object, e As System.EventArgs) Handles tmrTunda.Tick
        ' Shown is raised only once, so the break starts over here, from opacity 0 before it shows.
        tmrTunda.Enabled = False
        lama = 0
        progbarIstirahat.Value = 0
        Me.Screen_Shown(sender, e)
        Me.Show()
    End Sub

End Class
