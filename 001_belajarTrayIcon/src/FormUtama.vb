Public Class FormUtama

    Private Sub FormUtama_HandleDestroyed(sender As System.Object, e As System.EventArgs) Handles Me.HandleDestroyed
        ' Run ends when the window's handle is gone. Mono's NotifyIcon ignores the container it is
        ' given, and one left undisposed crashes the process at exit, so the tray icon goes here.
        If Not Me.RecreatingHandle Then iconTray.Dispose()
    End Sub

    Private Sub menuTray_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles menuTray.Opening
        ' ShowDialog refuses a visible form, so the window opens as a dialog only while hidden.
        mnuBukaDialog.Enabled = Not Me.Visible
    End Sub

    Private Sub mnuTampilkan_Click(sender As System.Object, e As System.EventArgs) Handles mnuTampilkan.Click
        TampilDialog()
    End Sub

    Private Sub mnuSembunyikan_Click(sender As System.Object, e As System.EventArgs) Handles mnuSembunyikan.Click
        SembunyiDialog()
    End Sub

    Private Sub mnuBukaDialog_Click(sender As System.Object, e As System.EventArgs) Handles mnuBukaDialog.Click
        BukaDialog()
    End Sub

    Private Sub mnuNotifikasi_Click(sender As System.Object, e As System.EventArgs) Handles mnuNotifikasi.Click
        TampilkanNotifikasi()
    End Sub

    Private Sub mnuKeluar_Click(sender As System.Object, e As System.EventArgs) Handles mnuKeluar.Click
        KeluarAplikasi()
    End Sub

End Class
