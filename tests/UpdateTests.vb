Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' The firmware update against the update server stand-in (stubs/UpdateServer, in-process on a free
' loopback port) and the stand-in S32 (firmware 2.25; the server offers 2.30).
Public Class UpdateTests

    Private Shared Function Address(server As TcpListener) As String
        ' Start(0) lets the system choose a free port, so the address is read back from the
        ' listener's local endpoint.
        Return "127.0.0.1:" & CType(server.LocalEndpoint, IPEndPoint).Port
    End Function

    ' Connects the stand-in with the server at jlip; its bootloader is the server's 1.6, so no notice box.
    Private Shared Function Connected(jlip As String, Optional setup23 As UInteger = 0) As frmUSB
        ' prepare runs before the device connects, so the bootloader word, setup word 23 and JLip
        ' are in place when the program first checks versions.
        Return Ui.Connected(Sub(m)
                                S32Device.Cfg(119) = &H606
                                S32Device.Cfg(23) = setup23
                                ' JLip points the version check and the download at the local
                                ' server.
                                Ui.SetField(m, "JLip", jlip)
                            End Sub)
    End Function

    <Fact>
    Public Sub VersionCheckOffersNewerFirmwareAndFailsQuietlyWithoutServer()
        Dim server As TcpListener = UpdateServer.Server.Start(0)
        Try
            Ui.Run(Sub()
                       Dim m = Connected(Address(server))
                       ' TrimEnd drops trailing NUL characters the version text can carry.
                       Assert.Equal("2.30", m.availableFW.Text.TrimEnd(ChrW(0)))
                       Assert.True(m.Flash.Enabled)
                       ' Flash turns yellow from the third check on (YellowCtr); the button checks again.
                       For i As Integer = 1 To 3
                           Ui.CallMethod(m, "availableFW_Click", m.availableFW, EventArgs.Empty)
                           Ui.Pump(500)
                       Next
                       ' After three clicks, the Flash button must be yellow.
                       Assert.Equal(Drawing.Color.Yellow, m.Flash.BackColor)
                       ' With the server stopped, the next check must fail and show "error".
                       server.Stop()
                       Ui.CallMethod(m, "availableFW_Click", m.availableFW, EventArgs.Empty)
                       Assert.Equal("error", m.availableFW.Text)
                   End Sub)
        Finally
            ' Stops the server also when the run fails before its own stop; TcpListener.Stop can
            ' be called again on a stopped listener.
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub FlashWritesTheServersImageAndTheDeviceComesBackWithIt()
        Dim server As TcpListener = UpdateServer.Server.Start(0)
        Try
            Ui.Run(Sub()
                       Dim m = Connected(Address(server))
                       Dim progress As Integer = 0
                       Ui.CallMethod(m, "Flash_Click", m.Flash, EventArgs.Empty)
                       Assert.True(Ui.WaitFor(Function()
                                                  ' The highest progress bar value is kept while
                                                  ' polling, because the bar may reset once the device
                                                  ' leaves.
                                                  progress = Math.Max(progress, m.ProgressBar1.Value)
                                                  Return Not S32Device.Present
                                              End Function))
                       ' Above 90 means the transfer had nearly finished before the device went
                       ' away.
                       Assert.True(progress > 90)
                       ' The device must come back running 2.30, and the setup must be read again.
                       Assert.True(Ui.WaitFor(Function() m.APPversionButton.Text = "2.30" AndAlso m.ReadButton.Enabled, 60000))
                       Dim image As Byte() = File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www/wp-content/uploads/S32/S32.3bin"))
                       ' The device must receive the image file without its last six bytes.
                       Assert.Equal(image.Take(image.Length - 6), S32Device.Flashed)
                   End Sub)
        Finally
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub FlashAskedDuringBidReadWaitsForItThenCompletes()
        Dim server As TcpListener = UpdateServer.Server.Start(0)
        Try
            Ui.Run(Sub()
                       Dim m = Connected(Address(server), &H100) ' BID on: the program polls the tag about once a second
                       ' BIDenaWarn set to 1 skips the warning box, so this click goes straight to
                       ' the update.
                       Ui.SetField(m, "BIDenaWarn", 1) ' the first Flash click showed the BID warning
                       ' Flash is clicked only once a BID read is under way.
                       Assert.True(Ui.WaitFor(Function() CBool(Ui.GetField(m, "isBID"))))
                       Ui.CallMethod(m, "Flash_Click", m.Flash, EventArgs.Empty)
                       ' UPDATEdelayed must be set at once, meaning the flash waits for the BID
                       ' read instead of starting.
                       Assert.True(CBool(Ui.GetField(m, "UPDATEdelayed")))
                       Assert.True(Ui.WaitFor(Function() Not S32Device.Present))
                       Assert.True(Ui.WaitFor(Function() m.APPversionButton.Text = "2.30", 60000))
                   End Sub)
        Finally
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub FlashAfterFailedDownloadSendsNothing()
        Dim server As TcpListener = UpdateServer.Server.Start(0)
        Ui.Run(Sub()
                   Dim m = Connected(Address(server))
                   ' The version check has already run, so only the download fails.
                   server.Stop()
                   Ui.CallMethod(m, "Flash_Click", m.Flash, EventArgs.Empty)
                   Ui.Pump(1000)
                   ' After a second of pumping, nothing may have been flashed and the version must
                   ' stay 2.25.
                   Assert.Null(S32Device.Flashed)
                   Assert.Equal("2.25", m.APPversionButton.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub VersionCheckAndFlashGoThroughProxy()
        Dim server As TcpListener = UpdateServer.Server.Start(0)
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        Try
            ' proxy.txt holds the server's host and port separated by a space, with trailing
            ' spaces.
            File.WriteAllText(Path.Combine(here, "proxy.txt"), Address(server).Replace(":", " ") & "  ")
            ' proxyena.txt with "ON" turns the proxy on.
            File.WriteAllText(Path.Combine(here, "proxyena.txt"), "ON")
            Ui.Run(Sub()
                       ' Nothing listens there. WebProxy never proxies a host it knows as loopback
                       ' (127.x, localhost, ::1), so the address is 0.0.0.0, which stays on this machine.
                       Dim m = Connected("0.0.0.0:9")
                       ' Nothing listens at JLip, so reading 2.30 shows the request went through
                       ' the proxy.
                       Assert.Equal("2.30", m.availableFW.Text.TrimEnd(ChrW(0)))
                       Ui.CallMethod(m, "Flash_Click", m.Flash, EventArgs.Empty)
                       Assert.True(Ui.WaitFor(Function() m.APPversionButton.Text = "2.30" AndAlso m.ReadButton.Enabled, 60000))
                   End Sub)
        Finally
            server.Stop()
            ' The proxy files are removed, so later tests connect directly.
            File.Delete(Path.Combine(here, "proxy.txt"))
            File.Delete(Path.Combine(here, "proxyena.txt"))
        End Try
    End Sub
End Class
