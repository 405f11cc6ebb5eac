Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows extMBstr in the hint box extMB (its default instance). While it is open, only its
    ''' text is renewed, since extMB reads extMBstr at load.
    ''' </summary>
    Private Sub MBhandling()
        If MBrunning Then
            extMB.MBb.Text = extMBstr
            extMB.BringToFront()
        Else
            MBrunning = True
            USBdisconotseenbyMB = False
            Ploc = Location
            extMB.Show()
        End If
    End Sub
    Public Sub MBoutcome()
        MBrunning = False
    End Sub
    ''' <summary>
    ''' Puts LerpmMin/LerpmMax into the setup as GetConfig reads them and opens LED on them.
    ''' While LED is open nothing is done: its timer handles RPMicon, and LEDoutcome takes its values.
    ''' </summary>
    Private Sub LerpmDefine()
        If LEDrunning Then Exit Sub
        LerpmMinP = LerpmMin
        LerpmMaxP = LerpmMax
        confblock(112) = LerpmMin
        confblock(113) = LerpmMax
        ALARMatall(16) = If(LerpmMin > 0, 1, 0)
        ALARMatall(17) = If(LerpmMax > 0, 1, 0)
        CheckAclear()
        LEDrunning = True
        RPMicon = False
        USBdisconotseenbyLED = False
        Ploc = Location
        Dim f As New LED
        f.Show()
    End Sub
    ''' <summary>
    ''' LED leaves its limits in LerpmMinP/LerpmMaxP and LEDminALARM/LEDmaxALARM. Called twice on OK.
    ''' </summary>
    Public Sub LEDoutcome()
        LEDrunning = False
        LerpmMin = LerpmMinP
        LerpmMax = LerpmMaxP
        confblock(112) = LerpmMin
        confblock(113) = LerpmMax
        ALARMatall(16) = LEDminALARM
        ALARMatall(17) = LEDmaxALARM
        CheckAclear()
    End Sub
    ''' <summary>
    ''' Opens one CVS at a time. A call while it is open does nothing (no beep, as the data bus
    ''' update calls it each time); a pending CVSicon then lets CVS's timer close it.
    ''' </summary>
    Private Sub CVShandling()
        If Not CVSrunning Then
            CVSrunning = True
            CVSicon = False
            USBdisconotseenbyCVS = False
            Ploc = Location
            Dim f As New CVS
            f.Show()
        End If
    End Sub
    ''' <summary>
    ''' CVS.Done has already put TMV/CMV/OOB/OOIRD into confblock(63..66). Clearing CVSrunning
    ''' lets BID open a postponed CVSBID.
    ''' </summary>
    Public Sub CVSoutcome()
        CVSrunning = False
    End Sub
    ''' <summary>
    ''' Opens BID through its default instance, which CVSBID and the help forms reach as BID. A
    ''' call while it is open does nothing: the data bus update calls this twice. BID reads
    ''' USBdisconotseenbyBID itself to show its no-USB note, so it is left as it is.
    ''' </summary>
    Private Sub BIDhandling()
        If Not BIDrunning Then
            BIDrunning = True
            BIDicon = False
            Ploc = Location
            Pleft = Left
            Ptop = Top
            BID.Show()
        End If
    End Sub
    Public Sub BIDoutcome()
        BIDrunning = False
    End Sub
    Public Sub FUThelpdone()
        FUThelpactive = False
    End Sub
    ''' <summary>
    ''' A click while FUThelp is open clears FUThelpactive, which lets its timer close it.
    ''' </summary>
    Private Sub FUTsensorHelpButton_Click(sender As Object, e As EventArgs) Handles FUTsensorHelpButton.Click
        If FUThelpactive = False Then
            FUThelpactive = True
            USBdisconotseenbyFUThelp = False
            Dim f As New FUThelp
            f.Show()
        Else
            FUThelpactive = False
        End If
    End Sub
    ''' <summary>
    ''' Shows nazaClearAlarms while any NAZA alarm is set, as CheckAclear does for ClearAlarms.
    ''' </summary>
    Private Sub CheckNazaAclear()
        Dim anyset As Boolean = False
        For i = 0 To 6
            If nazaALARM(i) <> 0 Then anyset = True
        Next
        nazaClearAlarms.Visible = anyset
        nazaClearAlarms.Enabled = anyset
        nazaClearAlarms.BackColor = If(anyset, Color.Red, Color.LightGray)
    End Sub

    Private Sub frmUSB_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        mciSendString("close " & musicAlias, 0, 0, 0)
        mciSendString("close " & musicAlias2, 0, 0, 0)
        Startup.Close()
    End Sub
End Class
