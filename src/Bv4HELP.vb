''' <summary>
''' Help window that reports completion to frmUSB through Bv4HELPdone. Clicks set Xseen and notify
''' before closing; the timer only calls Close, leaving notification to FormClosing because Xseen is
''' still False then.
''' </summary>
Public Class Bv4HELP
    Dim Xseen As Boolean = False
    Private Sub Bv4HELP_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Bv4HELP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Xseen = False Then
            Xseen = True
            frmUSB.Bv4HELPdone()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim XX As Boolean = False
        ' Clearing the flag consumes the disconnect signal so it acts once.
        If frmUSB.USBdisconotseenbyBv4HELP Then
            frmUSB.USBdisconotseenbyBv4HELP = False
            XX = True
        End If
        If frmUSB.Bv4HelpActive = False Then
            XX = True
        End If
        If XX = True Then Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Xseen = True
        frmUSB.Bv4HELPdone()
        Me.Close()
    End Sub

    Private Sub Bv4Done_Click(sender As Object, e As EventArgs) Handles Bv4Done.Click
        Xseen = True
        frmUSB.Bv4HELPdone()
        Me.Close()
    End Sub
End Class
