' Event handlers and helpers of the main configuration form that turn clicks and selections into
' values in the shared confblock word array, into flag fields, and into which controls are shown.
' Several handlers write a whole word (alarm line type, pole count) and others toggle one bit
' while keeping the rest of the word by masking first; WildMix and Diag share confblock(122).
' After a change that affects pin use, most handlers call CheckPins so the pin layout is
' re-evaluated. ZERO wipes most of confblock and resets the desktop, and ZERObutton and Breload
' both run through it before loading or reloading a configuration. The test-repository buttons
' form a group where at most one of six flags is set, and each click re-runs the update check.
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

#Region "Form Methodes"

    ''' <summary>
    ''' Stores the alarm line count in Aline and re-runs the pin check. A count of zero disables the
    ''' type selector, but a nonzero count does not re-enable it here.
    ''' </summary>
    Private Sub NumberOfAlarmlines_ValueChanged(sender As Object, e As EventArgs) Handles NumberOfAlarmlines.ValueChanged

        Dim mAlineT1 As UInt16 = ((confblock(22) And 65280))

        Aline = Convert.ToUInt16(NumberOfAlarmlines.Value)            ' anzahl alarmlinien
        If Aline = 0 Then
            FirstAlineType.Enabled = False
        End If

        CheckPins()
    End Sub

    ''' <summary>
    ''' Toggles KWA46 and mirrors it into confblock(106) as a plain 0 or 1 word, with the button
    ''' colour as the on/off indicator.
    ''' </summary>
    Private Sub ButtonKWA46_Click(sender As Object, e As EventArgs) Handles ButtonKWA46.Click

        If KWA46 Then
            KWA46 = False
            ButtonKWA46.BackColor = Color.LightGray
            confblock(106) = 0
        Else
            KWA46 = True
            ButtonKWA46.BackColor = Color.LawnGreen
            confblock(106) = 1
        End If

    End Sub

    ''' <summary>
    ''' Normalises the selected pole count to an even number of at least 2. For example, "7" becomes
    ''' 6, the box text is rewritten to "6", PPRm becomes 6 and confblock(25) = 6*256+1 = 1537. "1"
    ''' or "0" end as 0 and jump straight to CheckPins, leaving PPRm and confblock(25) as they were.
    ''' </summary>
    Private Sub eRPMpoles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles eRPMpoles.SelectedIndexChanged

        ' The Integer conversion throws if the text is not numeric; the result is narrowed to
        ' UInt16.
        Dim PPR2 As UInt16 = CType(eRPMpoles.Text, Integer)
        Dim PPR2x As UInt16 = PPR2
        If PPR2 > 2 Then
            ' Int(PPR2/2)*2 is the largest even number not above PPR2, so odd values drop by one:
            ' 5 gives 4 < 5, so PPR2 becomes 4.
            If (Int(PPR2 / 2) * 2) < PPR2 Then PPR2 = PPR2 - 1
        End If
        If PPR2 = 1 Then PPR2 = 0
        If PPR2 < 2 Then PPR2 = 0 : GoTo nix
        PPRm = PPR2
        ' Only rewrites the box when rounding changed the value, so an already-even entry is left
        ' untouched.
        If PPR2 <> PPR2x Then
            eRPMpoles.Text = PPR2.ToString
        End If
        ' The pole count goes into the high byte and the low byte is set to 1.
        confblock(25) = PPR2 * 256 + 1
nix:
        CheckPins()

    End Sub

    ''' <summary>
    ''' Shows the pole selector and its label only while the motor box is checked, and sets
    ''' rpmSENSOR to 1 when it is checked; unchecking hides them but leaves rpmSENSOR as it is.
    ''' </summary>
    Private Sub ItsAmotor_CheckedChanged(sender As Object, e As EventArgs) Handles ItsAmotor.CheckedChanged

        If ItsAmotor.Checked = True Then
            ItsAmotor.Visible = True
            eRPMpoles.Visible = True
            Label16.Visible = True
            rpmSENSOR.Value = 1
        Else
            eRPMpoles.Visible = False
            Label16.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Maps the chosen alarm line type text to Atype 1 to 4 and stores it in the high byte of
    ''' confblock(22). Text not in the list leaves Atype at its previous value.
    ''' </summary>
    Private Sub FirstAlineType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FirstAlineType.SelectedIndexChanged

        Select Case FirstAlineType.Text
            Case "switch"
                Atype = 1
            Case "pulse"
                Atype = 2
            Case "flash"
                Atype = 3
            Case "Morse"
                Atype = 4
        End Select

        ' Keeps the low byte of confblock(22) and replaces the high byte. For example, a low byte
        ' of 3 with "pulse" (Atype 2) gives 3 + 512 = 515.
        Dim LineAvalueNew As UInt16 = (confblock(22) And 255)
        confblock(22) = LineAvalueNew + 256 * Atype

        CheckPins()

    End Sub

    ''' <summary>
    ''' Resets all alarm thresholds on the form to their neutral values and hides the button again.
    ''' It does nothing while LEDrunning is set.
    ''' </summary>
    Private Sub ClearAlarms_Click(sender As Object, e As EventArgs) Handles ClearAlarms.Click

        If LEDrunning Then Exit Sub

        CapaLimit.Value = 0
        capwarnena = False
        mAhPreWarnButton.BackColor = Color.DarkGreen
        VolLimit1.Value = 0
        VolLimit0.Value = 0
        tempPAlimit.Value = 0
        UBECdipCB.Checked = False
        ImotMaxVal.Value = 0
        ' The cell voltage pair is reset to 2 and 25 rather than zero, unlike the other limits.
        CellVolt1.Value = 2
        CellVolt01.Value = 25
        HVBECtemp.Value = 0
        T1select.Value = 0
        T2select.Value = 0
        T3select.Value = 0
        V1select.Value = 0
        V01select.Value = 0
        V1gt.Checked = True
        V2select.Value = 0
        V02select.Value = 0
        V2gt.Checked = True
        MinSpeedSelect.Value = 0
        MaxSpeedSelect.Value = 0
        ' The RPM limit setup is only redone when one of its limits was set, so LerpmDefine is not
        ' called when nothing changed.
        If LerpmMin > 0 Or LerpmMax > 0 Then
            LerpmMin = 0
            LerpmMax = 0
            LerpmDefine()
        End If
        ClearAlarms.BackColor = Color.LightGray
        ClearAlarms.Visible = False

    End Sub

    ''' <summary>
    ''' Same reset as ClearAlarms, except that VolLimit1/VolLimit0, the cell voltage pair and
    ''' MaxSpeedSelect are left as they are. It is called from code rather than from a button.
    ''' </summary>
    Private Sub ClearAlarmsExtra()

        If LEDrunning Then Exit Sub

        CapaLimit.Value = 0
        capwarnena = False
        mAhPreWarnButton.BackColor = Color.DarkGreen
        tempPAlimit.Value = 0
        UBECdipCB.Checked = False
        ImotMaxVal.Value = 0
        HVBECtemp.Value = 0
        T1select.Value = 0
        T2select.Value = 0
        T3select.Value = 0
        V1select.Value = 0
        V01select.Value = 0
        V1gt.Checked = True
        V2select.Value = 0
        V02select.Value = 0
        V2gt.Checked = True
        MinSpeedSelect.Value = 0
        If LerpmMin > 0 Or LerpmMax > 0 Then
            LerpmMin = 0
            LerpmMax = 0
            LerpmDefine()
        End If
        ClearAlarms.BackColor = Color.LightGray
        ClearAlarms.Visible = False

    End Sub

    ''' <summary>
    ''' Copies the check state into Pulse1ON and re-checks pins, since a pulse input changes pin
    ''' usage.
    ''' </summary>
    Private Sub CBpulse1_CheckedChanged(sender As Object, e As EventArgs) Handles CBpulse1.CheckedChanged

        If CBpulse1.Checked Then Pulse1ON = True Else Pulse1ON = False
        CheckPins()

    End Sub

    ''' <summary>
    ''' Same as CBpulse1 for the second pulse input, via Pulse2ON.
    ''' </summary>
    Private Sub CBpulse2_CheckedChanged(sender As Object, e As EventArgs) Handles CBpulse2.CheckedChanged

        If CBpulse2.Checked Then Pulse2ON = True Else Pulse2ON = False
        CheckPins()

    End Sub

    ''' <summary>
    ''' Toggles the AC3 current sensor between ESCtype 12 (off) and 120 (on). Turning it on shows
    ''' the current and capacity controls and switches C200 off, clearing confblock(26), so this
    ''' handler never leaves both selected. Turning it off hides those controls only when C200 is
    ''' not set, because C200 also needs them.
    ''' </summary>
    Private Sub AC3CurrentSensor_Click(sender As Object, e As EventArgs) Handles AC3CurrentSensor.Click

        If AC3CS Then
            AC3CS = False
            AC3CurrentSensor.BackColor = Color.LightGray
            ESCtype = 12
            If C200 = False Then
                GBimotshunt.Visible = False
                CapLimitLabel.Visible = False
                CapaLimit.Visible = False
                CapLimitUnit.Visible = False
                mAhPreWarnButton.Visible = False
                GBimotalarm.Visible = False
            End If
        Else
            AC3CS = True
            AC3CurrentSensor.BackColor = Color.LawnGreen
            ESCtype = 120
            GBimotshunt.Visible = True
            CapLimitLabel.Visible = True
            CapaLimit.Visible = True
            CapLimitUnit.Visible = True
            mAhPreWarnButton.Visible = True
            GBimotalarm.Visible = True
            C200 = False
            confblock(26) = 0
            C200button.BackColor = Color.LightGray
        End If
        CheckPins()

    End Sub

