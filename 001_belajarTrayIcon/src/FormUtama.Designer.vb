<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUtama
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.iconTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.menuTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTampilkan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSembunyikan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBukaDialog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNotifikasi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKeluar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'iconTray
        '
        Me.iconTray.ContextMenuStrip = Me.menuTray
        Me.iconTray.Icon = System.Drawing.SystemIcons.Application
        Me.iconTray.Text = "belajarTrayIcon"
        Me.iconTray.Visible = True
        '
        'menuTray
        '
        Me.menuTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTampilkan, Me.mnuSembunyikan, Me.mnuBukaDialog, Me.mnuNotifikasi, Me.mnuKeluar})
        Me.menuTray.Name = "menuTray"
        '
        'mnuTampilkan
        '
        Me.mnuTampilkan.Name = "mnuTampilkan"
        Me.mnuTampilkan.Text = "Tampilkan"
        '
        'mnuSembunyikan
        '
        Me.mnuSembunyikan.Name = "mnuSembunyikan"
        Me.mnuSembunyikan.Text = "Sembunyikan"
        '
        'mnuBukaDialog
        '
        Me.mnuBukaDialog.Name = "mnuBukaDialog"
        Me.mnuBukaDialog.Text = "Buka Dialog"
        '
        'mnuNotifikasi
        '
        Me.mnuNotifikasi.Name = "mnuNotifikasi"
        Me.mnuNotifikasi.Text = "Notifikasi"
        '
        'mnuKeluar
        '
        Me.mnuKeluar.Name = "mnuKeluar"
        Me.mnuKeluar.Text = "Keluar"
        '
        'FormUtama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Name = "FormUtama"
        Me.Text = "FormUtama"
        Me.menuTray.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents iconTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents menuTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTampilkan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSembunyikan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBukaDialog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotifikasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKeluar As System.Windows.Forms.ToolStripMenuItem

End Class
