' Each test runs the program through its own start, LaunchApp.Main, and does what a user does through
' the tray menu. One class, so that the UI tests run one at a time.
Public Class UjiProgram

    ''' <summary>
    ''' Found on the first timer tick and read again after the run ends, to check that the tray icon
    ''' was disposed.
    ''' </summary>
    Private utama As FormUtama
    ''' <summary>
    ''' Set by LayarTampil, so the steps that follow it in a run can read the break screen it found.
    ''' </summary>
    Private layar As EmanenMotomu.Screen
    ''' <summary>
    ''' Holds the text of each tray click whose PerformClick has returned; a click that opens a
    ''' dialog is added only after that dialog ends.
    ''' </summary>
    Private ReadOnly kembali As New List(Of String)

    <Fact>
    Public Sub MulaiDenganJendelaDanMenuLaluKeluar()
        Jalankan(Function()
                     Assert.True(utama.Visible)
                     Assert.Equal({"Tampilkan", "Sembunyikan", "Buka Dialog", "Notifikasi", "Keluar"},
                                  utama.iconTray.ContextMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(m) m.Text))
                     Return True
                 End Function, Klik("Keluar"))
    End Sub

    <Fact>
    Public Sub SembunyikanLaluTampilkanJendelaYangSama()
        ' The Opening handler enables "Buka Dialog" only while the form is hidden, so each polled
        ' step checks visibility and that flag together.
        Jalankan(Klik("Sembunyikan"), Function() Not utama.Visible AndAlso BukaDialogAktif(),
                 Klik("Tampilkan"), Function() utama.Visible AndAlso Not BukaDialogAktif(), Klik("Keluar"))
    End Sub

    <Fact>
    Public Sub BukaDialogMembukaJendelaSebagaiDialog()
        ' Under Mono the dialog ends when it is hidden, and Run returns with it, as its handle is gone.
        Jalankan(Klik("Sembunyikan"), Function() Not utama.Visible, Klik("Buka Dialog"),
                 Function() utama.Modal AndAlso utama.Visible, Klik("Sembunyikan"))
        ' "Buka Dialog" appears only if the ShowDialog call returned, once the final hide ended
        ' the dialog.
        Assert.Contains("Buka Dialog", kembali)
    End Sub

    <Fact>
    Public Sub NotifikasiMenjalankanIstirahatSampaiSelesai()
        Atur(0, 2, 2)
        Dim puncak = 0.0, memudar = False
        Jalankan(Klik("Notifikasi"), AddressOf LayarTampil,
                 Function()
                     ' Once the Notifikasi click has returned, the break is over, so the step
                     ' stops sampling and passes.
                     If kembali.Contains("Notifikasi") Then Return True
                     puncak = Math.Max(puncak, layar.Opacity)
                     ' Set only if a sample catches the fade-out timer running while opacity is
                     ' part way between 0 and 0.8.
                     memudar = memudar OrElse (layar.tmrFadeOut.Enabled AndAlso layar.Opacity > 0 AndAlso layar.Opacity < 0.8)
                     Return False
                 End Function, Klik("Keluar"))
        ' The fade-in must top out at 0.8, within a small overshoot.
        Assert.InRange(puncak, 0.8, 0.805)
        Assert.True(memudar)
        Assert.False(layar.Visible)
        Assert.Equal(layar.progbarIstirahat.Maximum, layar.progbarIstirahat.Value)
    End Sub

    <Fact>
    Public Sub AbaikanMengakhiriIstirahatSeketika()
        ' A break length of 5 keeps the screen up, so only the Abaikan click can end it in the
        ' next step.
        Atur(5, 2, 2)
        Jalankan(Klik("Notifikasi"), AddressOf LayarTampil,
                 Function()
                     layar.btnAbaikan.PerformClick()
                     Return True
                 End Function, Function() kembali.Contains("Notifikasi") AndAlso Not layar.Visible, Klik("Keluar"))
    End Sub

    <Fact>
    Public Sub TundaMenyembunyikanLayarLaluIstirahatDiulang()
        Atur(0, 2, 2)
        ' After each postpone the screen must come back and be fading in again, seen as opacity
        ' still below 0.8.
        Jalankan(Klik("Notifikasi"), AddressOf LayarTampil,
                 Function() Tunda(layar.btnTunda1, 60000), Function() kembali.Contains("Notifikasi"),
                 Function() LayarTampil() AndAlso layar.Opacity < 0.8,
                 Function() Tunda(layar.btnTunda2, 300000),
                 Function() LayarTampil() AndAlso layar.Opacity < 0.8,
                 Function() Not layar.Visible, Klik("Keluar"))
    End Sub

    <Theory>
    <InlineData(2, 2, 0.004)>
    <InlineData(0, 2, 0.8)>
    <InlineData(2, 0, 0.8)>
    Public Sub LangkahFadeIn(fadeIn As Integer, fadeOut As Integer, langkah As Double)
        Atur(5, fadeIn, fadeOut)
        Using layar As New EmanenMotomu.Screen()
            layar.Show()
            Application.DoEvents()
            ' Stops the real timer so the reflected tick below is the only change to opacity.
            layar.tmrFadeIn.Enabled = False
            layar.Opacity = 0
            ' Raises one Tick synchronously through the protected OnTick. With fades of 2 and 2
            ' one tick from 0 gives 0.004, and a fade of 0 jumps straight to 0.8.
            GetType(Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(layar.tmrFadeIn, {EventArgs.Empty})
            Assert.Equal(langkah, layar.Opacity, 6)
        End Using
    End Sub

    Private Shared Sub Atur(lamaIstirahat As Integer, fadeIn As Integer, fadeOut As Integer)
        EmanenMotomu.My.MySettings.Default("LamaIstirahat") = lamaIstirahat
        EmanenMotomu.My.MySettings.Default("FadeIn") = fadeIn
        EmanenMotomu.My.MySettings.Default("FadeOut") = fadeOut
    End Sub

    ' Runs LaunchApp.Main on an STA thread while a WinForms timer takes the steps in turn; a step that
    ' returns False is tried again on the next tick.
    Private Sub Jalankan(ParamArray langkah As Func(Of Boolean)())
        ' Counts finished steps; it is written on the UI thread and read after Join for the
        ' messages.
        Dim i = 0
        Dim galat As Exception = Nothing
        Dim t As New Thread(
            Sub()
                Try
                    Dim tmr As New Windows.Forms.Timer With {.Interval = 20}
                    AddHandler tmr.Tick,
                        Sub()
                            Try
                                ' Single throws unless exactly one FormUtama is open, and the
                                ' catch below turns that into a failed run.
                                If utama Is Nothing Then utama = Application.OpenForms.OfType(Of FormUtama)().Single()
                                ' A step that returns False stays current and is retried on the
                                ' next tick; after the last step, ticks do nothing.
                                If i < langkah.Length AndAlso langkah(i)() Then i += 1
                            Catch ex As Exception
                                galat = ex
                                tmr.Stop()
                                ' Ends Main's message loop so that Join returns promptly instead
                                ' of waiting out its 60 seconds.
                                Application.Exit()
                            End Try
                        End Sub
                    tmr.Start()
                    ' Blocks in the program's message loop; the timer's ticks run inside it until
                    ' the program exits.
                    LaunchApp.Main()
                    tmr.Dispose()
                Catch ex As Exception
                    galat = ex
                End Try
            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Dim selesai = t.Join(60000)
        ' A captured exception is reported first, with the index of the step that failed.
        If galat IsNot Nothing Then Throw New Exception("The program failed at step " & i, galat)
        Assert.True(selesai, "LaunchApp.Main did not return; waiting at step " & i)
        Assert.Equal(langkah.Length, i)
        Assert.Null(utama.iconTray.Icon) ' the tray icon goes with the program
    End Sub

    ' Posts a tray-menu click, so that a click that opens a dialog doesn't hold up the timer, and notes
    ' when the click returns.
    Private Function Klik(teks As String) As Func(Of Boolean)
        Return Function()
                   Dim item = utama.iconTray.ContextMenuStrip.Items.Cast(Of ToolStripItem)().Single(Function(m) m.Text = teks)
                   ' Queued rather than run directly, so the step returns True at once even when
                   ' the click blocks in a dialog.
                   utama.BeginInvoke(Sub()
                                         item.PerformClick()
                                         kembali.Add(teks)
                                     End Sub)
                   Return True
               End Function
    End Function

    Private Function BukaDialogAktif() As Boolean
        ' Show raises Opening, which refreshes the Enabled flag read below; the menu is closed
        ' straight away.
        utama.menuTray.Show()
        utama.menuTray.Close()
        Return utama.mnuBukaDialog.Enabled
    End Function

    Private Function LayarTampil() As Boolean
        layar = Application.OpenForms.OfType(Of EmanenMotomu.Screen)().FirstOrDefault()
        Return layar IsNot Nothing AndAlso layar.Visible
    End Function

    ' Clicks a postpone button, checks that the screen hides until its timer is due, then shortens the wait.
    Private Function Tunda(tombol As Button, ms As Integer) As Boolean
        tombol.PerformClick()
        Assert.False(layar.Visible)
        Assert.True(layar.tmrTunda.Enabled)
        Assert.Equal(ms, layar.tmrTunda.Interval)
        ' Shortens the pending postpone to 200 ms so the screen returns within the run.
        layar.tmrTunda.Interval = 200
        Return True
    End Function

End Class
