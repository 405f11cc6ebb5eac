''' <summary>
''' Starts the program through its Startup form and waits until the main window shows. It then pumps
''' long enough for Startup's watchdog to check several times and expects Startup alive and aliveCtr
''' nonzero. Closing the main window must then dispose Startup.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartupShowsMainWindowAndWatchdogKeepsRunning()
        Ui.Run(Sub()
                   S32Device.Reset()
                   Dim main As frmUSB = Ui.Main
                   Dim starter As Startup = Global.S32Terminal.My.MyProject.Forms.Startup
                   starter.Show()
                   Assert.True(Ui.WaitFor(Function() Ui.Main.Visible, 10000))
                   ' Startup's watchdog looks every 200 of its ticks; outlast several looks.
                   Ui.Pump(8000)
                   Assert.False(starter.IsDisposed)
                   Assert.True(Ui.Main.aliveCtr <> 0)
                   Ui.Main.Close()
                   Assert.True(Ui.WaitFor(Function() starter.IsDisposed, 5000))
               End Sub)
    End Sub
End Class
