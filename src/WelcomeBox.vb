''' <summary>
''' Welcome dialog that reports its end to frmUSB.WelcomeEnd whichever way it closes: the OK button,
''' a click on the message, the window's own close, or the timer.
''' </summary>
Public Class WelcomeBox

        Dim Xseen As Boolean = False

        Private Sub WelcomeOK_Click(sender As Object, e As EventArgs) Handles WelcomeOK.Click
            Xseen = True
            frmUSB.WelcomeEnd()
            Me.Close()

        End Sub

        Private Sub Messagelabel_Click(sender As Object, e As EventArgs) Handles MessageLabel.Click
            Xseen = True
            frmUSB.WelcomeEnd()
            Me.Close()
        End Sub

        ''' <summary>
        ''' Xseen limits this call to one. The click and timer handlers call WelcomeEnd before
        ''' Close and set Xseen.
        ''' </summary>
        Private Sub Welcome_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            If (Xseen = False) Then
                Xseen = True
                frmUSB.WelcomeEnd()
            End If

        End Sub

        Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
            ' Lets frmUSB dismiss the box from outside by clearing WelcomeEnable. It is checked on
            ' every tick until the form closes.
            If (Not frmUSB.WelcomeEnable) Then
                Xseen = True
                frmUSB.WelcomeEnd()
                Me.Close()
            End If
        End Sub
    End Class
