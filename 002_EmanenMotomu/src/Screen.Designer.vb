<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Screen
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
        Me.tmrFadeIn = New System.Windows.Forms.Timer(Me.components)
        Me.tmrLamatampil = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFadeOut = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTunda = New System.Windows.Forms.Timer(Me.components)
        Me.btnTunda1 = New System.Windows.Forms.Button()
        Me.btnTunda2 = New System.Windows.Forms.Button()
        Me.btnAbaikan = New System.Windows.Forms.Button()
        Me.progbarIstirahat = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'tmrLamatampil
        '
        Me.tmrLamatampil.Interval = 1000
        '
        'btnTunda1
        '
        Me.btnTunda1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTunda1.Location = New System.Drawing.Point(94, 293)
        Me.btnTunda1.Name = "btnTunda1"
        Me.btnTunda1.Size = New System.Drawing.Size(150, 23)
        Me.btnTunda1.TabIndex = 0
        Me.btnTunda1.Text = "Tunda 1 Menit"
        Me.btnTunda1.UseVisualStyleBackColor = True
        '
        'btnTunda2
        '
        Me.btnTunda2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTunda2.Location = New System.Drawing.Point(250, 293)
        Me.btnTunda2.Name = "btnTunda2"
        Me.btnTunda2.Size = New System.Drawing.Size(150, 23)
        Me.btnTunda2.TabIndex = 1
        Me.btnTunda2.Text = "Tunda 5 Menit"
        Me.btnTunda2.UseVisualStyleBackColor = True
        '
        'btnAbaikan
        '
        Me.btnAbaikan.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAbaikan.Location = New System.Drawing.Point(406, 293)
        Me.btnAbaikan.Name = "btnAbaikan"
        Me.btnAbaikan.Size = New System.Drawing.Size(150, 23)
        Me.btnAbaikan.TabIndex = 2
        Me.btnAbaikan.Text = "Abaikan, Lanjut kerja"
        Me.btnAbaikan.UseVisualStyleBackColor = True
        '
        'progbarIstirahat
        '
        Me.progbarIstirahat.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.progbarIstirahat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.progbarIstirahat.Location = New System.Drawing.Point(94, 185)
        Me.progbarIstirahat.Name = "progbarIstirahat"
        Me.progbarIstirahat.Size = New System.Drawing.Size(462, 23)
        Me.progbarIstirahat.Step = 1
        Me.progbarIstirahat.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progbarIstirahat.TabIndex = 3
        '
        'Screen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(648, 430)
        Me.ControlBox = False
        Me.Controls.Add(Me.progbarIstirahat)
        Me.Controls.Add(Me.btnAbaikan)
        Me.Controls.Add(Me.btnTunda2)
        Me.Controls.Add(Me.btnTunda1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Screen"
        Me.Opacity = 0.8R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrFadeIn As System.Windows.Forms.Timer
    Friend WithEvents tmrLamatampil As System.Windows.Forms.Timer
    Friend WithEvents tmrFadeOut As System.Windows.Forms.Timer
    Friend WithEvents tmrTunda As System.Windows.Forms.Timer

    Friend WithEvents btnTunda1 As System.Windows.Forms.Button
    Friend WithEvents btnTunda2 As System.Windows.Forms.Button
    Friend WithEvents btnAbaikan As System.Windows.Forms.Button
    Friend WithEvents progbarIstirahat As System.Windows.Forms.ProgressBar

End Class
