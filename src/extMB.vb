''' <summary>
''' A message window placed 20 right and 100 below frmUSB.Ploc shows frmUSB.extMBstr on its button
''' and calls frmUSB.MBoutcome whenever it closes. Its timer closes it once frmUSB's disconnect flag
''' is set or SPEEDactive is false, and otherwise re-places it whenever Ploc has changed.
''' </summary>
Public Class extMB
    Dim Ctr As UInt16
    Dim SavedPloc As Point
    Dim plocsaved As Boolean = False

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Beep()
        Location = frmUSB.Ploc
        Me.Left = Me.Left + 20
        Me.Top = Me.Top + 100
        BringToFront()
        MBb.Text = frmUSB.extMBstr
    End Sub

    Private Sub MB_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        frmUSB.MBoutcome()
    End Sub

    Private Sub MBb_Click(sender As Object, e As EventArgs) Handles MBb.Click
        Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim gotout As Boolean = False
        If frmUSB.USBdisconotseenbyMB Then
            ' Clearing the flag here means one disconnect closes only one window.
            frmUSB.USBdisconotseenbyMB = False
            gotout = True      ' don't wait for MB to shut, just go
        End If
        If Not frmUSB.SPEEDactive Then gotout = True
        If gotout Then
            Close()
        Else
            Ctr += CUShort(1)
            ' The counter resets after reaching 51, so this check runs on every 51st tick.
            If Ctr > 50 Then
                Ctr = 0

                ' The first check only records Ploc, so the window never moves on that pass.
                If plocsaved = False Then
                    SavedPloc = frmUSB.Ploc
                    plocsaved = True
                End If

                If Not frmUSB.Ploc = SavedPloc Then
                    SavedPloc = frmUSB.Ploc
                    SendToBack()
                    Location = frmUSB.Ploc
                    Me.Left = Me.Left + 20
                    Me.Top = Me.Top + 100
                End If

                BringToFront()
            End If

        End If
    End Sub

End Class
