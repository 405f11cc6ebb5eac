' Rebuilds the form whenever the ESC selection changes and writes that choice into the shared
' configuration array. The handler first sets ESC-specific controls and the NAZA hint label from
' ESC.Text alone. It then maps the text to the numeric ESCtype and KTtype, and packs them into
' confblock(12) and confblock(27). After that it reconciles the telemetry, display box and HoTT
' sensor choices with the new type. It reads form-wide state such as useNAZA, TELtype, BOXtype,
' C200, HW460, language and showall, and ends by calling CheckPins and setting localized tooltips.
' Everything above the Select Case sees the ESCtype of the previous selection, while everything
' below it sees the new one.
Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on each change of the ESC list's index. Every branch is chosen by comparing ESC.Text
    ''' with exact item strings, so a list entry whose text differs by a single character falls
    ''' through to the default handling.
    ''' </summary>
    Private Sub ESC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ESC.SelectedIndexChanged
        ' The 100 Hz button belongs to Castle Creations only and is hidden for every other choice.
        If ESC.Text = "Castle Creations ICE/EDGE" Then bCC100Hz.Visible = True Else bCC100Hz.Visible = False
        If ESC.Text = "JETI MEZON" Then
            Mopto.Visible = True
        Else
            Mopto.Visible = False
        End If
        ' In NAZA mode the NAZA label is reused as a hint area for several ESCs. Outside that mode
        ' only its visibility is changed.
        If useNAZA = True Then
            If ESC.Text = "DJI NAZA" Then
                ' And binds tighter than Or, so the last term inside Not is (TELtype = 0 And
                ' BOXtype = 0). The branch is entered when TELtype is not 0, 2 or 3 and BOXtype is
                ' not 2 or 3, or whenever BOXtype is 10. Example: TELtype 1 with BOXtype 0 makes
                ' every inner term false, so Not gives true and the branch runs. TELtype 3 with
                ' BOXtype 10 also enters, through the Or.
                If Not (TELtype = 2 Or TELtype = 3 Or TELtype = 0 Or BOXtype = 2 Or BOXtype = 3 Or TELtype = 0 And BOXtype = 0) Or BOXtype = 10 Then
                    ' Inside this branch any nonzero TELtype produces the warning, and the
                    ' telemetry selection is reset to "none".
                    If TELtype <> 0 Then
                        MsgBox("Noch nicht vollständig implementiert in S32!" + vbLf + "                              -----" + vbLf + "       Not yet fully implemented in S32!" + vbLf + vbLf + "Gegenwärtiger Status / Current status: Telemetry: nur/only JETI EX/EXbus, HoTT")
                        Telemetry.Text = "none"
                    End If
                    If BOXtype = 10 Then
                        MsgBox("Noch nicht vollständig implementiert in S32!" + vbLf + "                              -----" + vbLf + "       Not yet fully implemented in S32!" + vbLf + vbLf + "Gegenwärtiger Status / Current status: Box: nur/only JETI, HoTT")
                        Displaybox.Text = "none"
                    End If
                Else
                    NAZAlabel.Visible = False
                End If
                ' The label ends up hidden for DJI NAZA whichever inner branch ran.
                NAZAlabel.Visible = False
            Else
                ' For these three ESCs the label carries a hint, and it is positioned by hand
                ' because the texts differ in length and line count.
                If ESC.Text = "Hobbywing Platinum v3" Then
                    NAZAlabel.Visible = True
                    NAZAlabel.Text = "ESC has no own current sensor" + vbLf + "ESC hat keinen eigenen Stromsensor"
                    NAZAlabel.Location = New Point(65, 12)
                ElseIf ESC.Text = "Hobbywing Platinum v4" Then
                    NAZAlabel.Visible = True
                    NAZAlabel.Text = "60A version has no own current sensor" + vbLf + "60A Version hat keinen eigenen Stromsensor"
                    NAZAlabel.Location = New Point(80, 12)
                ElseIf ESC.Text = "PixHawk PX4" Then
                    NAZAlabel.Visible = True
                    If language = "EN" Then
                        NAZAlabel.Text = "Special for Graupner/SJ: HoTT telemetry only" + vbLf + "                               -----" + vbLf + "BETA release!" + vbLf +
                            "S32 emulating an 11-byte D type sensor hub" + vbLf +
                            "Connect to PX4 port ""SERIAL 4/5"" (4)" + vbLf +
                            "PX4 setup: SD:\etc\extras.txt ""/dev/ttyS6""" + vbLf +
                            "           or parameter in Mission Planner" + vbLf + "-----" + vbLf +
                            "Neither PX4-special HoTT text mode yet" + vbLf +
                            "nor special logging."
                    Else
                        NAZAlabel.Text = "Special für Graupner/SJ: Nur HoTT Telemetrie" + vbLf + "                               -----" + vbLf + "BETA Release!" + vbLf +
                            "S32 emuliert einen 11-byte D Type Sensorhub" + vbLf +
                            "Verbindung: PX4 Port ""SERIAL 4/5"" (4)" + vbLf +
                            "PX4 Setup: SD:\etc\extras.txt ""/dev/ttyS6""" + vbLf +
                            "           oder Parameter in Mission Planner" + vbLf + "-----" + vbLf +
                            "Z.z. weder PX4-spezieller HoTT Text Mode" + vbLf +
                            "noch spezielles Logging."
                    End If
                    NAZAlabel.Location = New Point(45, 42)
                Else
                    ' The generic "not implemented" text is always written and placed, but it is
                    ' shown only for HERKULES III.
                    NAZAlabel.Text = "Noch nicht implementiert in S32!" + vbLf + "                       -----" + vbLf + "    Not yet implemented in S32!"
                    NAZAlabel.Location = New Point(72, 42)
                    If ESC.Text = "HERKULES III" Then NAZAlabel.Visible = True Else NAZAlabel.Visible = False
                End If
            End If
        Else
            ' Without NAZA mode the label is only shown or hidden. Its text stays whatever an
            ' earlier call left in it.
            If ESC.Text = "HERKULES III" Or ESC.Text = "DJI NAZA" Then NAZAlabel.Visible = True Else NAZAlabel.Visible = False
        End If

        ' The HWv460 button exists only for Hobbywing v4. Any other choice hides it and clears
        ' HW460. For v4 the button turns green only if HW460 is already set, but the v4 case
        ' further down resets HW460 and greys the button again.
        If ESC.Text = "Hobbywing Platinum v3" Then
            HWv460.Visible = False
            HWv460.BackColor = Color.LightGray
            HW460 = False
        Else
            If ESC.Text = "Hobbywing Platinum v4" Then
                HWv460.Visible = True
                If HW460 Then HWv460.BackColor = Color.LawnGreen
            Else
                HWv460.Visible = False
                HWv460.BackColor = Color.LightGray
                HW460 = False
            End If
        End If

        ' Choosing the standalone C200 sets the C200 flag and writes 1 to confblock(26). Other
        ' choices do not clear these here. They are cleared only by the v4 and test-value cases
        ' and by the ESCtype 10/11/60 check after the mapping.
        If ESC.Text = "C200 (current sensor standalone)" Then
            C200 = True
            confblock(26) = 1
            C200button.BackColor = Color.LawnGreen
            GBimotshunt.Visible = True
        End If

        ' The expert baud-rate button is offered only for Kontronik JIVE. The cover, label and
        ' correction field are hidden in both branches.
        If ESC.Text = "Kontronik JIVE, Heli JIVE" Then
            BRCexpert.Visible = True
            BRCcover.Visible = False : BRClabel.Visible = False : BaudrateCorr.Visible = False
        Else
            BRCexpert.Visible = False
            BRCcover.Visible = False : BRClabel.Visible = False : BaudrateCorr.Visible = False
        End If

        If SA Then
            GBnaza.Visible = False
            ' A pitot item (starting with "P") shows the pitot calibration group.
            If SpeedSensor.Text.StartsWith("P") Then GBPitotCal.Visible = True Else GBPitotCal.Visible = False
            GBrpm.Visible = True
        End If

        ' PX4 accepts only HoTT telemetry and a HoTT box. A nonzero TELtype other than 3, or a
        ' nonzero BOXtype other than 3, is replaced by the HoTT entry with a beep and a message. A
        ' value of 0 ("none") is left alone.
        If ESC.Text = "PixHawk PX4" Then
            GBrpm.Visible = False
            GBimotshunt.Visible = False
            C200button.Visible = False
            If TELtype <> 0 Then
                If TELtype <> 3 Then
                    Beep()
                    If language = "EN" Then
                        MsgBox("Telemetry forcibly changed to HoTT")
                    Else
                        MsgBox("Telemetrie zwanghaft zu HoTT geändert")
                    End If
                    Telemetry.Text = "Graupner/SJ HoTTv4"
                End If
            End If
            If BOXtype <> 0 Then
                If BOXtype <> 3 Then
                    Beep()
                    If language = "EN" Then
                        MsgBox("Displaybox forcibly changed to HoTT")
                    Else
                        MsgBox("Displaybox zwanghaft zu HoTT geändert")
                    End If
                    Displaybox.Text = "HoTT SmartBox"
                End If
            End If
        End If

        ' These defaults are restored before the mapping, so each case below only has to hide what
        ' differs. KTtype stays 0 unless a Kontronik TelMe variant sets it.
        AC3CurrentSensor.Visible = False
        C200button.Visible = True
        GBimotshunt.Visible = True
        KTtype = 0
        ' Converts the list text into the numeric ESCtype. The Kontronik KT variants, KOLIBRI and
        ' KONTROL-X all share ESCtype 2 and are told apart only by KTtype 1 to 4. Plain KOSMIK is
        ' ESCtype 2 with KTtype 0.
        Select Case ESC.Text
            Case "Kontronik JIVE, Heli JIVE"
                ESCtype = 1
            Case "Kontronik KOSMIK"
                ESCtype = 2
            Case "Kontronik JIVE Pro"
                ESCtype = 3
            Case "Kontronik KOSMIK (KT)"
                ESCtype = 2
                KTtype = 2
            Case "Kontronik JIVE Pro (KT)"
                ESCtype = 2
                KTtype = 1
            Case "Kontronik KOLIBRI"
                ESCtype = 2
                KTtype = 3
            Case "Kontronik KONTROL-X"
                ESCtype = 2
                KTtype = 4
            Case "YGE LVT|HVT"
                ESCtype = 40
            Case "YGE LVT|HVT +BEC"
                ESCtype = 41
            Case "Castle Creations ICE/EDGE"
                ESCtype = 4
            Case "Graupner/SJ BLC+T"
                ESCtype = 5
            Case "JETI MEZON"
                ESCtype = 6
            ' Hobbywing v3 has two codes: 8 when the C200 sensor is active, which keeps the shunt
            ' group, and 7 without it.
            Case "Hobbywing Platinum v3"
                GBimotshunt.Visible = False
                If C200 Then
                    ESCtype = 8
                    GBimotshunt.Visible = True
                Else
                    ESCtype = 7
                End If
            Case "HiFei KingKong III Pro"
                ESCtype = 9
            Case "HERKULES III"
                ESCtype = 10
                C200button.Visible = False
                GBimotshunt.Visible = False
                GBrpm.Visible = False
            Case "DJI NAZA"
                ESCtype = 11
                C200button.Visible = False
                GBimotshunt.Visible = False
                GBrpm.Visible = False
                ' With HoTT telemetry (TELtype 3) in NAZA mode, the HoTT sensor set is fixed to
                ' EAM and GPS. It is stored through SaveHoTTsense and the five buttons are then
                ' locked with matching colours. The block after the mapping unlocks them again
                ' once another ESC is chosen.
                If useNAZA And TELtype = 3 Then
                    hottESC.Enabled = True
                    hottGAM.Enabled = True
                    hottEAM.Enabled = True
                    hottVARIO.Enabled = True
                    hottGPS.Enabled = True
                    hESC = False : hGAM = False : hEAM = True : hVARIO = False : hGPS = True
                    SaveHoTTsense()
                    hottESC.BackColor = Color.LightGray
                    hottESC.Enabled = False
                    hottGAM.BackColor = Color.LightGray
                    hottGAM.Enabled = False
                    hottEAM.BackColor = Color.LawnGreen
                    hottEAM.Enabled = False
                    hottVARIO.BackColor = Color.LightGray
                    hottVARIO.Enabled = False
                    hottGPS.BackColor = Color.LawnGreen
                    hottGPS.Enabled = False
                End If
                If useNAZA Then
                    ' CVS together with HV-BEC or BID switches the data-bus device to CVS16, and
                    ' the pins are rechecked at once.
                    If CVSena And (HVBECena Or BIDena) Then
                        DataBusDevices.Text = "CVS16" : CheckPins()
                    End If
                    If CVSena Then
                        nazaCVSbutton.BackColor = Color.LawnGreen
                        nazaCVSconfig.Enabled = True
                    Else
                        nazaCVSbutton.BackColor = diagbackcolor
                        nazaCVSconfig.Enabled = False
                    End If
                    ' When showall is disabled, the general sensors group is swapped for the NAZA
                    ' sensors group.
                    If showall.Enabled = False Then
                        GBsensors.Visible = False : nazaGBsensors.Visible = True
                    End If
                End If
            ' AC-3Xv3 gets ESCtype 120 and shows the current-related controls when AC3CS is set.
            ' Without it, it gets ESCtype 12 and those controls are hidden. The AC-3 sensor button
            ' is shown in both cases, overriding the default set before the Select.
            Case "AC-3Xv3"
                If Not AC3CS Then
                    ESCtype = 12
                    GBimotshunt.Visible = False
                    CapLimitLabel.Visible = False
                    CapaLimit.Visible = False : CapLimitUnit.Visible = False
                    mAhPreWarnButton.Visible = False
                    GBimotalarm.Visible = False
                Else
                    ESCtype = 120
                    GBimotshunt.Visible = True
                    CapLimitLabel.Visible = True
                    CapaLimit.Visible = True : CapLimitUnit.Visible = True
                    mAhPreWarnButton.Visible = True
                    GBimotalarm.Visible = True
                End If
                AC3CurrentSensor.Visible = True
            ' Hobbywing v4 always starts with HW460 off and the C200 sensor off, including
            ' confblock(26) = 0. The capacity and current-alarm controls are shown.
            Case "Hobbywing Platinum v4"
                HW460 = False
                HWv460.BackColor = Color.LightGray
                ESCtype = 13
                C200 = False
                confblock(26) = 0
                C200button.BackColor = Color.LightGray
                GBimotshunt.Visible = True
                CapLimitLabel.Visible = True
                CapaLimit.Visible = True : CapLimitUnit.Visible = True
                mAhPreWarnButton.Visible = True
                GBimotalarm.Visible = True
            Case "Scorpion Tribunus"
                ESCtype = 50
            Case "PixHawk PX4"
                ESCtype = 60
                GBimotshunt.Visible = False
            Case "C200 (current sensor standalone)"
                ESCtype = 20
                GBrpm.Visible = False
            ' The test-value entry turns off C200 and hides the current, rpm and Bv4 controls.
            ' Bv4A is also cleared, so no option tied to a real ESC stays active.
            Case "(== test values ==)"
                ESCtype = 99
                C200 = False
                confblock(26) = 0
                C200button.BackColor = Color.LightGray
                C200button.Visible = False
                GBimotshunt.Visible = False
                GBrpm.Visible = False
                Bv4Abutton.Visible = False : Bv4HelpButton.Visible = False
                Bv4Abutton.BackColor = Color.RosyBrown : Bv4A = False
            ' "none" clears the alarm thresholds. In NAZA mode with showall disabled, it also
            ' brings back the general sensors group that the NAZA case replaced.
            Case "none"
                ESCtype = 0
                GBrpm.Visible = False
                Call ClearAlarmThresholds()
                Call CheckAclear()
                If useNAZA Then
                    If showall.Enabled = False Then
                        nazaGBsensors.Visible = False
                        GBsensors.Visible = True
                        Bv4Abutton.Visible = True : Bv4HelpButton.Visible = True
                    End If
                End If
                If Not C200 Then GBimotshunt.Visible = False
            ' Any text not listed above, including an empty one, is treated as ESCtype 0. It does
            ' not restore the NAZA group the way the "none" case does.
            Case Else
                ESCtype = 0
                If Not C200 Then GBimotshunt.Visible = False
                GBrpm.Visible = False
                Call ClearAlarmThresholds()
                Call CheckAclear()
        End Select

        'ESCtype
        Dim t As UShort = CUShort(confblock(12) And &HFF)
        ' ESCtype goes into the high byte of confblock(12) and the low byte is kept. Example: the
        ' old value &H0A05 with JETI MEZON (6) gives t = &H05 and 6*256+5 = &H0605. The largest
        ' type set here is 120, so 120*256+255 still fits in a UShort.
        confblock(12) = CUShort(ESCtype * 256 + (t And &HFF))
        ' The &HF8 mask keeps bits 3 to 7 of confblock(27) and clears bits 0 to 2 and everything
        ' above bit 7. KTtype (0 to 4) then fills the low three bits. Example: &H1D with KTtype 4
        ' gives t = &H18, and &H18 + 4 = &H1C.
        t = CUShort(confblock(27) And &HF8)
        confblock(27) = CUShort(t + KTtype)
        ' HERKULES III, NAZA and PX4 cannot use C200. The flag and confblock(26) are cleared, and
        ' the button is hidden, overriding the default shown before the mapping.
        If ESCtype = 10 Or ESCtype = 11 Or ESCtype = 60 Then C200 = False : confblock(26) = 0 : C200button.BackColor = Color.LightGray : C200button.Visible = False
        ' The ESC info button is offered only for real ESCs. It is hidden for "none", unlisted
        ' texts, test values and the standalone C200.
        If ESCtype <> 0 And ESCtype <> 99 And ESCtype <> 20 Then
            ESCinfo.Visible = True
        Else
            ESCinfo.Visible = False
        End If

        ' Once any ESC other than NAZA is chosen in NAZA mode, the HoTT sensor buttons are
        ' unlocked and repainted from the hESC/hGAM/hEAM/hVARIO/hGPS flags. This undoes the lock
        ' set in the NAZA case.
        If useNAZA And ESCtype <> 11 Then
            hottESC.Enabled = True
            hottGAM.Enabled = True
            hottEAM.Enabled = True
            hottVARIO.Enabled = True
            hottGPS.Enabled = True
            If hESC Then hottESC.BackColor = Color.LawnGreen Else hottESC.BackColor = Color.LightGray
            If hGAM Then hottGAM.BackColor = Color.LawnGreen Else hottGAM.BackColor = Color.LightGray
            hottGAM.Text = "GAM"
            If hEAM Then hottEAM.BackColor = Color.LawnGreen Else hottEAM.BackColor = Color.LightGray
            If hVARIO Then hottVARIO.BackColor = Color.LawnGreen Else hottVARIO.BackColor = Color.LightGray
            If hGPS Then hottGPS.BackColor = Color.LawnGreen Else hottGPS.BackColor = Color.LightGray
            If useNAZA Then nazaGBsensors.Visible = False
        End If

        ' In NAZA mode, choosing NAZA clears the temperature, voltage, rpm, pulse, speed and
        ' alarm-line selections and the extra alarms. Any other choice hides the NAZA setup again.
        If useNAZA Then
            If ESCtype = 11 Then
                JETIEXconf.Visible = False : NAZAsetup.Visible = True
                ' This test runs before SpeedSensor is reset to "none" a few lines below. The
                ' speed labels therefore follow the speed sensor that was selected before the
                ' switch.
                If SpeedSensor.Text = "none" Or SpeedSensor.Text = "" Then
                    GBspeedalarms.Visible = True
                    Label90.Visible = False : MinSpeedSelect.Visible = False : Label94.Visible = False
                Else
                    Label90.Visible = True : MinSpeedSelect.Visible = True : Label94.Visible = True
                End If
                tempSENSORs.Text = "none"
                VoltSENSOR1.Text = "none" : VoltSENSOR2.Text = "none" : rpmSENSOR.Value = 0
                CBpulse1.Checked = False : CBpulse2.Checked = False
                SpeedSensor.Text = "none" : NumberOfAlarmlines.Value = 0
                If showall.Enabled = False Then
                    GBsensors.Visible = False
                    nazaGBsensors.Visible = True : AlarmLinesBox.Visible = False
                End If
                Call ClearAlarmsExtra()
            Else
                NAZAsetup.Visible = False
                If SpeedSensor.Text = "none" Or SpeedSensor.Text = "" Then
                    GBspeedalarms.Visible = False
                    Label90.Visible = True : MinSpeedSelect.Visible = True : Label94.Visible = True
                End If
                ' With ESCtype 0 the current sensor panel layout is left as it is. Any other type
                ' brings back the general sensors and alarm-line groups when showall is disabled.
                If ESCtype <> 0 Then
                    If useNAZA Then
                        If ESCtype <> 11 Then
                            If showall.Enabled = False Then
                                GBsensors.Visible = True
                                ' In a single-line If, both statements after Then belong to the
                                ' condition. Test values therefore keep both Bv4 buttons hidden.
                                If ESCtype <> 99 Then Bv4Abutton.Visible = True : Bv4HelpButton.Visible = True
                                nazaGBsensors.Visible = False : AlarmLinesBox.Visible = True
                            End If
                        Else
                            If showall.Enabled = False Then
                                GBsensors.Visible = True
                                Bv4Abutton.Visible = True : Bv4HelpButton.Visible = True
                                nazaGBsensors.Visible = False : AlarmLinesBox.Visible = True
                            End If
                        End If
                    Else
                        GBsensors.Visible = True : Bv4Abutton.Visible = True
                        Bv4HelpButton.Visible = True
                        AlarmLinesBox.Visible = True
                    End If
                End If
            End If
        End If

        ' These ESC types occupy the port that display box type 10 needs. The box is deselected,
        ' with a sound unless muted, and then a message.
        Select Case ESCtype
            Case 1, 5, 6, 7, 8, 9, 10, 12, 13, 14, 15, 40, 50, 120
                If BOXtype = 10 Then
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If language = "DE" Then
                        MsgBox("Der gewählte ESC okkupiert den durch die Displaybox benötigten Port." + vbLf + "Box abgewählt.")
                    Else
                        MsgBox("The selected ESC occupies the port needed by the display box." + vbLf + "Box deselected")
                    End If
                    Displaybox.Text = "none"
                End If
        End Select

        ' Pins are checked only after every change made above, including any reset of the
        ' telemetry or display box selections.
        Call CheckPins()

        ' The ESC tooltip is written by several checks in a row, and the last one that matches
        ' wins.
        If ESCtype = 11 Then
            If language = "DE" Then
                toolTip1.SetToolTip(ESC, "DJI NAZA-M V2 und kompatible Geräte. S32 fungiert als Spion auf dem NAZA CANbus" + vbLf + "Logging: Eine andere Gerätebeschreibungsdatei für LogView ist zu verwenden!")
            Else
                toolTip1.SetToolTip(ESC, "DJI NAZA-M V2 and compatible devices. S32 acts as a spy on the NAZA CANbus" + vbLf + "Logging: A different device description file for LogView is to be used!")
            End If
        End If

        If ESCtype = 2 Then
            If language = "DE" Then
                ' KTtype picks the text for the Kontronik ESCs that share ESCtype 2. It only ever
                ' holds 0 to 4 after the mapping, so one of these cases always applies.
                Select Case KTtype
                    Case 0
                        toolTip1.SetToolTip(ESC, "Kontronik KOSMIK:" + vbLf + "S32 muss vor dem Starten des ESC an diesen angeschlossen sein! (Powerup)" + vbLf +
                                            "ESC Firmware muss 4.10 oder höher sein" + vbLf +
                                            "ESC Setup: Pole=2 Untersetzung=1:1")
                    Case 1
                        toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro (KT): ""Kontronik TelMe"" ESC Datenprotokoll" + vbLf +
                                            "ESC Firmware muss 1.11 oder höher sein" + vbLf +
                                            "ESC Setup: Pole=2 Untersetzung=1:1")
                    Case 2
                        toolTip1.SetToolTip(ESC, "Kontronik KOSMIK (KT): ""Kontronik TelMe"" ESC Datenprotokoll" + vbLf +
                                            "ESC Firmware muss 4.11 oder höher sein" + vbLf +
                                            "ESC Setup: Pole=2 Untersetzung=1:1")
                    Case 3
                        toolTip1.SetToolTip(ESC, "Kontronik KOLIBRI: ""Kontronik TelMe"" ESC Datenprotokoll" + vbLf +
                                            "ESC Setup: Pole=2 Untersetzung=1:1")
                    Case 4
                        toolTip1.SetToolTip(ESC, "Kontronik KONTROL-X: ""Kontronik TelMe"" ESC Datenprotokoll" + vbLf +
                                            "ESC Setup: Pole=2 Untersetzung=1:1")
                End Select
            Else
                Select Case KTtype
                    Case 0
                        toolTip1.SetToolTip(ESC, "Kontronik KOSMIK:" + vbLf + "S32 must be connected to the ESC before it starts! (powerup)" + vbLf +
                                            "ESC firmware needs to be 4.10 or higher" + vbLf +
                                            "ESC setup: poles=2 ratio=1:1")
                    Case 1
                        toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro (KT): ""Kontronik TelMe"" ESC data protocol" + vbLf +
                                            "ESC firmware needs to be 1.11 or higher" + vbLf +
                                            "ESC setup: poles=2 ratio=1:1")
                    Case 2
                        toolTip1.SetToolTip(ESC, "Kontronik KOSMIK (KT): ""Kontronik TelMe"" ESC data protocol" + vbLf +
                                            "ESC firmware needs to be 4.11 or higher" + vbLf +
                                            "ESC setup: poles=2 ratio=1:1")
                    Case 3
                        toolTip1.SetToolTip(ESC, "Kontronik KOLIBRI: ""Kontronik TelMe"" ESC data protocol" + vbLf +
                                            "ESC setup: poles=2 ratio=1:1")
                    Case 4
                        toolTip1.SetToolTip(ESC, "Kontronik KONTROL-X: ""Kontronik TelMe"" ESC data protocol" + vbLf +
                                            "ESC setup: poles=2 ratio=1:1")
                End Select
            End If
        End If

        If ESCtype = 3 Then
            If language = "DE" Then
                toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro:" + vbLf + "S32 muss vor dem Starten des ESC an diesen angeschlossen sein! (Powerup)" + vbLf +
                                          "ESC Firmware muss 1.10 oder höher sein" + vbLf +
                                          "ESC Setup: Pole=2 Untersetzung=1:1")
            Else
                toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro:" + vbLf + "S32 must be connected to the ESC before it starts! (powerup)" + vbLf +
                                          "ESC firmware needs to be 1.10 or higher" + vbLf +
                                          "ESC setup: poles=2 ratio=1:1")
            End If
        End If

        If ESCtype = 4 Then
            If language = "DE" Then
                toolTip1.SetToolTip(ESC, "Castle Creations ICE/EDGE:" + vbLf + "Sie benötigen ein spezielles ""Y"" Kabel, um Gas Input vom Empfänger o.FBL" + vbLf +
                                    "und Gas Output zum ESC über 2 Pins desselben Ports von S32 zu führen!")
            Else
                toolTip1.SetToolTip(ESC, "Castle Creations ICE/EDGE:" + vbLf + "You need a special ""Y"" harness to carry throttle pulse from receiver or FBL" + vbLf +
                                    "and throttle output to the ESC via 2 pins of the same port of S32!")
            End If
        End If
        ' Every type except 2, 3, 4 and 11 gets the generic sensor hint. For test values (99) the
        ' check below then replaces it.
        If ESCtype <> 2 And ESCtype <> 3 And ESCtype <> 4 And ESCtype <> 11 Then
            If language = "DE" Then toolTip1.SetToolTip(ESC, "Wählen Sie den zu nutzenden virtuellen Sensor: ESC oder FC") Else toolTip1.SetToolTip(ESC, "Select the virtual sensor to use: ESC or FC")
        End If
        If ESCtype = 99 Then
            If language = "DE" Then
                toolTip1.SetToolTip(ESC, "Das ist kein ESC. Es generiert Test-Werte, die sich alle 2 Sekunden ändern.")
            Else
                toolTip1.SetToolTip(ESC, "This is no ESC. It generates test values changing every 2 seconds.")
            End If
        End If

        ' The C200 tooltip is set on every call, whatever ESC is chosen. Any language other than
        ' "EN" gets German here, while the checks above that test for "DE" show English for
        ' anything other than "DE".
        If language = "EN" Then
            toolTip1.SetToolTip(C200button, "Independent current sensor useable with a main sensor (ESC, FC) w/o own sensor, or in place of it, or standalone w/o main sensor." + vbLf +
                                        "C200 is a Hall core current sensor from HiTec." + vbLf +
                                        "Slide the ring over the <+>input line of the ESC. Where the arrow points, no matter." + vbLf +
                                        "Always have the ring in the same position and orientation to work with ""ImotShunt""." + vbLf + vbLf +
                                        "There will always be external stray fields which cause a certain offset." + vbLf +
                                        "Even the earth's magnetic field has some influence." + vbLf +
                                        "Therefore, the C200 should be in a fixed position in the model before ""calibrating"" with ImotShunt." + vbLf +
                                        "Fix the sensor as perpendicular to the conductor as possible." + vbLf +
                                        "(The Hall core has a temperature coefficient that can not be compensated.)" + vbLf + vbLf +
                                        "Startup: S32 calibrates about 6..7 seconds after its power-up. ""Zeroing"" itself needs 1 second." + vbLf +
                                        "Therefore, do not spoolup before 10 seconds after power-up have passed!" + vbLf + "Transmitter on before power-up, so that the ESC receives a valid throttle zero pulse!" + vbLf +
                                        "Otherwise the current by endless motor ""beep beep"" may disturb the zeroing.")
        Else
            toolTip1.SetToolTip(C200button, "Eigenständiger Stromsensor, nutzbar mit einem Main Sensor (ESC, FC) ohne eigenen Sensor, oder stattdessen, oder allein ohne Main Sensor." + vbLf +
                                        "C200 ist ein Hall Core Stromsensor von HiTec." + vbLf +
                                        "Schieben Sie den Ring über die <+>Input-Leitung des ESC. Wohin der Pfeil zeigt, ist egal." + vbLf +
                                        "Haben Sie den Ring immer in derselben Position und Orientierung, um mit ""ImotShunt"" arbeiten zu können." + vbLf + vbLf +
                                        "Es werden immer externe Streufelder vorhanden sein, die einen gewissen Offset bewirken." + vbLf +
                                        "Selbst das Erdmagnetfeld hat etwas Einfluß." + vbLf +
                                        "Daher sollte sich der C200 in einer fixen Postion im Modell befinden, bevor man mit ImotShunt ""kalibriert""." + vbLf +
                                        "Fixieren Sie den Sensor möglichst senkrecht orientiert zum Leiter." + vbLf +
                                        "(Der Hall Core hat einen Temperaturkoeffizienten, der nicht kompensiert werden kann.)" + vbLf + vbLf +
                                        "Startup: S32 kalibriert ca. 6..7 Sekunden nach seinem Power-Up. Das ""Nullen"" selbst braucht 1 Sekunde." + vbLf +
                                        "Deshalb nicht Hochlaufen lassen, bevor 10 Sekunden vergingen nach Power-Up!" + vbLf +
                                        "Sender an vor Power-Up, sodass der ESC einen gültigen Gas-Nullimpuls erhält!" + vbLf +
                                        "Sonst könnte der Strom durch endloses Gepiepe mit dem Motor das Nullen stören.")
        End If

    End Sub
End Class
