''' <summary>
''' Starts the Windows Forms message loop on a single-threaded apartment thread with FormUtama as
''' the main form, so closing that form ends the application.
''' </summary>
Public Module LaunchApp

    <STAThread()>
    Public Sub Main()
        Windows.Forms.Application.Run(FormUtama)
    End Sub

End Module
