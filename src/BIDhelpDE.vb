''' <summary>
''' Help window that tells both BID and frmUSB it is finished, whether closed by a button, the
''' picture, the window frame or a timer watching shared flags. Each explicit closing path sets
''' Xseen and notifies before calling Close.
''' </summary>
Public Class BIDhelpDE
    Dim Xseen As Boolean = False
    Private Sub BIDhelpDE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BIDhelpDE_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Xseen makes BID and frmUSB be notified only once for this window.
        If Xseen = False Then
            Xseen = True
            BID.BIDhelpDEdone()
            frmUSB.BIDhelpDEdone()
        End If
    End Sub

    Private Sub DoneBIDhelpDE_Click(sender As Object, e As EventArgs) Handles DoneBIDhelpDE.Click
        Xseen = True
        BID.BIDhelpDEdone()
        frmUSB.BIDhelpDEdone()
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim XX As Boolean = False
        ' The flag is cleared on first sight, so one disconnect closes this window once.
        If frmUSB.USBdisconotseenbyBIDhelpDE Then
            frmUSB.USBdisconotseenbyBIDhelpDE = False
            XX = True
        End If
        ' Closes when BIDena or BIDhelpDEactive is False, unless CVSandBIDtest is True; e.g. True,
        ' False, False closes it.
        If (frmUSB.BIDena = False Or BID.BIDhelpDEactive = False) And frmUSB.CVSandBIDtest = False Then XX = True
        If XX = True Then
            Xseen = True
            BID.BIDhelpDEdone()
            frmUSB.BIDhelpDEdone()
            Me.Close()
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Xseen = True
        BID.BIDhelpDEdone()
        frmUSB.BIDhelpDEdone()
        Me.Close()
    End Sub
End Class
