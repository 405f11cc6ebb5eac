Imports System.IO

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ' Each settings handler here writes back what GetConfig (frmUSB.GetConfig.vb) reads from confblock.

#Region "NAZA and GPS settings"

    Private Sub TZbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TZbox.SelectedIndexChanged
        ' "0 GMT" gives 0, "+5" gives 5. The low four bits take the zone and bit 4 (DST) is kept.
        ' The reader takes these four bits as 0..15, so only zones 0..+12 read back.
        TZ = CShort(Val(TZbox.Text))
        confblock(67) = (confblock(67) And &HFFF0) + (TZ And &HF)
    End Sub

    Private Sub DSTbutton_Click(sender As Object, e As EventArgs) Handles DSTbutton.Click
        If DST = False Then
            DST = True
            DSTbutton.BackColor = Color.LawnGreen
            confblock(67) = (confblock(67) And &HFFEF) + &H10
        Else
            DST = False
            DSTbutton.BackColor = diagbackcolor
            confblock(67) = confblock(67) And &HFFEF
        End If
    End Sub

    ''' <summary>
    ''' confblock(68) holds the declination in hundredths of a degree, with the sign in bit 15
    ''' (&amp;H8000). Example: -12 degrees 30 minutes gives &amp;H8000 + 1250. The sign rides on the
    ''' degrees, so -0 degrees xx minutes cannot be set.
    ''' </summary>
    Private Sub MagD_ValueChanged(sender As Object, e As EventArgs) Handles MagDdegrees.ValueChanged, MagDminutes.ValueChanged
        MDdeg = MagDdegrees.Value
        MDmin = MagDminutes.Value
        Dim hundredths As UInt16 = Math.Abs(MDdeg) * 100 + CInt(MDmin * 100 / 60)
        If hundredths > 9999 Then hundredths = 9999
        If MDdeg < 0 Then confblock(68) = hundredths + &H8000 Else confblock(68) = hundredths
    End Sub

    ' Tenths of a volt: 3 and 7 give 37 (3.7 V).
    Private Sub nazaLubec_ValueChanged(sender As Object, e As EventArgs) Handles nazaLubec.ValueChanged, nazaLubec01.ValueChanged
        If nazaLubec.Value > 0 Then nazaALARM(0) = 1 Else nazaALARM(0) = 0
        If nazaLubec01.Value > 0 Then nazaALARM(1) = 1 Else nazaALARM(1) = 0
        nazaLubecVal = nazaLubec.Value * 10 + nazaLubec01.Value
        confblock(70) = nazaLubecVal
        CheckNazaAclear()
    End Sub

    Private Sub nazaLdistance_ValueChanged(sender As Object, e As EventArgs) Handles nazaLdistance.ValueChanged
        If nazaLdistance.Value > 0 Then nazaALARM(2) = 1 Else nazaALARM(2) = 0
        confblock(71) = nazaLdistance.Value
        CheckNazaAclear()
    End Sub

    Private Sub nazaLalt_ValueChanged(sender As Object, e As EventArgs) Handles nazaLalt.ValueChanged
        If nazaLalt.Value > 0 Then nazaALARM(3) = 1 Else nazaALARM(3) = 0
        confblock(72) = nazaLalt.Value
        CheckNazaAclear()
    End Sub

    ' The timer is kept in minutes: 2 h 5 min gives 125.
    Private Sub nazaTimer_ValueChanged(sender As Object, e As EventArgs) Handles nazaTimerHH.ValueChanged, nazaTimerMM.ValueChanged
        If nazaTimerHH.Value > 0 Then nazaALARM(4) = 1 Else nazaALARM(4) = 0
        If nazaTimerMM.Value > 0 Then nazaALARM(5) = 1 Else nazaALARM(5) = 0
        nazaTimerMIN = nazaTimerHH.Value * 60 + nazaTimerMM.Value
        confblock(73) = nazaTimerMIN
        CheckNazaAclear()
    End Sub

    ' Each control's own handler zeroes its confblock word and alarm flag.
    Private Sub nazaClearAlarms_Click(sender As Object, e As EventArgs) Handles nazaClearAlarms.Click
        nazaLubec.Value = 0
        nazaLubec01.Value = 0
        nazaLdistance.Value = 0
        nazaLalt.Value = 0
        nazaTimerHH.Value = 0
        nazaTimerMM.Value = 0
        CheckNazaAclear()
    End Sub

    Private Sub NOAA_Click(sender As Object, e As EventArgs) Handles Label86.Click, PictureBox1.Click
        System.Diagnostics.Process.Start("https://www.ngdc.noaa.gov/geomag/calculators/magcalc.shtml#declination")
    End Sub

#End Region

#Region "Telemetry options"

    Private Sub SRXLrrxButton_Click(sender As Object, e As EventArgs) Handles SRXLrrxButton.Click
        If SRXLrrx = False Then
            SRXLrrx = True
            SRXLrrxButton.BackColor = Color.LawnGreen
            confblock(117) = (confblock(117) And &HFFFB) + &H4
        Else
            SRXLrrx = False
            SRXLrrxButton.BackColor = diagbackcolor
            confblock(117) = confblock(117) And &HFFFB
        End If
        SRXLrrxSysmode.Visible = SRXLrrx
        CheckPins()
    End Sub

    ' Bits 4-5 of confblock(117) hold the system mode; the other bits are kept.
    Private Sub SRXLrrxSysmode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SRXLrrxSysmode.SelectedIndexChanged
        Select Case SRXLrrxSysmode.Text
            Case "2048 DSM2"
                SRXLrrxSys = 0
            Case "2048 DSMS"
                SRXLrrxSys = 1
            Case "2048 DSMX"
                SRXLrrxSys = 2
        End Select
        confblock(117) = (confblock(117) And &HFFCF) + SRXLrrxSys * &H10
    End Sub

    Private Sub JETIaltAddrButton_Click(sender As Object, e As EventArgs) Handles JETIaltAddrButton.Click
        If JETIaltID = False Then
            JETIaltID = True
            JETIaltAddrButton.BackColor = Color.LawnGreen
            confblock(87) = (confblock(87) And &HFEFF) + &H100
        Else
            JETIaltID = False
            JETIaltAddrButton.BackColor = diagbackcolor
            confblock(87) = confblock(87) And &HFEFF
        End If
        JETIaltAddr.Visible = JETIaltID
    End Sub

    ' The address goes into the low byte; bit 8 (the enable) is kept.
    Private Sub JETIaltAddr_ValueChanged(sender As Object, e As EventArgs) Handles JETIaltAddr.ValueChanged
        confblock(87) = (confblock(87) And &HFF00) + JETIaltAddr.Value
    End Sub

#End Region

#Region "Sound"

    ' Like the language marker, the file being there means muted; Load reads it.
    Private Sub Mute_Click(sender As Object, e As EventArgs) Handles Mute.Click
        If muted = False Then
            muted = True
            Mute.Image = My.Resources.mymute
            File.Create(SetupMutePath).Close()
            mciSendString("stop " & musicAlias, 0, 0, 0)
            StopUpdateMusic()
        Else
            muted = False
            Mute.Image = My.Resources.mynomute
            If File.Exists(SetupMutePath) Then File.Delete(SetupMutePath)
        End If
    End Sub

    Private Sub MuteMusic_Click(sender As Object, e As EventArgs) Handles MuteMusic.Click
        If NOmusic = False Then
            NOmusic = True
            MuteMusic.Image = My.Resources.musicOFF
            File.Create(SetupMuteMusicPath).Close()
            StopUpdateMusic()
        Else
            NOmusic = False
            MuteMusic.Image = My.Resources.musicON
            If File.Exists(SetupMuteMusicPath) Then File.Delete(SetupMuteMusicPath)
        End If
    End Sub

    ' Update music started before muting would otherwise play on: its stops run only when not muted.
    Private Sub StopUpdateMusic()
        If FlashSoundRunning Then
            mciSendString("stop " & musicAlias2, 0, 0, 0)
            mciSendString("close " & musicAlias2, 0, 0, 0)
            musicfox.Visible = False
            FlashSoundRunning = False
        End If
    End Sub

    Private Sub musicfox_Click(sender As Object, e As EventArgs) Handles musicfox.Click
        System.Diagnostics.Process.Start("https://www.musicfox.com")
    End Sub

#End Region

#Region "View"

    ' BID.vb places its window 50 pixels lower while DRAGged.
    Private Sub DRAG_Click(sender As Object, e As EventArgs) Handles DRAG.Click
        If DRAGged = False Then
            DRAGged = True
            Me.Height = Me.Height + 50
        Else
            DRAGged = False
            Me.Height = Me.Height - 50
        End If
    End Sub

    ' Copies the serial number it shows; "?" means none was read.
    Private Sub R2SNbutton_Click(sender As Object, e As EventArgs) Handles R2SNbutton.Click
        If R2SNbutton.Text <> "?" And R2SNbutton.Text <> "" Then Clipboard.SetText(R2SNbutton.Text)
    End Sub

    Private Sub Bbidread_Click(sender As Object, e As EventArgs) Handles Bbidread.Click
        BIDr()
    End Sub

#End Region

End Class
