' Handles a change of the telemetry protocol selection by turning the chosen text into a numeric
' TELtype, writing it and three protocol bits into the shared confblock array, and showing or
' hiding the matching panels, buttons, labels and tooltips. The handler first clears the info
' panels, sets protocol flags in one Select, and packs them into confblock(12) and confblock(122).
' A second Select then resolves conflicts with the display box (BOXtype) and the C200 sensor,
' which can reset Displaybox.Text or rewrite confblock(12) again. Changing Telemetry.Text inside
' the handler can start a nested run, so ForcedHoTT carries state between the outer and inner
' passes. The reload methods clear a 64-byte TxBuffer and send two one-letter commands, unless
' isBID defers the reload through CONFdelayed.
Imports System.IO.Ports
Imports System.IO
Imports System.Threading

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets the protocol fields in a fixed order: type flags first, then the confblock words, then
    ''' conflict handling, then visibility. The later steps read TELtype, SkyT, JEXbus and MSBv1 as
    ''' the first Select left them. If Telemetry.Text matches no Case string exactly, TELtype,
    ''' JEXbus and MSBv1 keep their previous values and are written back unchanged.
    ''' </summary>
    Private Sub Telemetry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Telemetry.SelectedIndexChanged
        ' When ESCtype is 60, only "none" and the entry whose case sets TELtype 3 are accepted.
        ' Any other choice is overwritten with that entry, after a beep and a message in the
        ' current language.
        If ESCtype = 60 Then
            If Telemetry.Text <> "none" And Telemetry.Text <> "Graupner/SJ HoTTv4" Then
                Beep()
                If language = "EN" Then
                    MsgBox("Telemetry forcibly changed to HoTT")
                Else
                    MsgBox("Telemetrie zwanghaft zu HoTT geändert")
                End If
                ForcedHoTT = True
                Telemetry.Text = "Graupner/SJ HoTTv4"
                ' Telemetry.Text is HoTT from here on, so this pass takes the HoTT case. That case
                ' reads ForcedHoTT to skip the sensor prompt and then clears it, so the flag is
                ' set for the nested pass started by the text change and again for this pass.
                ForcedHoTT = True   'stoppt eine Messagebox, die zwingt, die Sensoren auszuwählen
            End If
        End If
        'Kühe vom Eis holen: Grundzustand: Alle Displays werden auf invisible gesetzt. Möglich, dass welche doch drauf bleiben dürfen
        SPEKdisplayINFO.Visible = False
        SPEKdisplayINFOsrxl.Visible = False
        OpenFormatINFO.Visible = False
        ' SkyT is cleared on every pass so that only the two cases that set it leave bit &H40 of
        ' confblock(122) set further down.
        SkyT = False
        SkyTdisplay.Visible = False
        JETIinfo.Visible = False
        'und jetzt tun. Per Protokoll machen wir wer auf und wer nicht, selektieren und stellen die Bytes auf die erforderlichen werte
        Select Case Telemetry.Text
            Case "Multiplex MSBv2"
                TELtype = 1
                MSBv1 = False
            Case "Multiplex MSBv1"
                TELtype = 1
                MSBv1 = True
            Case "JETI jetibox+EX telemetry"
                TELtype = 2
                JEXbus = False
                JETIinfo.Visible = True
            Case "JETI EX (skytractor)"
                TELtype = 2
                JEXbus = False
                SkyT = True
                SkyTdisplay.Visible = True
                JETIinfo.Visible = True
            Case "JETI EXbus"
                TELtype = 2
                JEXbus = True
                JETIinfo.Visible = True
            Case "JETI EXbus (skytractor)"
                TELtype = 2
                JEXbus = True
                SkyT = True
                SkyTdisplay.Visible = True
                JETIinfo.Visible = True
            Case "Graupner/SJ HoTTv4"
                TELtype = 3
                ' With useNAZA set and ESCtype 11, the sensor set is fixed to hEAM and hGPS only.
                ' All five buttons are disabled so the user cannot change it, and SaveHoTTsense
                ' runs after the flags are set so it sees that fixed set.
                If useNAZA And ESCtype = 11 Then
                    hESC = False
                    hGAM = False
                    hEAM = True
                    hVARIO = False
                    hGPS = True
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
                ' Prompts only when all five sensor flags are off and the pass was not forced. A
                ' forced switch therefore never shows this prompt, even if no sensor is chosen.
                If hESC = False And hGAM = False And hEAM = False And hVARIO = False And hGPS = False Then
                    If ForcedHoTT = False Then
                        If language = "DE" Then
                            MsgBox("Wählen Sie die HoTT Sensortypen, die S32 gegenüber der Telemetrie darstellt, - wenigstens einen!")
                        Else
                            MsgBox("Select the HoTT sensor types S32 Is representing to the telemetry, - at least one!")
                        End If
                    End If
                End If
                ' Cleared unconditionally, so one forced switch suppresses the prompt for just one
                ' pass through this case. It does not suppress it for later user selections.
                ForcedHoTT = False
            Case "FrSky S.Port"
                TELtype = 8
            Case "SPEKTRUM X-Bus"
                TELtype = 5
                ' The X-Bus info panel stays hidden when BOXtype is 2 or 3. For every other
                ' BOXtype, 0 included, it is shown.
                If Not BOXtype = 2 And Not BOXtype = 3 Then
                    SPEKdisplayINFO.Visible = True
                End If
            Case "SPEKTRUM SRXL"
                TELtype = 14
                SPEKdisplayINFOsrxl.Visible = True
                ' The SRXL button and the sysmode control shown here are hidden again further down
                ' whenever TELtype is not 14. Only this case can leave them visible.
                SRXLrrxButton.Visible = True
                If SRXLrrx Then SRXLrrxSysmode.Visible = True
            Case "HiTec"
                TELtype = 6
            Case "JR DMSS"
                TELtype = 7
            Case "Futaba S.Bus2"
                TELtype = 4
                ' These hides are overruled further down anyway. With TELtype 4, the hott buttons
                ' are always set invisible, whatever BOXtype is.
                If BOXtype = 3 Then
                    hottESC.Visible = False
                    hottGAM.Visible = False
                    hottEAM.Visible = False
                    hottVARIO.Visible = False
                    hottGPS.Visible = False
                End If
            Case "OpenFormat Livestream"
                TELtype = 9
                OpenFormatINFO.Visible = True
            Case "none"
                TELtype = 0
        End Select
        ' ESCtype is reloaded from the high byte of the stored word, not kept from before.
        ' Example: confblock(12) = &H0B05 gives (&H0B05 >> 8) And &HFF = 11. With TELtype 3, the
        ' word becomes 11 * 256 + 3 = 2819 (&H0B03).
        ESCtype = (confblock(12) >> 8) And &HFF
        confblock(12) = ESCtype * 256 + TELtype
        'falls nicht SRXL, SRXLrrx Button unsichtbar und SRXL addr unsichtbar
        If Not TELtype = 14 Then
            SRXLrrxButton.Visible = False
            SRXLrrxSysmode.Visible = False
            SPEKdisplayINFOsrxl.Visible = False
        End If

        'jetzt noch die bitvariablen von hier einstellen
        'JEXbus default = false
        Dim ui As UShort
        ' Each protocol bit is stored by masking it out and adding it back when the flag is set.
        ' Example for bit &H4: confblock(122) = &H57 masked with &HFFFB gives &H53, and JEXbus
        ' True restores &H57. The other bits of the word pass through unchanged.
        ui = confblock(122) And &HFFFB
        If JEXbus Then
            confblock(122) = ui + &H4
        Else
            confblock(122) = ui
        End If

        'MSBv1 default false
        ui = confblock(122) And &HFFEF
        ' Same pattern for bit &H10. Example: &H13 masked with &HFFEF gives &H03, and it becomes
        ' &H13 again only when MSBv1 is True.
        If MSBv1 Then
            confblock(122) = ui + &H10
        Else
            confblock(122) = ui
        End If

        'SkyT default false
        ui = confblock(122) And &HFFBF
        ' Same pattern for bit &H40. SkyT was reset at the start, so the bit ends set only for the
        ' two cases that set SkyT.
        If SkyT Then
            confblock(122) = ui + &H40
        Else
            confblock(122) = ui
        End If

        ' Resolves conflicts between the chosen protocol and other settings. Setting
        ' Displaybox.Text to "none" is how the box is deselected. BOXtype itself is not changed in
        ' this method.
        Select Case TELtype
            Case 2
                ' BOXtype 2 gets its own message telling the user to connect the box to the
                ' telemetry. Any other nonzero BOXtype gets the generic port-conflict message.
                ' Both paths deselect the box.
                If BOXtype = 2 Then
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If language = "DE" Then
                        MsgBox("Telemetrie ist JETI. Schließen Sie die JETIbox dort an." + Chr(10) + "Box abgewählt.")
                    Else
                        MsgBox("Telemetry Is JETI. Connect the JETIbox there." + Chr(10) + "Box deselected")
                    End If
                    Displaybox.Text = "none"
                Else
                    'falls etwas okkupiert worden ist, egal was, wird Box abgewählt
                    If BOXtype <> 0 Then
                        If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                        If language = "DE" Then
                            MsgBox("Die gewählte Telemetrie okkupiert den durch die Displaybox benötigten Port." + Chr(10) + "Box abgewählt.")
                        Else
                            MsgBox("The selected telemetry occupies the port needed by the display box." + Chr(10) + "Box deselected.")
                        End If
                        Displaybox.Text = "none"
                    End If
                End If

            Case 3
                ' In the fixed-sensor case the button states set in the first Select are kept.
                ' Otherwise all five buttons are enabled and colored from the current flags:
                ' LawnGreen when on, LightGray when off.
                If useNAZA And ESCtype = 11 Then
                    'kein Handlungsbedarf
                Else 'Ansonsten die standard-Reaktion wie für die anderen Protokolle:
                    hottESC.Enabled = True
                    hottGAM.Enabled = True
                    hottEAM.Enabled = True
                    hottVARIO.Enabled = True
                    hottGPS.Enabled = True
                    If hESC Then
                        hottESC.BackColor = Color.LawnGreen
                    Else
                        hottESC.BackColor = Color.LightGray
                    End If
                    If hGAM Then
                        hottGAM.BackColor = Color.LawnGreen
                    Else
                        hottGAM.BackColor = Color.LightGray
                    End If
                    hottGAM.Text = "GAM"
                    If hEAM Then
                        hottEAM.BackColor = Color.LawnGreen
                    Else
                        hottEAM.BackColor = Color.LightGray
                    End If
                    If hVARIO Then
                        hottVARIO.BackColor = Color.LawnGreen
                    Else
                        hottVARIO.BackColor = Color.LightGray
                    End If
                    If hGPS Then
                        hottGPS.BackColor = Color.LawnGreen
                    Else
                        hottGPS.BackColor = Color.LightGray
                    End If
                End If
                ' With BOXtype 3, all five sensor flags are cleared and saved, except in the
                ' fixed-sensor case. The box is deselected, and the sensor prompt is shown
                ' unconditionally, since the flags are now all off.
                If BOXtype = 3 Then 'Smartbox gewählt
                    If useNAZA And ESCtype = 11 Then
                        'kein Handlungsbedarf
                    Else
                        hESC = False
                        hottESC.BackColor = Color.LightGray
                        hGAM = False
                        hottGAM.BackColor = Color.LightGray
                        hEAM = False
                        hottEAM.BackColor = Color.LightGray
                        hVARIO = False
                        hottVARIO.BackColor = Color.LightGray
                        hGPS = False
                        hottGPS.BackColor = Color.LightGray
                        SaveHoTTsense()
                    End If
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If language = "DE" Then
                        MsgBox("Telemetrie ist HoTT. Schließen Sie die SmartBox dort an." + Chr(10) + "Box abgewählt." + Chr(10) + "SmartBox an HoTT Telemetrie" + Chr(10) +
                        "Achtung! S32 ist in diesem Falle kein ""HoTT Tx Modul"" -> nur Textmode, kein Binärmode (pseudo-grafische Displays)!")
                    Else
                        MsgBox("Telemetry Is HoTT. Connect the SmartBox there." + Chr(10) + "Box deselected" + Chr(10) + "SmartBox on HoTT telemetry" + Chr(10) +
                        "Attention! In this case S32 Is Not a ""HoTT Tx Module -> text mode only, no binary mode (pseudo-graphical displays)!")
                    End If
                    Displaybox.Text = "none"
                    If language = "DE" Then
                        MsgBox("Wählen Sie die HoTT Sensortypen, die S32 gegenüber der Telemetrie darstellt, - wenigstens einen!")
                    Else
                        MsgBox("Select the HoTT sensor types S32 Is representing to the telemetry, - at least one!")
                    End If
                Else
                    'falls etwas okkupiert worden ist, egal was, wird Box abgewählt
                    If BOXtype <> 0 Then
                        hESC = False
                        hottESC.BackColor = Color.LightGray
                        hGAM = False
                        hottGAM.BackColor = Color.LightGray
                        hEAM = False
                        hottEAM.BackColor = Color.LightGray
                        hVARIO = False
                        hottVARIO.BackColor = Color.LightGray
                        hGPS = False
                        hottGPS.BackColor = Color.LightGray
                        SaveHoTTsense()
                        If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                        If language = "DE" Then
                            MsgBox("Die gewählte Telemetrie okkupiert den durch die Displaybox benötigten Port." + Chr(10) + "Box abgewählt.")
                        Else
                            MsgBox("The selected telemetry occupies the port needed by the display box." + Chr(10) + "Box deselected.")
                        End If
                        Displaybox.Text = "none"
                    End If
                End If
            Case 6
                ' Only for ESCtype 8, 13, 15 or 20 with C200 on: the user is warned and the motor
                ' shunt group is hidden. ESCtype 8 is also remapped to 7, so the stored word
                ' becomes 7 * 256 + 6 = 1798 in that case.
                If (ESCtype = 8 Or ESCtype = 13 Or ESCtype = 15 Or ESCtype = 20) And C200 = True Then
                    If language = "DE" Then
                        MsgBox("Die gewählte Telemetrie verhindert das Verwenden des C200." + Chr(10) + "Sensor abgewählt")
                    Else
                        MsgBox("The selected telemetry prevents the use of the C200." + Chr(10) + "Sensor deselected")
                    End If
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If ESCtype = 8 Then ESCtype = 7
                    confblock(12) = ESCtype * 256 + TELtype
                    GBimotshunt.Visible = False
                End If
                ' C200 is switched off for TELtype 6 whatever the ESCtype is, and confblock(26) is
                ' zeroed with it.
                If C200 = True Then
                    C200 = False
                    C200button.BackColor = Color.LightGray
                    confblock(26) = 0
                End If

            ' Types 1 and 7 only conflict with the box. Any nonzero BOXtype triggers deselection.
            Case 1, 7
                If BOXtype <> 0 Then
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If language = "DE" Then
                        MsgBox("Die gewählte Telemetrie okkupiert den durch die Displaybox benötigten Port." + Chr(10) + "Box abgewählt.")
                    Else
                        MsgBox("The selected telemetry occupies the port needed by the display box." + Chr(10) + "Box deselected.")
                    End If
                    Displaybox.Text = "none"
                End If

        End Select
        JexShow()
        ' The first block sets the tooltip for TELtype 4 or the generic text. The second block
        ' then replaces it with the SkyT text for TELtype 2 with SkyT, so the order of the two
        ' blocks matters.
        If TELtype = 4 Then
            If language = "DE" Then
                toolTip1.SetToolTip(Telemetry, "Futaba S.Bus2:  Sie können S32 jederzeit an den Sender anschließen zum Registrieren." + Chr(10) +
                "S32 erkennt das Protokoll und wechselt selbst zwischen operativem Modus und Register-Protokoll." + Chr(10) +
                "Die blaue LED leuchtet, wenn sich S32 im Register Mode befindet." + Chr(10) +
                "Leuchtende rote LED bedeutet, dass niemals alle 6 Sensoren registriert wurden an einem Sender." + Chr(10) +
                "Man kann das Registrieren zu beliebigem Zeitpunkt abbrechen." + Chr(10) +
                "Wenn Sie die Default-Reihenfolge der 6 Sensoren in S32 wünschen, löschen Sie vorher alle im Sender registrierten Sensoren." + Chr(10) +
                "S32T zeigt, ob alle 6 Sensoren jemals registriert wurden, sowie, welche Slot-Zuweisung aktuell besteht." + Chr(10) +
                "Registrierungsdaten sind auch im Setup gespeichert, können daher per USB oder Datei zwischen verschiedenen S32 transferiert werden." + Chr(10) +
                "Display Datenzuweisung: http://docs.example/s32/s32-de/telemetrie-futaba-s-bus2")
            Else
                toolTip1.SetToolTip(Telemetry, "Futaba S.Bus2:  S32 can at any time be connected to the transmitter to register." + Chr(10) +
                "S32 recognizes the protocol and automatically changes between operating mode and register protocol." + Chr(10) +
                "The blue LED lights when S32 is in register mode." + Chr(10) +
                "Bright red LED means that never all 6 sensors have been registered at a transmitter." + Chr(10) +
                "You can cancel the registration process at any time." + Chr(10) +
                "If you want the default order of the 6 sensors in S32, delete any previous registered sensors in the transmitter." + Chr(10) +
                "S32T shows if all 6 sensors were ever registered, and which slot allocation is currently." + Chr(10) +
                "Registry data is stored in the setup, can thus be transferred via USB or file between different S32." + Chr(10) +
                "Display data assignment: http://docs.example/s32/s32-en/telemetry-futaba-s-bus2")
            End If
        Else
            If language = "DE" Then
                toolTip1.SetToolTip(Telemetry, "Wählen Sie Ihre Telemetrie oder OpenFormat LiveStream")
            Else
                toolTip1.SetToolTip(Telemetry, "Select your telemetry or OpenFormat LiveStream")
            End If
        End If
        If TELtype = 2 And SkyT = True Then
            If language = "DE" Then
                toolTip1.SetToolTip(Telemetry, "JETI EX für große Helikopter mit mehreren ESCs, ein S32 pro ESC. Reduzierte Anzahl von Displays wegen des JETI Limits von max. 32." + Chr(10) +
                "http://heli-blog.example/index.php/2016/06/02/update-skytractor")
            Else
                toolTip1.SetToolTip(Telemetry, "JETI EX for large helicopters with several ESCs, one S32 per ESC. Reduced number of displays due to the JETI limit of max 32." + Chr(10) +
                "http://heli-blog.example/index.php/2016/06/02/update-skytractor")
            End If
        ElseIf TELtype <> 4 Then
            If language = "DE" Then
                toolTip1.SetToolTip(Telemetry, "Wählen Sie Ihre Telemetrie oder OpenFormat LiveStream")
            Else
                toolTip1.SetToolTip(Telemetry, "Select your telemetry or OpenFormat LiveStream")
            End If
        End If
        'Text für MSB 1u2
        If TELtype = 1 Then
            'displays bereitstellen
            MPXubat.Visible = True
            ' Each value box here is paired with its caption label, and Label73 stands alone. Both
            ' branches must list the same controls, or one will stay visible or hidden after
            ' switching away from or to TELtype 1.
            Label63.Visible = True
            MPXimot.Visible = True
            Label64.Visible = True
            MPXrpmu.Visible = True
            Label66.Visible = True
            MPXtpa.Visible = True
            Label65.Visible = True
            MPXcapa.Visible = True
            Label70.Visible = True
            MPXubec.Visible = True
            Label69.Visible = True
            Label73.Visible = True
            MPXibec.Visible = True
            Label68.Visible = True
            MPXTHR.Visible = True
            Label80.Visible = True
            MPXPWM.Visible = True
            Label82.Visible = True
            MPXrpmM.Visible = True
            Label81.Visible = True
            MPXerpm.Visible = True
            Label67.Visible = True
            MPXt1.Visible = True
            Label79.Visible = True
            MPXt2.Visible = True
            Label75.Visible = True
            MPXt3.Visible = True
            Label78.Visible = True
            MPXt4.Visible = True
            Label77.Visible = True
            MPXt5.Visible = True
            Label76.Visible = True
        Else
            MPXubat.Visible = False
            Label63.Visible = False
            MPXimot.Visible = False
            Label64.Visible = False
            MPXrpmu.Visible = False
            Label66.Visible = False
            MPXtpa.Visible = False
            Label65.Visible = False
            MPXcapa.Visible = False
            Label70.Visible = False
            MPXubec.Visible = False
            Label69.Visible = False
            Label73.Visible = False
            MPXibec.Visible = False
            Label68.Visible = False
            MPXTHR.Visible = False
            Label80.Visible = False
            MPXPWM.Visible = False
            Label82.Visible = False
            MPXrpmM.Visible = False
            Label81.Visible = False
            MPXerpm.Visible = False
            Label67.Visible = False
            MPXt1.Visible = False
            Label79.Visible = False
            MPXt2.Visible = False
            Label75.Visible = False
            MPXt3.Visible = False
            Label78.Visible = False
            MPXt4.Visible = False
            Label77.Visible = False
            MPXt5.Visible = False
            Label76.Visible = False
        End If
        '------------------------------------------------- TX box on ------------- hott smartbox
        If TELtype = 3 Or (Displaybox.Text = "HoTT SmartBox" And TELtype <> 4) Then
            ' The five sensor buttons show for TELtype 3. They also show when the display box text
            ' is "HoTT SmartBox", unless TELtype is 4, which always hides them.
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
        If TELtype = 4 Then
            ' The manual-assignment button color and SBUSmanESC1 visibility both follow SBUSman,
            ' and are refreshed on each pass with TELtype 4.
            GBFUTsensors.Visible = True
            SBUSmanAssign.Visible = True
            If SBUSman Then
                SBUSmanAssign.BackColor = Color.LawnGreen
            Else
                SBUSmanAssign.BackColor = SystemColors.GradientInactiveCaption
            End If
            If SBUSman Then
                SBUSmanESC1.Visible = True
            Else
                SBUSmanESC1.Visible = False
            End If
        Else
            GBFUTsensors.Visible = False
        End If
        ' With useNAZA set, combinations outside the supported ones are reset with a bilingual
        ' message. Setting Telemetry.Text to "none" can re-enter this handler, which then stores
        ' TELtype 0.
        If useNAZA Then
            If ESC.Text = "DJI NAZA" Then
                ' True when BOXtype is 10, or when TELtype is none of 0, 2 and 3 while BOXtype is
                ' neither 2 nor 3. Example: TELtype 8 with BOXtype 0 gives Not(False) = True, so
                ' the message appears and telemetry falls back to "none".
                If Not (TelType = 2 Or TELtype = 3 Or TELtype = 0 Or BOXtype = 2 Or BOXtype = 3 Or (TELtype = 0 And BOXtype = 0)) Or BOXtype = 10 Then
                    If TELtype <> 0 Then
                        MsgBox("Noch nicht vollständig implementiert in S32!" + Chr(10) +
                           "                              -----" + Chr(10) +
                           "       Not yet fully implemented in S32!" + Chr(10) + Chr(10) +
                           "Gegenwärtiger Status / Current status: Telemetry: nur/only JETI EX/EXbus, HoTT")
                        Telemetry.Text = "none"
                    End If
                    If BOXtype = 10 Then
                        MsgBox("Noch nicht vollständig implementiert in S32!" + Chr(10) +
                           "                              -----" + Chr(10) +
                           "       Not yet fully implemented in S32!" + Chr(10) + Chr(10) +
                           "Gegenwärtiger Status / Current status: Box: nur/only JETI, HoTT")
                        Displaybox.Text = "none"
                    End If
                Else
                    NAZAlabel.Visible = False
                End If
                ' This branch always ends with NAZAlabel hidden, whichever inner path ran.
                NAZAlabel.Visible = False
            Else
                If ESC.Text = "Hobbywing Platinum v3" Then
                    NAZAlabel.Visible = True
                    NAZAlabel.Text = "ESC has no own current sensor" + Chr(10) + "ESC hat keinen eigenen Stromsensor"
                    ' Each ESC text gets its own label text and position. The label is reused for
                    ' all these notices.
                    NAZAlabel.Location = New Point(65, 12)
                Else
                    If ESC.Text = "Hobbywing Platinum v4" Then
                        NAZAlabel.Visible = True
                        NAZAlabel.Text = "60A version has no own current sensor" + Chr(10) + "60A Version hat keinen eigenen Stromsensor"
                        NAZAlabel.Location = New Point(80, 12)
                    Else
                        If ESC.Text = "PixHawk PX4" Then
                            NAZAlabel.Visible = True
                            If language = "EN" Then
                                NAZAlabel.Text = "Special for Graupner/SJ: HoTT telemetry only" + Chr(10) +
                                             "                               -----" + Chr(10) +
                                             "BETA release!" + Chr(10) +
                                             "S32 emulating an 11-byte D type sensor hub" + Chr(10) +
                                             "Connect to PX4 port ""SERIAL 4/5"" (4)" + Chr(10) +
                                             "PX4 setup: SD:\etc\extras.txt ""/dev/ttyS6""" + Chr(10) +
                                             "           or parameter in Mission Planner" + Chr(10) +
                                             "-----" + Chr(10) + "Neither PX4-special HoTT text mode yet" + Chr(10) + "nor special logging."
                            Else
                                NAZAlabel.Text = "Special für Graupner/SJ: Nur HoTT Telemetrie" + Chr(10) +
                                             "                               -----" + Chr(10) +
                                             "BETA Release!" + Chr(10) +
                                             "S32 emuliert einen 11-byte D Type Sensorhub" + Chr(10) +
                                             "Verbindung: PX4 Port ""SERIAL 4/5"" (4)" + Chr(10) +
                                             "PX4 Setup: SD:\etc\extras.txt ""/dev/ttyS6""" + Chr(10) +
                                             "           oder Parameter in Mission Planner" + Chr(10) +
                                             "-----" + Chr(10) + "Z.z. weder PX4-spezieller HoTT Text Mode" + Chr(10) + "noch spezielles Logging."
                            End If
                            NAZAlabel.Location = New Point(45, 42)
                        Else
                            ' The generic notice is prepared for every remaining ESC text but is
                            ' only made visible for "HERKULES III".
                            NAZAlabel.Text = "Noch nicht implementiert in S32!" + Chr(10) +
                                             "                       -----" + Chr(10) +
                                             "    Not yet implemented in S32!"
                            NAZAlabel.Location = New Point(72, 42)
                            If ESC.Text = "HERKULES III" Then
                                NAZAlabel.Visible = True
                            Else
                                NAZAlabel.Visible = False
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' Without useNAZA, the label stays visible only for the two ESC texts named here. It
            ' keeps whatever text and position it last received.
            If ESC.Text = "HERKULES III" Or ESC.Text = "DJI NAZA" Then
                NAZAlabel.Visible = True
            Else
                NAZAlabel.Visible = False
            End If
        End If
        ' JETIaltAddr is only hidden here, never shown. It stays visible after this handler only
        ' while TELtype is 2.
        If Not TELtype = 2 Then JETIaltAddr.Visible = False
        CheckPins()
    End Sub
    '-----------------
    Private Sub reload()
        ' When isBID is True, the reload is not sent. CONFdelayed is set to 2 and nothing else
        ' happens. Otherwise CONFrunning is set before reloadDO starts sending.
        If isBID = True Then
            CONFdelayed = 2
        Else
            CONFrunning = True
            reloadDO()
        End If
    End Sub

    Private Sub reloadDO()
        ' FromReload is set before anything is sent, so it is already True when the exchange
        ' begins.
        Dim invasive As Integer = 0
        FromReload = True
        ' The Do...Loop While runs the body before testing, so indices 0 through 63 are zeroed: 64
        ' bytes in all. This keeps the following one-byte commands free of leftover data.
        Do
            TxBuffer(invasive) = 0
            invasive = invasive + 1
        Loop While invasive <= 63
        ' "C" is sent first, then after a 20 ms pause on the calling thread "R" is sent. Both go
        ' from the same cleared buffer, with only byte 0 set.
        TxBuffer(0) = Asc("C")
        Send()
        Thread.Sleep(20)
        TxBuffer(0) = Asc("R")
        Send()
        ' The state counters are reset and readconfrunning is raised after both commands are sent.
        ' Whatever reads these fields sees a fresh start once the reload is under way.
        started = False
        running = False
        timectr = 0
        fertsch = 0
        readconfrunning = True
    End Sub


End Class
