Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' The firmware update against the update server stand-in (stubs/UpdateServer), started in-process
' on a free loopback port.
Public Class UpdateTests

    Private Shared Function Address(server As TcpListener) As String
        Return "127.0.0.1:" & CType(server.LocalEndpoint, IPEndPoint).Port
    End Function

    <Fact>
    Public Sub VersionCheckOffersServersFirmwareAndFailsQuietlyWithoutServer()
        Dim server As TcpListener = UpdateServer.Server.Start(0)
        Try
            Ui.Run(Sub()
                       Dim m As frmUSB = Ui.Main
                       m.Show()
                       Ui.SetField(m, "JLip", Address(server))
                       Ui.CallMethod(m, "check4updateLight2")
                       Assert.Equal("2.30", m.availableFW.Text.TrimEnd(ChrW(0)))
                       server.Stop()
                       Ui.CallMethod(m, "check4updateLight2")
                       Assert.Equal("error", m.availableFW.Text)
                   End Sub)
        Finally
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub VersionCheckGoesThroughProxy()
        Dim server As TcpListener = UpdateServer.Server.Start(0)
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        Try
            File.WriteAllText(Path.Combine(here, "proxy.txt"), Address(server).Replace(":", " ") & "  ")
            File.WriteAllText(Path.Combine(here, "proxyena.txt"), "ON")
            Ui.Run(Sub()
                       Dim m As frmUSB = Ui.Main
                       m.Show()
                       ' Nothing listens there. WebProxy never proxies a host it knows as loopback
                       ' (127.x, localhost, ::1), so the address is 0.0.0.0, which stays on this machine.
                       Ui.SetField(m, "JLip", "0.0.0.0:9")
                       Ui.CallMethod(m, "check4updateLight2")
                       Assert.Equal("2.30", m.availableFW.Text.TrimEnd(ChrW(0)))
                   End Sub)
        Finally
            server.Stop()
            File.Delete(Path.Combine(here, "proxy.txt"))
            File.Delete(Path.Combine(here, "proxyena.txt"))
        End Try
    End Sub
End Class