#End Region

#Region "ESC-View Fotos"

    ''' <summary>
    ''' Each port label shows its port picture in S32view on click or hover, hides the four overlay
    ''' labels and retitles the group box with the port number.
    ''' </summary>
    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click, Label23.MouseHover

        S32view.Image = My.Resources.One2
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 1"

    End Sub

    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click, Label22.MouseHover

        S32view.Image = My.Resources.Two2
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 2"

    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click, Label10.MouseHover

        S32view.Image = My.Resources.Three
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 3"

    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click, Label9.MouseHover

        S32view.Image = My.Resources.Four
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 4"

    End Sub

    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click, Label27.MouseHover

        S32view.Image = My.Resources.Five
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 5"

    End Sub

#End Region

#Region "Other Buttons"

    ''' <summary>
    ''' Clears confblock words 2 through 123 inclusive, keeping words 0 and 1, resets sensor choices
    ''' and version displays, then calls GetConfig. Panel visibility is decided afterwards from USB
    ''' state, telemetry type, ESCtype, useNAZA and SA.
    ''' </summary>
    Private Sub ZERO()

        Dim i As Integer = 2
        ' The loop stops once i passes 123, so 122 words are cleared.
        Do Until i > 123 'reset confblock
            confblock(i) = 0
            i = i + 1
        Loop

        Bv4A = False
        Bv4Abutton.BackColor = Color.RosyBrown
        CBpulse1.Checked = False
        CBpulse2.Checked = False
        SpeedSensor.Text = "none"
        ' GetConfig runs after the clearing and reset, so it works from the zeroed block; ESCtype
        ' and TELtype are read below only after this call.
        GetConfig()
        Flash.BackColor = System.Drawing.SystemColors.Control
        Flash.Enabled = False
        ' The flashed firmware display is only blanked when no device is connected, so a connected
        ' device keeps its shown value.
        If USBconnected = False Then flashedFW.Enabled = False
        If USBconnected = False Then flashedFW.Text = "?.?"
        APPversionButton.Text = "???.???"
        BLversionButton.Text = "??.???"
        HWversionButton.Text = "?.?.?"
        R2SNbutton.Text = "?"
        GroupESC.Enabled = True
        SDloaded = True
        SDsave.Enabled = True
        GroupESC.Visible = True
        R1.Value = 1
        R01.Value = 0
        R001.Value = 0
        GBs32.Visible = True
        GBlogging.Visible = True
        GBtelemetry.Visible = True
        If TELtype = 2 Then JETIinfo.Visible = True
        If ESCtype <> 0 Then ESCinfo.Visible = True Else ESCinfo.Visible = False
        ExtraHint.Visible = True
        GBdisplaybox.Visible = True
        ' In NAZA mode with ESCtype 11 the NAZA sensor group replaces the normal sensor group and
        ' the Bv4 buttons; otherwise the normal group and alarm lines box are shown.
        If useNAZA Then
            If ESCtype <> 11 Then
                GBsensors.Visible = True
                Bv4Abutton.Visible = True
                Bv4HelpButton.Visible = True
                nazaGBsensors.Visible = False
                AlarmLinesBox.Visible = True
            Else
                GBsensors.Visible = False
                Bv4Abutton.Visible = False
                Bv4HelpButton.Visible = False
                nazaGBsensors.Visible = True
            End If
        Else
            GBsensors.Visible = True
            Bv4Abutton.Visible = True
            Bv4HelpButton.Visible = True
            AlarmLinesBox.Visible = True
        End If
        ' Pitot calibration is shown only when the speed sensor item starts with "P" (a pitot).
        If SpeedSensor.Text.StartsWith("P") Then GBPitotCal.Visible = True Else GBPitotCal.Visible = False
        GBalarms.Visible = True
        GButilization.Visible = True
        GBusage.Visible = True
        GBsetup.Visible = True
        ' SA selects which of the two layout buttons is enabled; the one for the current mode is
        ' disabled.
        If SA = True Then
            stepbystep.Enabled = True
            showall.Enabled = False
        Else
            showall.Enabled = True
            stepbystep.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Ignored while an update is running. It clears the SBUS manual assignment state, including
    ''' slot and register entries 0 to 9, before resetting the configuration through ZERO.
    ''' </summary>
    Private Sub ZERObutton_Click(sender As Object, e As EventArgs) Handles ZERObutton.Click

        If UPDATErunning Then Exit Sub
        SBUSmanAssign.BackColor = SystemColors.GradientActiveCaption
        SBUSmanESC1.Visible = False
        SBUSman = False
        FUT10button.BackColor = Color.Thistle
        GBFUT10s.Visible = False
        FUT10 = False

        Dim i As Integer = 0
        Do Until i > 9
            SBreg_myslot(i) = 0
            SBreg_reg(i) = 0
            SBreg_myslotS(i) = 0
            SBreg_regS(i) = 0
            i = i + 1
        Loop
        SBUSmanSaved = False

        ' Both branches call ZERO; ZEROconfig is only set when no device is connected.
        If USBconnected Then
            ZERO()
        Else
            ZEROconfig = True
            ZERO()
        End If

    End Sub

    ''' <summary>
    ''' Plays an embedded sound in the background without blocking the form.
    ''' </summary>
    Private Sub R2web_Click(sender As Object, e As EventArgs) Handles R2web.Click

        My.Computer.Audio.Play(My.Resources.flush_y, AudioPlayMode.Background)

    End Sub

    Private Sub R2logo_Click(sender As Object, e As EventArgs) Handles R2logo.Click

        My.Computer.Audio.Play(My.Resources.cuckoo, AudioPlayMode.Background)

    End Sub

    ''' <summary>
    ''' Opens the English or German product page in the default browser, chosen by language. TopLine
    ''' and the arrow do the same.
    ''' </summary>
    Private Sub PS32web_Click(sender As Object, e As EventArgs) Handles S32web.Click

        If language = "EN" Then System.Diagnostics.Process.Start("http://vendor.example/s32/s32-en") Else System.Diagnostics.Process.Start("http://vendor.example/s32-de")

    End Sub

    Private Sub PS32webArrow_Click(sender As Object, e As EventArgs) Handles S32webArrow.Click

        If language = "EN" Then System.Diagnostics.Process.Start("http://vendor.example/s32/s32-en") Else System.Diagnostics.Process.Start("http://vendor.example/s32-de")

    End Sub

    Private Sub TopLine_Click(sender As Object, e As EventArgs) Handles TopLine.Click

        If language = "EN" Then System.Diagnostics.Process.Start("http://vendor.example/s32/s32-en") Else System.Diagnostics.Process.Start("http://vendor.example/s32-de")

    End Sub

    ''' <summary>
    ''' Same port view pattern as the other labels, for port 6.
    ''' </summary>
    Private Sub Label26_Click(sender As Object, e As EventArgs) Handles Label26.Click, Label26.MouseHover

        S32view.Image = My.Resources.Six
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 6"

    End Sub

    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click, Label25.MouseHover

        S32view.Image = My.Resources.Seven
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 7"

    End Sub

    ''' <summary>
    ''' The six test-repository buttons act as a group in which at most one flag is set. Turning one
    ''' on clears the other five and plays a warning sound unless muted; turning it off leaves all
    ''' six off. The update check is then repeated with the new choice, using the light variant 2
    ''' when IPonly is set.
    ''' </summary>
    Private Sub TestRepoButton_Click(sender As Object, e As EventArgs) Handles TestRepoButton.Click

        If DevFW = False Then
            If Not muted Then My.Computer.Audio.Play(My.Resources.t3_dont_do_dat, AudioPlayMode.Background)
            DevFW = True
            TestRepoButton.BackColor = Color.LawnGreen
            DevFW2 = False
            TestRepoButton2.BackColor = Color.MistyRose
            DevFW3 = False
            TestRepoButton3.BackColor = Color.MistyRose
            DevFW4 = False
            TestRepoButton4.BackColor = Color.MistyRose
            DevFW5 = False
            TestRepoButton5.BackColor = Color.MistyRose
            DevFW6 = False
            TestRepoButton6.BackColor = Color.MistyRose

        Else
            DevFW = False
            TestRepoButton.BackColor = Color.MistyRose
        End If

        If IPonly = True Then
            check4updateLight2()
        Else
            check4updateLight()
        End If

    End Sub
    ''' <summary>
    ''' Same exclusive toggle for DevFW2.
    ''' </summary>
    Private Sub TestRepoButton2_Click(sender As Object, e As EventArgs) Handles TestRepoButton2.Click

        If DevFW2 = False Then
            If Not muted Then My.Computer.Audio.Play(My.Resources.t3_dont_do_dat, AudioPlayMode.Background)
            DevFW2 = True
            TestRepoButton2.BackColor = Color.LawnGreen
            DevFW = False
            TestRepoButton.BackColor = Color.MistyRose
            DevFW3 = False
            TestRepoButton3.BackColor = Color.MistyRose
            DevFW4 = False
            TestRepoButton4.BackColor = Color.MistyRose
            DevFW5 = False
            TestRepoButton5.BackColor = Color.MistyRose
            DevFW6 = False
            TestRepoButton6.BackColor = Color.MistyRose

        Else
            DevFW2 = False
            TestRepoButton2.BackColor = Color.MistyRose
        End If

        If IPonly = True Then
            check4updateLight2()
        Else
            check4updateLight()
        End If

    End Sub

    ''' <summary>
    ''' Same exclusive toggle for DevFW3.
    ''' </summary>
    Private Sub TestRepoButton3_Click(sender As Object, e As EventArgs) Handles TestRepoButton3.Click

        If DevFW3 = False Then
            If Not muted Then My.Computer.Audio.Play(My.Resources.t3_dont_do_dat, AudioPlayMode.Background)
            DevFW3 = True
            TestRepoButton3.BackColor = Color.LawnGreen
            DevFW = False
            TestRepoButton.BackColor = Color.MistyRose
            DevFW2 = False
            TestRepoButton2.BackColor = Color.MistyRose
            DevFW4 = False
            TestRepoButton4.BackColor = Color.MistyRose
            DevFW5 = False
            TestRepoButton5.BackColor = Color.MistyRose
            DevFW6 = False
            TestRepoButton6.BackColor = Color.MistyRose

        Else
            DevFW3 = False
            TestRepoButton3.BackColor = Color.MistyRose
        End If

        If IPonly = True Then
            check4updateLight2()
        Else
            check4updateLight()
        End If

    End Sub

    ''' <summary>
    ''' Same exclusive toggle for DevFW4.
    ''' </summary>
    Private Sub TestRepoButton4_Click(sender As Object, e As EventArgs) Handles TestRepoButton4.Click

        If DevFW4 = False Then
            If Not muted Then My.Computer.Audio.Play(My.Resources.t3_dont_do_dat, AudioPlayMode.Background)
            DevFW4 = True
            TestRepoButton4.BackColor = Color.LawnGreen
            DevFW = False
            TestRepoButton.BackColor = Color.MistyRose
            DevFW2 = False
            TestRepoButton2.BackColor = Color.MistyRose
            DevFW3 = False
            TestRepoButton3.BackColor = Color.MistyRose
            DevFW5 = False
            TestRepoButton5.BackColor = Color.MistyRose
            DevFW6 = False
            TestRepoButton6.BackColor = Color.MistyRose

        Else
            DevFW4 = False
            TestRepoButton4.BackColor = Color.MistyRose
        End If

        If IPonly = True Then
            check4updateLight2()
        Else
            check4updateLight()
        End If

    End Sub

    ''' <summary>
    ''' Same exclusive toggle for DevFW5.
    ''' </summary>
    Private Sub TestRepoButton5_Click(sender As Object, e As EventArgs) Handles TestRepoButton5.Click

        If DevFW5 = False Then
            If Not muted Then My.Computer.Audio.Play(My.Resources.t3_dont_do_dat, AudioPlayMode.Background)
            DevFW5 = True
            TestRepoButton5.BackColor = Color.LawnGreen
            DevFW = False
            TestRepoButton.BackColor = Color.MistyRose
            DevFW2 = False
            TestRepoButton2.BackColor = Color.MistyRose
            DevFW3 = False
            TestRepoButton3.BackColor = Color.MistyRose
            DevFW4 = False
            TestRepoButton4.BackColor = Color.MistyRose
            DevFW6 = False
            TestRepoButton6.BackColor = Color.MistyRose

        Else
            DevFW5 = False
            TestRepoButton5.BackColor = Color.MistyRose
        End If

        If IPonly = True Then
            check4updateLight2()
        Else
            check4updateLight()
        End If

    End Sub

    ''' <summary>
    ''' Same exclusive toggle for DevFW6.
    ''' </summary>
    Private Sub TestRepoButton6_Click(sender As Object, e As EventArgs) Handles TestRepoButton6.Click

        If DevFW6 = False Then
            If Not muted Then My.Computer.Audio.Play(My.Resources.t3_dont_do_dat, AudioPlayMode.Background)
            DevFW6 = True
            TestRepoButton6.BackColor = Color.LawnGreen
            DevFW = False
            TestRepoButton.BackColor = Color.MistyRose
            DevFW2 = False
            TestRepoButton2.BackColor = Color.MistyRose
            DevFW3 = False
            TestRepoButton3.BackColor = Color.MistyRose
            DevFW4 = False
            TestRepoButton4.BackColor = Color.MistyRose
            DevFW5 = False
            TestRepoButton5.BackColor = Color.MistyRose

        Else
            DevFW6 = False
            TestRepoButton6.BackColor = Color.MistyRose
        End If

        If IPonly = True Then
            check4updateLight2()
        Else
            check4updateLight()
        End If

    End Sub

    ''' <summary>
    ''' Toggles the throttle pulse frequency between 50Hz and 100Hz and stores it in bit 0 of
    ''' confblock(118).
    ''' </summary>
    Private Sub bCC100Hz_Click(sender As Object, e As EventArgs) Handles bCC100Hz.Click

        If CC100Hzon = False Then
            CC100Hzon = True
        Else
            CC100Hzon = False
        End If

        ' Masking with 254 keeps bits 1 to 7 of the low byte and clears bit 0, so adding 1 sets
        ' 100Hz and the bare value means 50Hz.
        Dim cc100Hz0 As UInt16 = (confblock(118) And 254)
        If CC100Hzon = True Then
            bCC100Hz.BackColor = Color.LawnGreen
            If language = "EN" Then bCC100Hz.Text = "THR Pulse Frequency = 100Hz" Else bCC100Hz.Text = "Gasimpulsfrequenz = 100Hz"
            confblock(118) = cc100Hz0 + 1
        Else
            bCC100Hz.BackColor = Color.LightGray
            If language = "EN" Then bCC100Hz.Text = "THR Pulse Frequency = 50Hz" Else bCC100Hz.Text = "Gasimpulsfrequenz = 50Hz"
            confblock(118) = cc100Hz0
        End If

    End Sub

    ''' <summary>
    ''' Port 8 view; unlike the other port labels it reacts only to clicks, not hover.
    ''' </summary>
    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click

        S32view.Image = My.Resources.EightB
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 8"

    End Sub

    ''' <summary>
    ''' Toggles WildMix in bit 0 of confblock(122), keeping the other bits such as the Diag bit 3.
    ''' When enabling, the explanation box is shown unless reload is set.
    ''' </summary>
    Private Sub Bwildmix_Click(sender As Object, e As EventArgs) Handles Bwildmix.Click

        ' 65534 clears only bit 0, so Awildmix + 1 sets the flag and Awildmix alone clears it.
        Dim Awildmix As UInt16 = (confblock(122) And 65534)
        Dim reload As Boolean = False
        If FromReload = True And WildMix = True Then reload = True
        If WildMix = True Then
            WildMix = False
            Bwildmix.BackColor = Color.LightGray
            confblock(122) = Awildmix
        Else
            WildMix = True
            Bwildmix.BackColor = Color.LawnGreen

            If reload = False Then
                If language = "EN" Then
                    MsgBox("""WildMix"" Enabled:" & vbLf & "Allows the use of digital active sensors on port 3 even if on its centre pin the supply voltage is connected. The wiring on part of the red wires is getting more ""wild"" :) ...but it's possible to connect more sensors.")
                Else
                    MsgBox("""WildMix"" angeschaltet:" & vbLf & "Erlaubt das Nutzen digitaler aktiver Sensoren an Port 3, auch wenn auf dessen mittlerem Pin die Versorgungsspannung einzuspeisen ist. Das Wiring der roten Leitungen wird etwas ""wilder"" :) ..dafür kann man mehr Sensoren anschließen")
                End If
            End If
            confblock(122) = Awildmix + 1
        End If

        If C200 = True Or Pitot <> 0 Then
            ' And binds tighter than Or, so this reads (digital temperature sensor) Or PPR > 0.
            ' For example, with tempSENSORs "none" but PPR 2, CheckPins still runs.
            If tempSENSORs.Text <> "none" And tempSENSORs.Text <> "analog" And tempSENSORs.Text <> "analog/PT" Or PPR > 0 Then CheckPins()
        End If

    End Sub

    ''' <summary>
    ''' Switches the capacity field between an alarm threshold (CapMax) and a nominal capacity for
    ''' pre-warning, both in steps of 100mAh. Without HaveCURRENT the pre-warning is forced off
    ''' whatever its state. The result goes into bit 0 of confblock(90).
    ''' </summary>
    Private Sub mAhPreWarnButton_Click(sender As Object, e As EventArgs) Handles mAhPreWarnButton.Click

        If HaveCURRENT Then
            If capwarnena Then
                capwarnena = False
                mAhPreWarnButton.BackColor = Color.DarkGreen
                CapLimitLabel.Text = "CapMax"
                ' The label is moved slightly left for the longer "NominalCap" text and back for
                ' "CapMax".
                CapLimitLabel.Location = New Point(11, 17)
                If language = "EN" Then toolTip1.SetToolTip(CapaLimit, "Alarm threshold: mAh: number * 100mAh" & vbLf & "80% of nominal capacity is best practice") Else toolTip1.SetToolTip(CapaLimit, "Alarmschwelle: mAh: Zahl * 100mAh" & vbLf & "80% der nominalen Kapazität ist Best Practice")
            Else
                capwarnena = True
                mAhPreWarnButton.BackColor = Color.LawnGreen
                CapLimitLabel.Text = "NominalCap"
                CapLimitLabel.Location = New Point(5, 17)
                If language = "EN" Then toolTip1.SetToolTip(CapaLimit, "Nominal full capacity (100" & "%): number * 100mAh") Else toolTip1.SetToolTip(CapaLimit, "Nominale volle Kapazität (100" & "%): Zahl * 100mAh")
            End If
        Else
            capwarnena = False
            mAhPreWarnButton.BackColor = Color.DarkGreen
            CapLimitLabel.Text = "CapMax"
            CapLimitLabel.Location = New Point(11, 17)
            If language = "EN" Then toolTip1.SetToolTip(CapaLimit, "Alarm threshold: mAh: number * 100mAh" & vbLf & "80% of nominal capacity is best practice") Else toolTip1.SetToolTip(CapaLimit, "Alarmschwelle: mAh: Zahl * 100mAh" & vbLf & "80% der nominalen Kapazität ist Best Practice")
        End If

        ' 65534 keeps every bit but bit 0, which carries capwarnena.
        Dim capwarnena0 As UInt16 = (confblock(90) And 65534)
        If capwarnena Then
            confblock(90) = capwarnena0 + 1
        Else
            confblock(90) = capwarnena0
        End If

    End Sub

