''' <summary>
''' Information window that reports completion to frmUSB through ESCFCdataInfoDone. Clicks set Xseen
''' and notify before closing, while the timer closes without notifying, so FormClosing reports in
''' that case and each close path notifies once.
''' </summary>
Public Class ESCdataInfoDE
    Dim Xseen As Boolean = False
    Private Sub ESCdataInfoDE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ESCdataInfoDE_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Xseen = False Then
            Xseen = True
            frmUSB.ESCFCdataInfoDone()
        End If
    End Sub

    Private Sub Done_Click(sender As Object, e As EventArgs) Handles Done.Click
        Xseen = True
        frmUSB.ESCFCdataInfoDone()
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim XX As Boolean = False
        If frmUSB.USBdisconotseenbyESCinfoDE Then
            frmUSB.USBdisconotseenbyESCinfoDE = False
            XX = True
        End If
        ' The window closes whenever frmUSB marks it inactive, even with no disconnect pending.
        If frmUSB.ESCinfoDEactive = False Then
            XX = True
        End If
        If XX = True Then
            Me.Close()
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Xseen = True
        frmUSB.ESCFCdataInfoDone()
        Me.Close()
    End Sub
End Class
