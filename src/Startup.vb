''' <summary>
''' Shows frmUSB on load. Every 200 timer ticks it checks frmUSB.aliveCtr, and if that is zero it
''' stops the timer, shows a message box and closes.
''' </summary>
Public Class Startup
    Dim Ctr10ms As UInt16
    Private Sub Startup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmUSB.Show()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Ctr10ms += 1US
        If Ctr10ms < 200 Then Exit Sub
        Ctr10ms = 0US
        If frmUSB.aliveCtr <> 0 Then Exit Sub
        Timer1.Stop()
        MsgBox("scheisse")
        Me.Close()
    End Sub
End Class