#End Region

#Region "Menu Line"

    ''' <summary>
    ''' Fills extMBstr with the pitot solder bridge information in the current language, then hands
    ''' it to MBhandling; the string must be set before that call.
    ''' </summary>
    Private Sub SBbutton_Click(sender As Object, e As EventArgs) Handles SBbutton.Click

        If language = "EN" Then
            extMBstr = "Pitot SM#2560/2565: There is a solder bridge at the sensor (to be used with 5.0V sensor supply voltage only):" & vbLf & _
                        "max speed:" & vbLf & _
                        " open: 2560: 2.9V: 361, 3.15V: 376  2565: 2.9V: 807, 3.15V: 841 kph" & vbLf & _
                        " closed: 2560:5.0V: 461  2565:5.0V: 1031 kph"
        Else
            extMBstr = "Pitot SM#2560/2565: Es gibt eine Lötbrücke am Sensor (nur mit 5,0V Sensorspannung zu verwenden):" & vbLf & _
                        "max speed:" & vbLf & _
                        " open: 2560: 2,9V: 361, 3,15V: 376  2565: 2,9V: 807, 3,15V: 841 km/h" & vbLf & _
                        " closed: 2560:5,0V: 461  2565:5,0V: 1031 km/h"
        End If
        MBhandling()


    End Sub

    ''' <summary>
    ''' Toggles diagnostics and stores it in bit 3 (value 8) of confblock(122). 65527 clears only
    ''' that bit, so the WildMix bit 0 in the same word is kept.
    ''' </summary>
    Private Sub DIAGbutton_Click(sender As Object, e As EventArgs) Handles DIAGbutton.Click

        If Diag = True Then
            Diag = False
            DIAGbutton.BackColor = diagbackcolor
        Else
            Diag = True
            DIAGbutton.BackColor = Color.LawnGreen
        End If
        Dim Diag0 As UInt16 = confblock(122) And 65527
        If Diag Then
            confblock(122) = Diag0 + 8
        Else
            confblock(122) = Diag0
        End If

    End Sub

    ''' <summary>
    ''' Sets CVSicon before calling CVShandling; the NAZA variant below does the same.
    ''' </summary>
    Private Sub CVSconfig_Click(sender As Object, e As EventArgs) Handles CVSconfig.Click

        CVSicon = True
        CVShandling()

    End Sub

    Private Sub nazaCVSconfig_Click(sender As Object, e As EventArgs) Handles nazaCVSconfig.Click

        CVSicon = True
        CVShandling()

    End Sub

    ''' <summary>
    ''' Toggles the NAZA CVS option. The config button is enabled only while it is on, and
    ''' DataBusDevices is switched between "CVS16" and "none" to match.
    ''' </summary>
    Private Sub nazaCVSbutton_Click(sender As Object, e As EventArgs) Handles nazaCVSbutton.Click

        If CVSena Then
            CVSena = False
            nazaCVSbutton.BackColor = diagbackcolor
            nazaCVSconfig.Enabled = False
            DataBusDevices.Text = "none"
        Else
            CVSena = True
            nazaCVSbutton.BackColor = Color.LawnGreen
            nazaCVSconfig.Enabled = True
            DataBusDevices.Text = "CVS16"
        End If

    End Sub


    ''' <summary>
    ''' Sets BIDicon before calling BIDhandling, so the handler can tell it was opened from this
    ''' icon.
    ''' </summary>
    Private Sub BIDconfig_Click(sender As Object, e As EventArgs) Handles BIDconfig.Click

        BIDicon = True
        BIDhandling()

    End Sub

    ''' <summary>
    ''' Sets RPMicon and opens the RPM limit setup through LerpmDefine.
    ''' </summary>
    Private Sub RPMconfig_Click(sender As Object, e As EventArgs) Handles RPMconfig.Click

        RPMicon = True
        LerpmDefine()

    End Sub

    ''' <summary>
    ''' Re-runs GetConfig without clearing anything first, unlike ZERO.
    ''' </summary>
    Private Sub Bgc_Click(sender As Object, e As EventArgs) Handles Bgc.Click

        GetConfig()

    End Sub

    ''' <summary>
    ''' Clears the read, write and running flags so a stuck transfer does not block the reload,
    ''' resets the form through ZERO, sets DoAgain to 1 and then calls reload.
    ''' </summary>
    Private Sub Breload_Click(sender As Object, e As EventArgs) Handles Breload.Click

        readconfrunning = False
        writeconfrunning = False
        running = False
        ZERO()
        DoAgain = 1
        reload()

    End Sub

#End Region

#Region "WelcomeMessage"

    ''' <summary>
    ''' WelcomeEnable and WelcomeRunning gate the welcome box. A first click opens a non-modal box
    ''' and sets both. A click while WelcomeEnable is set only clears that flag. A later click then
    ''' does nothing while WelcomeRunning is still set, so a new box can only open after WelcomeEnd.
    ''' </summary>
    Private Sub WelcomeButton_Click(sender As Object, e As EventArgs) Handles WelcomeButton.Click

        If Not WelcomeEnable Then
            If Not WelcomeRunning Then
                WelcomeRunning = True
                Dim WelcomeForm As WelcomeBox = New WelcomeBox()
                WelcomeForm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
                ' Fixed size at the screen's top-left corner, sized for the two-language text
                ' below.
                WelcomeForm.Size = New System.Drawing.Size(755, 540)
                WelcomeForm.Location = New Point(0, 0)
                WelcomeForm.MessageLabel.Text = "Welcome to S32terminal!" + vbLf + vbLf +
