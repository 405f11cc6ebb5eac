''' <summary>
''' Help window that closes itself once the BID help mode ends, and reports back through
''' BIDhelpENdone on both BID and frmUSB from every close path.
''' </summary>
Public Class BIDhelpEN
    Dim Xseen As Boolean = False
    Private Sub BIDhelpEN_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub BIDhelpEN_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The other close paths set Xseen first, so only a title-bar close notifies here, which
        ' avoids a second notification.
        If Xseen = False Then
            Xseen = True
            BID.BIDhelpENdone()
            frmUSB.BIDhelpENdone()
        End If
    End Sub
    Private Sub Done_Click(sender As Object, e As EventArgs) Handles DoneBIDhelpEN.Click
        Xseen = True
        BID.BIDhelpENdone()
        frmUSB.BIDhelpENdone()
        Me.Close()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim Dn As Boolean = False
        If frmUSB.USBdisconotseenbyBIDhelpEN Then
            frmUSB.USBdisconotseenbyBIDhelpEN = False
            Dn = True
        End If
        ' Closes when either enable flag is off, unless CVSandBIDtest keeps it open.
        If Not (frmUSB.BIDena And BID.BIDhelpENactive) And Not frmUSB.CVSandBIDtest Then Dn = True
        If Dn Then
            Xseen = True
            BID.BIDhelpENdone()
            frmUSB.BIDhelpENdone()
            Me.Close()
        End If
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Xseen = True
        BID.BIDhelpENdone()
        frmUSB.BIDhelpENdone()
        Me.Close()
    End Sub
End Class
