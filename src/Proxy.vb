''' <summary>
''' A proxy-settings dialog that opens at frmUSB.Ploc shifted 20 right and 182 down, and prefills
''' address, port, user and password from proxy.txt in the startup folder. Done copies the edited
''' values into frmUSB, clears the proxy or authentication flags when required fields are empty,
''' sets RC to True, and calls frmUSB.ProxyOutcome. Dismiss sets RC to False before making that
''' call. Xseen lets a close by any other route call ProxyOutcome too, without a second call after
''' Done or Dismiss. A timer keeps the dialog at the same offset when frmUSB.Ploc changes.
''' </summary>
Public Class Proxy

    Private SetupProxyPath As String = Application.StartupPath & "\" & "proxy.txt"
    Private Xseen As Boolean = False
    ''' <summary>
    ''' Timer tick counter. The position check runs only when it passes 10, so once every 11 ticks.
    ''' </summary>
    Private Ctr As UInt16
    Private SavedPloc As Point
    Private plocsaved As Boolean = False

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = frmUSB.Ploc
        Me.Left = Me.Left + 20
        Me.Top = Me.Top + 182
        Me.BringToFront()

        ProxyServerINPUTdismiss.Visible = False

        ProxyServerINPUTauthON.BackColor = Color.LightGray
        ProxyServerINPUTuser.Enabled = False
        ProxyServerINPUTpasswd.Enabled = False

        Dim InFagment As String
        Dim Finarray() As String
        If IO.File.Exists(SetupProxyPath) Then
            InFagment = IO.File.ReadAllText(SetupProxyPath)
            ' Splitting on single spaces gives address, port, user and password at indexes 0 to 3.
            ' The file must hold at least four fields, and none of them may contain a space.
            Finarray = Split(InFagment, " ")
            ProxyServerINPUTaddr.Text = Finarray(0)
            ProxyServerINPUTport.Text = Finarray(1)
            ProxyServerINPUTuser.Text = Finarray(2)
            ProxyServerINPUTpasswd.Text = Finarray(3)
            ' The fields are filled even when this test fails. Authentication is shown as on only
            ' if both credentials are non-empty and frmUSB.authON is already True.
            If Finarray(2) <> "" And Finarray(3) <> "" And frmUSB.authON = True Then
                ProxyServerINPUTauthON.BackColor = Color.LightGreen
                ProxyServerINPUTuser.Enabled = True
                ProxyServerINPUTpasswd.Enabled = True
            End If
        End If

    End Sub

    Private Sub ProxyServerINPUTauthON_Click(sender As Object, e As EventArgs) Handles ProxyServerINPUTauthON.Click
        If frmUSB.authON = True Then
            frmUSB.authON = False
            ProxyServerINPUTauthON.BackColor = Color.LightGray
            ProxyServerINPUTuser.Enabled = False
            ProxyServerINPUTpasswd.Enabled = False
        Else
            frmUSB.authON = True
            ProxyServerINPUTauthON.BackColor = Color.LightGreen
            ProxyServerINPUTuser.Enabled = True
            ProxyServerINPUTpasswd.Enabled = True
        End If

    End Sub

    Private Sub ProxyServerINPUTdone_Click(sender As Object, e As EventArgs) Handles ProxyServerINPUTdone.Click

        frmUSB.ServerAddr = ProxyServerINPUTaddr.Text
        ' Val reads leading digits, so "8080" gives 8080 and text with no leading digits gives 0.
        frmUSB.PortNumber = CInt(Val(ProxyServerINPUTport.Text))
        frmUSB.UserName = ProxyServerINPUTuser.Text
        frmUSB.Password = ProxyServerINPUTpasswd.Text

        ' The values are copied into frmUSB before this check. A missing address or port then
        ' turns off both ProxyUse and ProxyEna.
        If ProxyServerINPUTaddr.Text = "" Or ProxyServerINPUTport.Text = "" Or ProxyServerINPUTport.Text = "0" Then
            If frmUSB.language = "EN" Then
                MsgBox("Proxy server's IP address or FQDN or port missing! Proxy disabled.")
            Else
                MsgBox("IP-Adresse oder FQDN des Proxy-Servers oder sein Port fehlen! Proxy nicht genutzt.")
            End If
            frmUSB.ProxyUse = False
            frmUSB.ProxyEna = False
        End If

        ' Credentials are checked only while authentication is toggled on. An incomplete pair
        ' turns authentication off rather than blocking the close.
        If frmUSB.authON = True Then
            If ProxyServerINPUTuser.Text = "" Or ProxyServerINPUTpasswd.Text = "" Then
                If frmUSB.language = "EN" Then
                    MsgBox("AUTHENTICATION REQUIRED activated but credentials missing or incomplete! Proxy authentication disabled.")
                Else
                    MsgBox("AUTHENTICATION REQUIRED aktiviert, aber Credentials fehlend oder unvollständig! Proxy Authentifizierung ungenutzt.")
                End If
                frmUSB.authON = False
                frmUSB.ProxyAuth = False
            End If
        End If

        ' RC must be set before ProxyOutcome runs. Xseen must be True before Close so that
        ' FormClosing skips a second call.
        frmUSB.RC = True
        Xseen = True
        frmUSB.ProxyOutcome()

        Me.Close()

    End Sub

    Private Sub ProxyServerINPUT_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' ProxyOutcome is called on the first close only. Done and Dismiss call it themselves
        ' before Close and set Xseen.
        If Xseen = False Then
            Xseen = True
            frmUSB.ProxyOutcome()
        End If
    End Sub

    Private Sub ProxyServerINPUTdismiss_Click(sender As Object, e As EventArgs) Handles ProxyServerINPUTdismiss.Click
        'reset face - global abort
        frmUSB.RC = False
        Xseen = True
        frmUSB.ProxyOutcome()
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Ctr += 1
        If Ctr > 10 Then
            Ctr = 0

            ' Save initial Ploc
            If plocsaved = False Then
                ' The first check only records a baseline, so the window does not move on that
                ' pass.
                SavedPloc = frmUSB.Ploc
                plocsaved = True
            End If

            ' Check if main terminal window (frmUSB) has moved. If so, move this window along
            If frmUSB.Ploc <> SavedPloc Then
                SavedPloc = frmUSB.Ploc
                Me.SendToBack()
                Me.Location = frmUSB.Ploc
                Me.Left = Me.Left + 20
                Me.Top = Me.Top + 182
            End If
            ' The dialog is raised on every check, whether or not it moved.
            Me.BringToFront()


        End If
    End Sub
End Class