"When used correctly, S32terminal (S32T) can actually save reading the Online Manual." + vbLf +
"Just tell S32T what you want to connect, - ESC/FC, telemetry, other sensors, - and S32T tells you where" + vbLf +
"(port) and how (pins) or what specific sensors can be connected." + vbLf +
"Pay attention to the tooltips." + vbLf +
"While configuring, S32T also gives you all important information by message boxes." + vbLf +
"If you feel overwhelmed by the full function desktop, you can click on ""step by step"" to use the" + vbLf +
"progressive approach. There you'll also find more information about supported ESC‘s and FC‘s" + vbLf +
"(Flight Controls) as well as on additional sensors which can be connected." + vbLf + vbLf +
"Now good luck and hopefully fun :)" + vbLf + vbLf +
"---------------------------------------------------------------------------------------------------------" + vbLf + vbLf +
"Willkommen bei S32terminal!" + vbLf + vbLf +
"Bei richtiger Verwendung kann S32terminal (S32T) eigentlich das Lesen im Online Manual ersparen." + vbLf +
"Sie sagen S32T, was Sie anschließen wollen, - ESC/FC, Telemetrie, weitere Sensoren, - und S32T sagt" + vbLf +
"Ihnen, wo (Port) und wie (Pins) bzw., welche konkreten Sensoren anschließbar sind." + vbLf +
"Achten Sie auf die Tooltips." + vbLf +
"Während des Konfigurierens gibt Ihnen S32T alle wichtigen Informationen außerdem durch Nachrich-" + vbLf +
"tenboxen." + vbLf +
"Falls Sie sich vom Gesamtfunktionsdesktop überfordert fühlen, können Sie durch Klick auf ""step by step""" + vbLf +
"auch die schrittweise Herangehensweise benutzen. Dort finden Sie auch weitergehende Informationen" + vbLf +
"über unterstützte ESCs und FCs (Flight Controls), sowie zu anschließbaren Sensoren." + vbLf + vbLf +
"Nun viel Erfolg und hoffentlich auch Spaß :)"
                WelcomeEnable = True
                ' Show is non-modal, so the handler returns at once and the main form stays
                ' usable.
                WelcomeForm.Show()
            End If
        Else
            WelcomeEnable = False
        End If

    End Sub

    ''' <summary>
    ''' Clears both welcome flags so the next click on the welcome button can open a fresh box.
    ''' </summary>
    Public Sub WelcomeEnd()

        WelcomeRunning = False
        WelcomeEnable = False

    End Sub

#End Region

End Class
