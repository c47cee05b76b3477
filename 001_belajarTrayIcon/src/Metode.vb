''' <summary>
''' Helper routines that end the message loop, show or hide FormUtama, or open it modally, and that
''' show a new EmanenMotomu.Screen modally, blocking the caller until it closes.
''' </summary>
Friend Module Metode
    Public Sub KeluarAplikasi()
        Windows.Forms.Application.Exit()
    End Sub
    Public Sub BukaDialog()
        FormUtama.ShowDialog()
    End Sub
    Public Sub TampilkanNotifikasi()
        Dim Notif As New EmanenMotomu.Screen()
        Notif.ShowDialog()
    End Sub

    Public Sub TampilDialog()
        FormUtama.Show()
    End Sub

    Public Sub SembunyiDialog()
        FormUtama.Hide()
    End Sub
End Module
