''' <summary>
''' Information window that reports completion to frmUSB through ESCFCdataInfoDone while watching
''' its own disconnect and active flags. Clicks set Xseen and notify before closing; a timer-driven
''' close leaves notification to FormClosing.
''' </summary>
Public Class ESCdataInfoEN
    Dim Xseen As Boolean = False
    Private Sub ESCdataInfoEN_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ESCdataInfoEN_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Xseen is still False only when the timer or the window frame started the close, so
        ' notification happens here then.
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
        ' The flag is reset on first sight so a single disconnect closes this window only once.
        If frmUSB.USBdisconotseenbyESCinfoEN Then
            frmUSB.USBdisconotseenbyESCinfoEN = False
            XX = True
        End If
        If frmUSB.ESCinfoENactive = False Then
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
