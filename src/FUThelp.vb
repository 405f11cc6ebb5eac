''' <summary>
''' Help window that reports its end to frmUSB through FUThelpdone and then closes. This happens
''' when the user clicks the done button or the picture, closes the window, or a timer sees a flag
''' set on frmUSB. The Xseen flag stops the closing handler from reporting a second time.
''' </summary>
Public Class FUThelp
    Dim Xseen As Boolean = False

    Private Sub FUThelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FUThelp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Xseen makes this form report FUThelpdone only once.
        If Xseen = False Then
            Xseen = True
            frmUSB.FUThelpdone()
        End If
    End Sub
    Private Sub DoneFUThelp_Click(sender As Object, e As EventArgs) Handles DoneFUThelp.Click
        Xseen = True
        frmUSB.FUThelpdone()
        Me.Close()
    End Sub



    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim Xclose As Boolean = False
        ' The flag is cleared here so that one disconnect closes this window only once.
        If frmUSB.USBdisconotseenbyFUThelp = True Then
            frmUSB.USBdisconotseenbyFUThelp = False
            Xclose = True
        End If
        If frmUSB.FUThelpactive = False Then Xclose = True 'user closed it
        If Xclose = True Then
            Xseen = True
            frmUSB.FUThelpdone()
            Me.Close()
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Xseen = True
        frmUSB.FUThelpdone()
        Me.Close()
    End Sub
End Class
