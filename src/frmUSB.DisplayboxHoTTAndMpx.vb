' Handles the form's display-box, HoTT sensor, logging, pitot-calibration and Multiplex address
' controls, writing each choice into the shared confblock array. A display-box choice is checked
' against the current TELtype and ESCtype and may be reset to "none". The surviving choice becomes
' BOXtype, and it drives the HoTT sensor flags and buttons, the tooltip, the NAZA/ESC hint label
' and the low byte of confblock(23). The five HoTT sensor flags (hESC, hGAM, hEAM, hVARIO, hGPS)
' are only persisted through SaveHoTTsense, so every path that changes them calls it afterwards.
' Multiplex address combos share tmpMPX, oldtmpMPX and MPXslot, and must run in the order: set
' those, CheckMPX, store in MPXaddr, CopyMPX.
Partial Public Class frmUSB
    Inherits Form

    Private Sub S32view_Click(sender As Object, e As EventArgs) Handles S32view.Click
        ' Cycles through five help images on each click, 0→1→2→3→4→0, with HelpMe naming the next
        ' view to show. The four labels are shown only in view 3. A HelpMe value outside 0..4
        ' matches no case, so the click does nothing.
        Select Case HelpMe
            Case 0
                S32view.Image = My.Resources.S32view1
                Label60.Visible = False
                Label61.Visible = False
                Label96.Visible = False
                Label97.Visible = False
                GBs32.Text = "VIEW  1"
                HelpMe = 1
            Case 1
                S32view.Image = My.Resources.S32view2
                Label60.Visible = False
                Label61.Visible = False
                Label96.Visible = False
                Label97.Visible = False
                GBs32.Text = "VIEW  2"
                HelpMe = 2
            Case 2
                S32view.Image = My.Resources.S32view3
                Label60.Visible = True
                Label61.Visible = True
                Label96.Visible = True
                Label97.Visible = True
                GBs32.Text = "VIEW  3 (+ jlog2.6 nomenclature)"
                HelpMe = 3
            Case 3
                S32view.Image = My.Resources.S32view4
                Label60.Visible = False
                Label61.Visible = False
                Label96.Visible = False
                Label97.Visible = False
                GBs32.Text = "VIEW  4"
                HelpMe = 4
            Case 4
                S32view.Image = My.Resources.S32view5
                Label60.Visible = False
                Label61.Visible = False
                Label96.Visible = False
                Label97.Visible = False
                GBs32.Text = "VIEW  5"
                HelpMe = 0
        End Select
    End Sub

    Private Sub Displaybox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Displaybox.SelectedIndexChanged
        ' With ESCtype 60 only "none" or the HoTT SmartBox is allowed, so any other choice is
        ' overwritten before the conflict checks below see it. If the new text matches a list
        ' item, the assignment can raise this event again.
        If ESCtype = 60 Then
            If (Displaybox.Text <> "none") And (Displaybox.Text <> "HoTT SmartBox") Then
                Beep()
                If language = "EN" Then MsgBox("Displaybox forcibly changed to HoTT") Else MsgBox("Displaybox zwanghaft zu HoTT geändert")
                Displaybox.Text = "HoTT SmartBox"
            End If
        End If
        ' JETIinfo is hidden here and turned back on only by the JETIbox case below when no
        ' conflict was found.
        If TELtype <> 2 Then JETIinfo.Visible = False

        Dim occupied As Boolean
        ' First pass: rejects box types whose port is already taken by the chosen telemetry or ESC
        ' by resetting the text to "none". The second Select then reads the possibly reset text,
        ' so a rejected box always ends as BOXtype 0.
        Select Case Displaybox.Text                         ' box type
            Case "SM Unidisplay"
                ' The Unidisplay is refused for TELtype 1, 2, 3, 7, 9 or 14, and also for any ESC
                ' type in the list below. Both checks can fire, which shows two messages.
                If TELtype = 1 Or TELtype = 2 Or TELtype = 3 Or TELtype = 7 Or TELtype = 9 Or TELtype = 14 Then
                    If language = "DE" Then MsgBox("Die gewählte Telemetrie okkupiert den benötigten Port.") Else MsgBox("The selected telemetry occupies the port needed.")
                    Displaybox.Text = "none"
                End If
                If ESCtype = 1 Or ESCtype = 40 Or ESCtype = 41 Or ESCtype = 7 Or ESCtype = 8 Or ESCtype = 13 Or ESCtype = 14 Or ESCtype = 15 _
                  Or ESCtype = 5 Or ESCtype = 6 Or ESCtype = 12 Or ESCtype = 120 Or ESCtype = 10 Or ESCtype = 50 Then
                    If language = "DE" Then MsgBox("Der gewählte ESC okkupiert den benötigten Port.") Else MsgBox("The selected ESC occupies the port needed.")
                    Displaybox.Text = "none"
                End If
            Case "JETIbox"
                ' occupied records whether either telemetry check rejected the JETIbox, so
                ' JETIinfo is only shown for an accepted box.
                occupied = False
                If TELtype = 2 Then
                    occupied = True
                    If language = "DE" Then MsgBox("Telemetrie ist bereits JETI. Schließen Sie die Box dort an.") Else MsgBox("Telemetry is JETI already. Connect the box there.")
                    Displaybox.Text = "none"
                End If
                If TELtype = 1 Or TELtype = 3 Or TELtype = 7 Or TELtype = 9 Or TELtype = 14 Then
                    occupied = True
                    If language = "DE" Then MsgBox("Die gewählte Telemetrie okkupiert den benötigten Port.") Else MsgBox("The selected telemetry occupies the port needed.")
                    Displaybox.Text = "none"
                End If
                If Not occupied Then JETIinfo.Visible = True
            Case "HoTT SmartBox"
                ' HoTT telemetry (TELtype 3) already offers a HoTT port, so the separate SmartBox
                ' setting is cleared and the user is told the box goes on the telemetry line, in
                ' text mode only.
                If TELtype = 3 Then
                    If language = "DE" Then MsgBox("Telemetrie ist bereits HoTT. Schließen Sie die Box dort an." + vbLf + "Achtung! S32 ist in diesem Falle kein ""HoTT Tx Modul"" -> nur Textmode, kein Binärmode (pseudo-grafische Displays)!") Else MsgBox("Telemetry is HoTT already. Connect the box there." + vbLf + "Attention! In this case S32 is not a ""HoTT Tx Module -> text mode only, no binary mode (pseudo-graphical displays)!")
                    Displaybox.Text = "none"
                End If
                If TELtype = 1 Or TELtype = 2 Or TELtype = 7 Or TELtype = 9 Or TELtype = 14 Then
                    If language = "DE" Then MsgBox("Die gewählte Telemetrie okkupiert den benötigten Port.") Else MsgBox("The selected telemetry occupies the port needed.")
                    Displaybox.Text = "none"
                End If
        End Select

        ' Second pass maps the final text to BOXtype: Unidisplay 10, JETIbox 2, HoTT SmartBox 3,
        ' anything else 0. For TELtype 5, SPEKdisplayINFO is hidden only for the JETI and HoTT
        ' boxes.
        Select Case Displaybox.Text                         ' box type
            Case "SM Unidisplay"
                BOXtype = 10
                If TELtype = 5 Then SPEKdisplayINFO.Visible = True
            Case "JETIbox"
                BOXtype = 2
                If TELtype = 5 Then SPEKdisplayINFO.Visible = False
            Case "HoTT SmartBox"
                BOXtype = 3
                If TELtype = 5 Then SPEKdisplayINFO.Visible = False
            Case "none"
                BOXtype = 0
                If TELtype = 5 Then SPEKdisplayINFO.Visible = True
                ' Without a box and without HoTT telemetry, no HoTT sensor can be emulated, so all
                ' five flags are cleared. With TELtype 3 the flags are left as the user set them.
                If TELtype <> 3 Then
                    hESC = False
                    hGAM = False
                    hEAM = False
                    hVARIO = False
                    hGPS = False
                End If
            Case Else
                BOXtype = 0
                If TELtype = 5 Then SPEKdisplayINFO.Visible = True
                If TELtype <> 3 Then
                    hESC = False
                    hGAM = False
                    hEAM = False
                    hVARIO = False
                    hGPS = False
                End If
        End Select

        If ESCtype = 11 Then JETIEXconf.Visible = False

        ' A HoTT SmartBox forces all five sensors on and persists them at once. The buttons are
        ' disabled, so the user cannot toggle them while the box is selected. GAM is marked "GAMm"
        ' in a lighter green than the others. With TELtype 4 the buttons stay hidden even though
        ' the flags are set.
        If BOXtype = 3 Then
            hESC = True
            hGAM = True
            hEAM = True
            hVARIO = True
            hGPS = True
            SaveHoTTsense()
            hottESC.BackColor = Color.DarkGreen
            hottESC.Enabled = False
            hottGAM.BackColor = Color.LawnGreen
            hottGAM.Text = "GAMm"
            hottGAM.Enabled = False
            hottEAM.BackColor = Color.DarkGreen
            hottEAM.Enabled = False
            hottVARIO.BackColor = Color.DarkGreen
            hottVARIO.Enabled = False
            hottGPS.BackColor = Color.DarkGreen
            hottGPS.Enabled = False

            If TELtype <> 4 Then
                hottESC.Visible = True
                hottGAM.Visible = True
                hottEAM.Visible = True
                hottVARIO.Visible = True
                hottGPS.Visible = True
            Else
                hottESC.Visible = False
                hottGAM.Visible = False
                hottEAM.Visible = False
                hottVARIO.Visible = False
                hottGPS.Visible = False
            End If

        ElseIf TELtype <> 3 Then
            hESC = False
            hGAM = False
            hEAM = False
            hVARIO = False
            hGPS = False
            SaveHoTTsense()
            hottESC.Visible = False
            hottESC.Enabled = True
            hottESC.BackColor = Color.LightGray
            hottGAM.Text = "GAM"
            hottGAM.Visible = False
            hottGAM.Enabled = True
            hottGAM.BackColor = Color.LightGray
            hottEAM.Visible = False
            hottEAM.Enabled = True
            hottEAM.BackColor = Color.LightGray
            hottVARIO.Visible = False
            hottVARIO.Enabled = True
            hottVARIO.BackColor = Color.LightGray
            hottGPS.Visible = False
            hottGPS.Enabled = True
            hottGPS.BackColor = Color.LightGray
        End If

        ' The tooltip explains SmartBox binary versus text mode. The TELtype 0 variant also
        ' describes powering the S32 through the box.
        If BOXtype = 3 Then
            If language = "DE" Then
                If TELtype = 0 Then
                    toolTip1.SetToolTip(Me.Displaybox, "S32 versorgt von der Box, - durchgeschleift: Versorgungsspannung --> Box-linkerport, Box-rechterport --> S32" + vbLf + vbLf +
                                     "S32 arbeitet im Textmode, aber auch im binären (pseudo-grafische Displays)." + vbLf +
                                     "Binär: Nur als GAM/GEM!" + vbLf +
                                     "Das hier verwendete binäre Protokoll ist unterschiedlich zu dem, wenn S32 an HoTT Telemetrie angeschlossen ist:" + vbLf +
                                     "S32 ist ein ""HoTT Tx Modul"", wie er in älteren HoTT-hochgerüsteten Sendern verwendet wurde." + vbLf +
                                     "In dieser Beziehung ist S32 an HoTT SmartBox im Binärmode nicht dasselbe wie S32 an HoTT Telemetrie!" + vbLf + vbLf +
                                     " Mit anderen Worten:" + vbLf +
                                     "  Wenn Setup==SmartBox   /   Verbindung==HoTT Telemetrie" + vbLf +
                                     "     ODER" + vbLf +
                                     "  Setup==HoTT Telemetrie mit GAM   /   Verbindung==SmartBox" + vbLf +
                                     "       --> GAM/GEM arbeitet nur im Text Mode!")
                Else
                    toolTip1.SetToolTip(Me.Displaybox, "S32 arbeitet im Textmode, aber auch im binären (pseudo-grafische Displays)." + vbLf +
                                     "Binär: Nur als GAM/GEM!" + vbLf +
                                     "Das hier verwendete binäre Protokoll ist unterschiedlich zu dem, wenn S32 an HoTT Telemetrie angeschlossen ist:" + vbLf +
                                     "S32 ist ein ""HoTT Tx Modul"", wie er in älteren HoTT-hochgerüsteten Sendern verwendet wurde." + vbLf +
                                     "In dieser Beziehung ist S32 an HoTT SmartBox im Binärmode nicht dasselbe wie S32 an HoTT Telemetrie!" + vbLf + vbLf +
                                     " Mit anderen Worten:" + vbLf +
                                     "  Wenn Setup==SmartBox   /   Verbindung==HoTT Telemetrie" + vbLf +
                                     "     ODER" + vbLf +
                                     "  Setup==HoTT Telemetrie mit GAM   /   Verbindung==SmartBox" + vbLf +
                                     "       --> GAM/GEM arbeitet nur im Text Mode!")
                End If
            Else
                If TELtype = 0 Then
                    toolTip1.SetToolTip(Me.Displaybox, "S32 supplied from box, - passthrough: supply voltage --> box-leftport, box-rightport --> S32" + vbLf + vbLf +
                                     "S32 works in text mode - but in binary mode (pseudo-graphical displays) also." + vbLf +
                                     "Binary: As GAM/GEM only!" + vbLf +
                                     "The binary protocol used here is different from that in case S32 is connected to HoTT telemetry:" + vbLf +
                                     "S32 is a ""HoTT Tx Module"" as was used in older HoTT-upgraded transmitters." + vbLf +
                                     "In this respect S32 in binary mode on a HoTT SmartBox is not the same as S32 on HoTT telemetry!" + vbLf + vbLf +
                                     " In other words:" + vbLf +
                                     "  If Setup==SmartBox   /   Connection==HoTT telemetry" + vbLf +
                                     "     OR" + vbLf +
                                     "  Setup==HoTT telemetry w/ GAM   /   Connection==SmartBox" + vbLf +
                                     "       -->  GAM/GEM works in text mode only!")
                Else
                    toolTip1.SetToolTip(Me.Displaybox, "S32 works in text mode - but in binary mode (pseudo-graphical displays) also." + vbLf +
                                     "Binary: As GAM/GEM only!" + vbLf +
                                     "The binary protocol used here is different from that in case S32 is connected to HoTT telemetry:" + vbLf +
                                     "S32 is a ""HoTT Tx Module"" as was used in older HoTT-upgraded transmitters." + vbLf +
                                     "In this respect S32 in binary mode on a HoTT SmartBox is not the same as S32 on HoTT telemetry!" + vbLf + vbLf +
                                     " In other words:" + vbLf +
                                     "  If Setup==SmartBox   /   Connection==HoTT telemetry" + vbLf +
                                     "     OR" + vbLf +
                                     "  Setup==HoTT telemetry w/ GAM   /   Connection==SmartBox" + vbLf +
                                     "       -->  GAM/GEM works in text mode only!")
                End If
            End If
        Else
            If language = "DE" Then
                toolTip1.SetToolTip(Me.Displaybox, "Wählen Sie ihre Displaybox" + vbLf +
                                      "== zweite Telemetrie" + vbLf +
                                      "Futaba|FrSky|SPEKTRUM X-Bus  +  JETI|HoTT" + vbLf +
                                      "Unidisplay ist keine Telemetrie.")
            Else
                toolTip1.SetToolTip(Me.Displaybox, "Select your display box" + vbLf +
                                      "== 2nd telemetry" + vbLf +
                                      "Futaba|FrSky|SPEKTRUM X-Bus  +  JETI|HoTT" + vbLf +
                                      "Unidisplay is no telemetry.")
            End If
        End If

        ' Replaces only the low byte of confblock(23) with the box type and keeps the high byte.
        ' For example, 0x0502 (1282) with BOX 3 gives sHi 5 and 5*256+3 = 1283.
        BOX = BOXtype
        Dim sHi As Byte = confblock(23) >> 8
        confblock(23) = (sHi * 256) + (BOX And 255)

        JexShow()   ' check JetiExt

        ' The NAZA/ESC hint label depends on the ESC text. When useNAZA is off, the label is just
        ' shown for HERKULES III or DJI NAZA with whatever text it already holds.
        If useNAZA Then
            If ESC.Text = "DJI NAZA" Then
                ' With a NAZA ESC, only JETI or HoTT telemetry or box combinations pass. An
                ' unsupported telemetry is reset to "none", and a Unidisplay (BOXtype 10) is
                ' always reset. Setting Displaybox.Text here can re-raise this handler with
                ' "none".
                If Not (TELtype = 2 Or TELtype = 3 Or TELtype = 0 Or BOXtype = 2 Or BOXtype = 3 Or (TELtype = 0 And BOXtype = 0)) Or BOXtype = 10 Then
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
                ' In the NAZA branch the hint label ends hidden in every case.
                NAZAlabel.Visible = False
            Else ' all others, not NAZA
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
                    If language = "EN" Then NAZAlabel.Text = "Special for Graupner/SJ: HoTT telemetry only" + vbLf + "                               -----" + vbLf + "BETA release!" + vbLf + "S32 emulating an 11-byte D type sensor hub" + vbLf + "Connect to PX4 port ""SERIAL 4/5"" (4)" + vbLf + "PX4 setup: SD:\etc\extras.txt ""/dev/ttyS6""" + vbLf + "           or parameter in Mission Planner" + vbLf + "-----" + vbLf + "Neither PX4-special HoTT text mode yet" + vbLf + "nor special logging." Else NAZAlabel.Text = "Special für Graupner/SJ: Nur HoTT Telemetrie" + vbLf + "                               -----" + vbLf + "BETA Release!" + vbLf + "S32 emuliert einen 11-byte D Type Sensorhub" + vbLf + "Verbindung: PX4 Port ""SERIAL 4/5"" (4)" + vbLf + "PX4 Setup: SD:\etc\extras.txt ""/dev/ttyS6""" + vbLf + "           oder Parameter in Mission Planner" + vbLf + "-----" + vbLf + "Z.z. weder PX4-spezieller HoTT Text Mode" + vbLf + "noch spezielles Logging."
                    NAZAlabel.Location = New Point(45, 42)
                Else
                    NAZAlabel.Text = "Noch nicht implementiert in S32!" + vbLf + "                       -----" + vbLf + "    Not yet implemented in S32!"
                    NAZAlabel.Location = New Point(72, 42)
                    If ESC.Text = "HERKULES III" Then NAZAlabel.Visible = True Else NAZAlabel.Visible = False
                End If
            End If
        Else
            If ESC.Text = "HERKULES III" Or ESC.Text = "DJI NAZA" Then NAZAlabel.Visible = True Else NAZAlabel.Visible = False
        End If

        CheckPins()
    End Sub

    Private Sub PitotCalibrator_ValueChanged(sender As Object, e As EventArgs) Handles PitotCalibrator.ValueChanged
        Dim intPCAL As Int32
        intPCAL = PitotCalibrator.Value
        ' Stores the calibration as 16-bit sign-magnitude: bits 0..14 hold the absolute value and
        ' bit 15 marks a negative value. For example, -5 becomes 5 + 32768 = 32773. A magnitude
        ' above 32767 is cut by the mask, so 40000 keeps 7232.
        If PitotCalibrator.Value >= 0 Then
            PCAL = CUInt(PitotCalibrator.Value) And 32767UL
        Else
            PCAL = CUInt(-PitotCalibrator.Value) And 32767UL
            PCAL += 32768
        End If
        confblock(24) = PCAL
    End Sub

    Private Sub Lreset_Click(sender As Object, e As EventArgs) Handles Lreset.Click
        ' Toggles the log-reset option. The button colour mirrors the flag, and confblock(92)
        ' holds 1 for on and 0 for off.
        If LogReset Then
            LogReset = False
            Lreset.BackColor = Color.LightGray
            confblock(92) = 0
        Else
            LogReset = True
            Lreset.BackColor = Color.LawnGreen
            confblock(92) = 1
        End If
    End Sub

    Private Sub LS_Click(sender As Object, e As EventArgs) Handles LS.Click
        ' Log-stop is bit 0 of confblock(11). The mask 14 keeps bits 1..3 and clears bit 0 and any
        ' higher bits. For example, 3 with log-stop turned off gives 3 And 14 = 2, keeping the
        ' eRPM bit.
        If Lstop Then
            Lstop = False
            LS.BackColor = Color.LightGray
            confblock(11) = confblock(11) And 14
        Else
            Lstop = True
            LS.BackColor = Color.LawnGreen
            confblock(11) = (confblock(11) And 14) Or 1
        End If
    End Sub

    Private Sub eRPMaffecting_Click(sender As Object, e As EventArgs) Handles eRPMaffecting.Click
        ' eRPM-affecting is bit 1 of confblock(11). The mask 13 keeps bits 0, 2 and 3, so the
        ' log-stop bit survives.
        If ERA Then
            ERA = False
            eRPMaffecting.BackColor = Color.LightGray
            confblock(11) = confblock(11) And 13
        Else
            ERA = True
            eRPMaffecting.BackColor = Color.LawnGreen
            confblock(11) = (confblock(11) And 13) Or 2
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds confblock(56) from the five sensor flags as bits 0..4 (ESC 1, GAM 2, EAM 4, VARIO
    ''' 8, GPS 16). Bits 6 and 7 are preserved and bit 5 is cleared. For example, 200 with ESC and
    ''' GPS on gives 192+1+16 = 209.
    ''' </summary>
    Private Sub SaveHoTTsense()
        Dim hTMP As UShort
        hTMP = confblock(56) And 192
        If hESC Then hTMP += 1
        If hGAM Then hTMP += 2
        If hEAM Then hTMP += 4
        If hVARIO Then hTMP += 8
        If hGPS Then hTMP += 16

        confblock(56) = hTMP And 255
    End Sub

    Private Sub hottESC_Click(sender As Object, e As EventArgs) Handles hottESC.Click
        ' Each sensor button toggles its flag, shows green for on and grey for off, then persists
        ' all flags. While a SmartBox is selected the buttons are disabled, so these clicks do not
        ' occur.
        If Not hESC Then
            hESC = True
            hottESC.BackColor = Color.LawnGreen
        Else
            hESC = False
            hottESC.BackColor = Color.LightGray
        End If
        SaveHoTTsense()
    End Sub

    Private Sub hottGAM_Click(sender As Object, e As EventArgs) Handles hottGAM.Click
        If Not hGAM Then
            hGAM = True
            hottGAM.BackColor = Color.LawnGreen
        Else
            hGAM = False
            hottGAM.BackColor = Color.LightGray
        End If
        SaveHoTTsense()
    End Sub

    Private Sub hottEAM_Click(sender As Object, e As EventArgs) Handles hottEAM.Click
        If Not hEAM Then
            hEAM = True
            hottEAM.BackColor = Color.LawnGreen
        Else
            hEAM = False
            hottEAM.BackColor = Color.LightGray
        End If
        SaveHoTTsense()
    End Sub

    Private Sub hottVARIO_Click(sender As Object, e As EventArgs) Handles hottVARIO.Click
        If Not hVARIO Then
            hVARIO = True
            hottVARIO.BackColor = Color.LawnGreen
            ' The vario warning appears only when turning the sensor on, and not with a SmartBox
            ' or with ESCtype 11 or 60.
            If Not BOXtype = 3 And Not ESCtype = 11 And Not ESCtype = 60 Then If language = "DE" Then MsgBox("S32 hat keine Vario-Funktionalität. Verwenden Sie den Sensor nicht, wenn Sie ein echtes Vario parallel auf dem Bus betreiben!") Else MsgBox("S32 has no vario functionality. Do Not use this sensor if you have a real vario in parallel on bus!")
        Else
            hVARIO = False
            hottVARIO.BackColor = Color.LightGray
        End If
        SaveHoTTsense()
    End Sub

    Private Sub hottGPS_Click(sender As Object, e As EventArgs) Handles hottGPS.Click
        If Not hGPS Then
            hGPS = True
            hottGPS.BackColor = Color.LawnGreen
        Else
            hGPS = False
            hottGPS.BackColor = Color.LightGray
        End If
        SaveHoTTsense()
    End Sub

    ''' <summary>
    ''' Validates tmpMPX, the address proposed for slot MPXslot, against oldtmpMPX. It reverts
    ''' tmpMPX to the old value instead of returning a result, and the caller then stores whatever
    ''' tmpMPX holds. Outside Multiplex telemetry every change is reverted.
    ''' </summary>
    Private Sub CheckMPX()
        Dim occupied As Boolean
        If TELtype <> 1 Then tmpMPX = oldtmpMPX : Exit Sub       ' not Multiplex
        occupied = False
        ' The warning fires for 0, or for 1 when the old address was above 1. Address 1 is then
        ' accepted; only 0 is reverted.
        If (tmpMPX = 0 Or (tmpMPX = 1 And oldtmpMPX > 1)) Then If language = "DE" Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet! Adresse 0 wird abgelehnt.") Else MsgBox("Adresses 0 And 1 often used by the receiver! Address 0 will be rejected.")
        If tmpMPX = 0 Then tmpMPX = oldtmpMPX : Exit Sub                                                       ' keine Änderung
        For num As Integer = 0 To 15
            ' Compares against the other 15 slots only. Value 16 means "-" (unassigned) and is
            ' exempt, so any number of slots can be unassigned. One message appears per clash,
            ' then the whole change is reverted.
            If Not num = MPXslot And Not tmpMPX = 16 Then
                If tmpMPX = MPXaddr(num) Then
                    If language = "DE" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!") Else MsgBox("Sensor addresses have to be unique. Chose another address!")
                    occupied = True
                End If
            End If
        Next
        If occupied Then tmpMPX = oldtmpMPX : Exit Sub                                                       ' keine Änderung
    End Sub

    ''' <summary>
    ''' Writes the low byte of all 16 slot addresses into myMPXaddr and confblock(31) through
    ''' confblock(46), so a change in one slot rewrites the whole range. Nothing is written outside
    ''' Multiplex telemetry.
    ''' </summary>
    Private Sub CopyMPX()
        If TELtype <> 1 Then Exit Sub       ' not Multiplex
        For num As Integer = 0 To 15
            myMPXaddr(num) = MPXaddr(num) And 255
            confblock(31 + num) = myMPXaddr(num)
        Next
    End Sub

    Private Sub MPXubat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXubat.SelectedIndexChanged
        ' Remembers the slot's current address for a revert. "-" maps to 16 and any other text
        ' goes through Val. Non-numeric text gives 0, which CheckMPX rejects. The text is then
        ' rewritten from the accepted value, which can raise this event again.
        oldtmpMPX = MPXaddr(0)
        If MPXubat.Text = "-" Then
            tmpMPX = 16
        Else
            tmpMPX = CInt(Val(MPXubat.Text))
        End If
        MPXslot = 0
        CheckMPX()
        MPXaddr(0) = tmpMPX
        If tmpMPX = 16 Then
            MPXubat.Text = "-"
        Else
            MPXubat.Text = tmpMPX.ToString
        End If
        CopyMPX()
    End Sub

    Private Sub MPXimot_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXimot.SelectedIndexChanged
        ' Same flow as MPXubat for slot 1.
        oldtmpMPX = MPXaddr(1)
        If MPXimot.Text = "-" Then
            tmpMPX = 16
        Else
            tmpMPX = CInt(Val(MPXimot.Text))
        End If
        MPXslot = 1
        CheckMPX()
        MPXaddr(1) = tmpMPX
        If tmpMPX = 16 Then
            MPXimot.Text = "-"
        Else
            MPXimot.Text = tmpMPX.ToString
        End If
        CopyMPX()
    End Sub

    Private Sub MPXrpmu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXrpmu.SelectedIndexChanged
        ' Same flow as MPXubat for slot 2.
        oldtmpMPX = MPXaddr(2)
        If MPXrpmu.Text = "-" Then
            tmpMPX = 16
        Else
            tmpMPX = CInt(Val(MPXrpmu.Text))
        End If
        MPXslot = 2
        CheckMPX()
        MPXaddr(2) = tmpMPX
        If tmpMPX = 16 Then
            MPXrpmu.Text = "-"
        Else
            MPXrpmu.Text = tmpMPX.ToString
        End If
        CopyMPX()
    End Sub

    Private Sub MPXtpa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXtpa.SelectedIndexChanged
        ' Same flow as MPXubat for slot 3.
        oldtmpMPX = MPXaddr(3)
        If MPXtpa.Text = "-" Then
            tmpMPX = 16
        Else
            tmpMPX = CInt(Val(MPXtpa.Text))
        End If
        MPXslot = 3
        CheckMPX()
        MPXaddr(3) = tmpMPX
        If tmpMPX = 16 Then
            MPXtpa.Text = "-"
        Else
            MPXtpa.Text = tmpMPX.ToString
        End If
        CopyMPX()
    End Sub

    Private Sub MPXcapa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXcapa.SelectedIndexChanged
        ' Same flow as MPXubat for slot 4.
        oldtmpMPX = MPXaddr(4)
        If MPXcapa.Text = "-" Then
            tmpMPX = 16
        Else
            tmpMPX = CInt(Val(MPXcapa.Text))
        End If
        MPXslot = 4
        CheckMPX()
        MPXaddr(4) = tmpMPX
        If tmpMPX = 16 Then
            MPXcapa.Text = "-"
        Else
            MPXcapa.Text = tmpMPX.ToString
        End If
        CopyMPX()
    End Sub

    Private Sub MPXubec_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXubec.SelectedIndexChanged
        ' Same flow as MPXubat for slot 5.
        oldtmpMPX = MPXaddr(5)
        If MPXubec.Text = "-" Then
            tmpMPX = 16
        Else
            tmpMPX = CInt(Val(MPXubec.Text))
        End If
        MPXslot = 5
        CheckMPX()
        MPXaddr(5) = tmpMPX
        If tmpMPX = 16 Then
            MPXubec.Text = "-"
        Else
            MPXubec.Text = tmpMPX.ToString
        End If
        CopyMPX()
    End Sub

End Class
