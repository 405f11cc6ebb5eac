''' <summary>
''' Dialog for editing a server IP address as four octet boxes, loaded from frmUSB's srvIPo1 to
''' srvIPo4 and written back to them on every text change. Set or dismiss records srvIPhasbeenset
''' and calls frmUSB.srvIPoutcome, and Xseen stops FormClosing from calling it a second time. A
''' title-bar close calls srvIPoutcome without changing srvIPhasbeenset. A timer keeps the window
''' 455 pixels right and 400 down from frmUSB.Ploc.
''' </summary>
Public Class ServerIP
    Dim Xseen As Boolean = False
    Private Ctr As UShort
    Dim SavedPloc As Point
    Dim plocsaved As Boolean = False
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OCT1.Text = frmUSB.srvIPo1
        OCT2.Text = frmUSB.srvIPo2
        OCT3.Text = frmUSB.srvIPo3
        OCT4.Text = frmUSB.srvIPo4
        Me.Location = frmUSB.Ploc
        ' Example: if Ploc is (100, 50), the dialog lands at (555, 450).
        Me.Left = Me.Left + 455
        Me.Top = Me.Top + 400
        Me.BringToFront()
    End Sub
    Private Sub srvIP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Xseen = False Then
            Xseen = True
            frmUSB.srvIPoutcome()
        End If
    End Sub
    Private Sub serverIPdismiss_Click(sender As Object, e As EventArgs) Handles serverIPdismiss.Click
        frmUSB.srvIPhasbeenset = False
        Xseen = True
        frmUSB.srvIPoutcome()
        Me.Close()
    End Sub
    Private Sub serverIPset_Click(sender As Object, e As EventArgs) Handles serverIPset.Click
        frmUSB.srvIPhasbeenset = True
        Xseen = True
        frmUSB.srvIPoutcome()
        Me.Close()
    End Sub
    Private Sub OCT1_TextChanged(sender As Object, e As EventArgs) Handles OCT1.TextChanged
        frmUSB.srvIPo1 = OCT1.Text
    End Sub
    Private Sub OCT2_TextChanged(sender As Object, e As EventArgs) Handles OCT2.TextChanged
        frmUSB.srvIPo2 = OCT2.Text
    End Sub
    Private Sub OCT3_TextChanged(sender As Object, e As EventArgs) Handles OCT3.TextChanged
        frmUSB.srvIPo3 = OCT3.Text
    End Sub
    Private Sub OCT4_TextChanged(sender As Object, e As EventArgs) Handles OCT4.TextChanged
        frmUSB.srvIPo4 = OCT4.Text
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Ctr += 1
        ' Only every 11th tick does work, since Ctr resets to 0 once it passes 10.
        If Ctr > 10 Then
            Ctr = 0
            If Not plocsaved Then
                SavedPloc = frmUSB.Ploc
                plocsaved = True
            End If
            ' Moves the dialog only when Ploc has changed since the last check, and the first
            ' check just records it, but BringToFront runs on every pass.
            If frmUSB.Ploc <> SavedPloc Then
                SavedPloc = frmUSB.Ploc
                Me.SendToBack()
                Me.Location = frmUSB.Ploc
                Me.Left = Me.Left + 455
                Me.Top = Me.Top + 400
            End If
            Me.BringToFront()
        End If
    End Sub
End Class
