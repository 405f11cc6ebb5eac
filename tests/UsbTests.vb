' The program against the stand-in S32 (stubs/S32Device.vb), run as the program runs: Timer1 connects.
Public Class UsbTests

    <Fact>
    Public Sub ConnectsAndReadsTheSetup()
        Ui.Run(Sub()
                   Dim main = Ui.Connected()
                   ' These values come from S32Device, so they show that the serial and versions
                   ' were read over the connection.
                   Assert.Equal("R2123456", main.R2SNbutton.Text)
                   Assert.Equal("3.0.5", main.HWversionButton.Text)
                   Assert.Equal("1.5", main.BLversionButton.Text)
                   Assert.Equal("2.25", main.APPversionButton.Text)
                   ' enabler must match the value S32Device reports.
                   Assert.Equal(&HCA91, CInt(Ui.GetField(main, "enabler")))
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedSettingsReadBack()
        Ui.Run(Sub()
                   Dim main = Ui.Connected()
                   ' Poles come from word 5 of confblock, set here directly instead of through a
                   ' control.
                   main.confblock(5) = 14 ' motor poles
                   main.Maingear.Value = 60
                   main.Pinion.Value = 12
                   Ui.CallMethod(main, "SaveButton_Click", main.SaveButton, EventArgs.Empty)
                   Assert.True(Ui.WaitFor(Function() main.ReadButton.Enabled AndAlso Not CBool(Ui.GetField(main, "writeconfrunning"))))
                   ' S32Device must hold poles 14 in word 5, the pinion 12 in word 8 and the main
                   ' gear 60 in word 9.
                   Assert.Equal({14UI, 12UI, 60UI}, {S32Device.Cfg(5), S32Device.Cfg(8), S32Device.Cfg(9)})
                   ' The screen is changed before the read, so the asserts can pass only if the
                   ' values come back from the device.
                   main.confblock(5) = 2 : main.Maingear.Value = 30 : main.Pinion.Value = 10
                   Ui.CallMethod(main, "ReadButton_Click", main.ReadButton, EventArgs.Empty)
                   Assert.True(Ui.WaitFor(Function() main.ReadButton.Enabled))
                   Assert.Equal("14", main.Poles.Text)
                   Assert.Equal(60D, main.Maingear.Value)
                   Assert.Equal(12D, main.Pinion.Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnplugResetsTheScreenAndPlugConnectsAgain()
        Ui.Run(Sub()
                   Dim main = Ui.Connected()
                   S32Device.Unplug()
                   ' "-------" shows the program noticed the unplug, and the serial must then
                   ' reset to "?".
                   Assert.True(Ui.WaitFor(Function() main.USBstat.Text = "-------"))
                   Assert.Equal("?", main.R2SNbutton.Text)
                   S32Device.Plug()
                   ' Plugging in again must reconnect and read the serial once more without any
                   ' action by the test.
                   Assert.True(Ui.WaitFor(Function() main.USBstat.Text = "Connected" AndAlso main.ReadButton.Enabled))
                   Assert.Equal("R2123456", main.R2SNbutton.Text)
               End Sub)
    End Sub
End Class
