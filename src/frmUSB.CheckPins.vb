' Works out which telemetry connector pins stay free after the ESC, receiver-telemetry and box
' choices, then places each optional sensor on a free pin and records the result both in the port
' radio buttons and labels and in confblock configuration words. Five flags track occupied signal
' pins (Osig and Ocentre on the OPT cable, Csig, Jsig and Ssig on COM, JIVE and SBUS), while
' noOPT, noCOM, noJIVE and noSBUS mark whole ports that cannot be used; every sensor block reads
' and sets these shared flags, so the order of the blocks is their priority. Sensors are handled
' as speed, temperature, rpm, alarm lines, voltage, pulse and the R2bufferv4 alarm line, most of
' them trying pins 1 (OPT signal), 2 (OPT centre), 3 (COM), 4 (JIVE) and 5 (SBUS) in turn, and a
' sensor that finds no pin gets a sound, a German or English message box and is switched off
' through its control. After placement the method decides which pin brings in supply voltage, then
' hands the final flags to CheckAclear and JexShow.
Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: its inputs are form fields such as ESCtype, TELtype,
    ''' BOXtype, SRXLrrx and the sensor selections, and its results are the pin flags, the
    ''' per-sensor pin numbers (Aline1Pin, volt1Pin, pulse1Pin, Bv4Pin and the like), the
    ''' radio-button and label states, and the confblock words 22, 26, 109, 110, 114, 115, 116 and
    ''' 117, plus word 4 when Bv4Final is set.
    ''' </summary>
    Private Sub CheckPins()

        ' The pin flags and mPossiblePlus1 are not reset anywhere in this method: below it only
        ' ever sets the flags to True and lowers mPossiblePlus1, so whatever state they hold after
        ' these three calls is the starting point for every test that follows.
        ClearUtilization()
        ESCutilization()
        TELutilization()

        'ESC–autoassignments
        If ESCtype = 4 Or TELtype = 6 Or TELtype = 14 And SRXLrrx _
            And ESCtype <> 4 And ESCtype <> 2 And ESCtype <> 3 And ESCtype <> 0 Then
            ' The condition groups as ESCtype = 4, or TELtype = 6, or the whole chain TELtype 14
            ' with SRXLrrx and an ESCtype other than 0, 2, 3 and 4, because And binds before Or.
            ' Example: ESCtype 7 with TELtype 14 and SRXLrrx enters; ESCtype 3 with the same
            ' telemetry does not, and loses JIVE further down instead. Entering makes the OPT port
            ' unusable for later doors and marks its signal wire taken.
            noOPT = True
            Osig = True
            ' The centre wire escapes only through the third alternative: TELtype 14 with SRXLrrx
            ' and a non-4 ESC leaves Ocentre as it was, while ESCtype 4 or TELtype 6 also mark the
            ' centre taken. Example: ESCtype 7, TELtype 14, SRXLrrx set gives Osig True and
            ' Ocentre unchanged; ESCtype 7 with TELtype 6 gives both True.
            If Not (TELtype = 14 And SRXLrrx And ESCtype <> 4) Then Ocentre = True
        End If
        ' Only for ESCtype 4 paired with TELtype 6 does this ESC block also give up COM; the same
        ' pair is tested again in the supply section at the end, where the SBUS centre pin becomes
        ' a supply input instead of a 3.3V output.
        If ESCtype = 4 And TELtype = 6 Then
            noOPT = True
            Osig = True
            Ocentre = True
            noCOM = True
            Csig = True
        End If

        'TELautoassignments
        If TELtype = 1 Or TELtype = 2 Or TELtype = 3 Or TELtype = 7 Or TELtype = 9 Or TELtype = 14 Then
            ' These telemetry types occupy the COM port, so no COM door is offered later. TELtype
            ' 14 appears here as well as in the OPT and JIVE rules, so with SRXLrrx it blocks COM
            ' plus OPT, JIVE or both depending on ESCtype.
            noCOM = True
            Csig = True
        End If
        If (ESCtype >= 5 And ESCtype <= 15) _
             Or ESCtype = 40 Or ESCtype = 41 Or ESCtype = 50 Or ESCtype = 60 _
         Or ((TELtype = 14 And SRXLrrx) And (ESCtype = 4 Or ESCtype = 2 Or ESCtype = 3 Or ESCtype = 0)) Then
            ' JIVE is lost for ESC types 5 to 15, 40, 41, 50 and 60, and for TELtype 14 with
            ' SRXLrrx when ESCtype is 0, 2, 3 or 4, which are exactly the ESC types excluded from
            ' the TELtype 14 clause of the OPT rule above. ESCtype 4 with TELtype 14 and SRXLrrx
            ' therefore loses both OPT and JIVE.
            noJIVE = True
            Jsig = True
        End If
        If TELtype = 4 Or TELtype = 8 Then
            ' Only the telemetry choice can take SBUS in these auto-assignments; no ESC type
            ' blocks it here, so with other TEL types SBUS is the port most often left for the
            ' last door.
            noSBUS = True
            Ssig = True
        End If

        'Sensor-Assignments
        moveables = 0
        'count those requiring signal wire but which could be anywhere
        If Aline >= 1 Then moveables += 1
        ' moveables is zeroed just above, so it counts only this call's selections; an alarm-line
        ' count of 2 passes both tests and adds 2, so with every option on moveables reaches 10.
        If Aline >= 2 Then moveables += 1
        ' Any nonzero Tsensor counts once, whether it requests the analog (99) or the digital
        ' (199) sensor.
        If Tsensor <> 0 Then moveables += 1
        If PPR <> 0 Then moveables += 1
        ' voltDiv and voltDiv2 count for any nonzero value, including the CVS16 codes 193 and 194
        ' that are routed to C1 and C2 near the end instead of to a connector pin.
        If voltDiv <> 0 Then moveables += 1
        If voltDiv2 <> 0 Then moveables += 1
        If Pulse1ON Then moveables += 1
        If Pulse2ON Then moveables += 1
        ' GPS counts as a moveable here although no door in this method places it; CheckGPS is
        ' called after the rpm block.
        If GPS <> 0 Then moveables += 1
        ' The count is compared with mPossiblePlus1 only by the temperature and rpm blocks, where
        ' it decides whether one sensor may take both OPT wires.
        If Bv4A Then moveables += 1

        'count remaining pins (not for OPT if not available on OPT options)
        If noOPT = True Then mPossiblePlus1 -= 2 'Pin1 (signal wire) and/or GND OPT cable not available (OPT only–ESCs, assignable only via C3in & SBUSin)
        If noCOM = True Then mPossiblePlus1 -= 1 'Pin3 where COM-connected speedsensors plug in not available
        If noJIVE = True Then mPossiblePlus1 -= 1 'Pin4 where JIVE-connected speedsensors plug in not available
        If noSBUS = True Then mPossiblePlus1 -= 1 'Pin5 where SBUS-connected speedsensors plug in not available

        'SPEED-Sensor
        Bv4Pin = 0
        ' disablePitot defers the pitot deselection: the speed-sensor label is changed only after
        ' the rpm block and just before CheckGPS, so the failure branches below only record the
        ' decision and claim no pins.
        Dim disablePitot As Boolean = False

        ' Both speed sensors here use only the OPT cable. When the OPT is usable, C200 is placed
        ' first and claims all three OPT wires with supply on the centre, so a pitot selected
        ' together with it always ends in the no-free-port branch.
        If noOPT = False Then '(OPT only speed-sensors can be assigned on pin1 (OPT signal wire) resp pin2 (OPT centre wire) resp all 3 pins)
            If C200 Then
                Osig = True
                OsupplyNeeded = True
                Ocentre = True
                OcentrePlus = True
                ' The OPT radio buttons and labels mirror the flags just set: signal, centre
                ' carrying '<+>' supply, and GND are all marked for the C200.
                RB1optSig.Checked = True
                Text1optSig.Text = "C200"
                RB1optCentre.Checked = True
                Text1optCentre.Text = "<+> ->C200"
                RB1optGND.Checked = True
            End If

            If Pitot <> 0 Then '(OPT only speed-sensors can be assigned on pin1 (OPT signal wire) resp pin2 (OPT centre wire) resp all 3 pins)
                ' The pitot needs the signal wire and an untouched centre: any of Osig, Ocentre or
                ' OcentrePlus already set sends it to the failure branch, even for the pitot13,
                ' pitot15, pitot23 and pitot25 variants that would take only the signal wire.
                If Not Osig And Not Ocentre And Not OcentrePlus Then
                    Osig = True
                    ' Only pitot1 and pitot2 draw supply from the OPT centre wire; the 3.3V and 5V
                    ' variants leave Ocentre free and only write an explanatory centre label.
                    If Pitot = pitot1 Or Pitot = pitot2 Then
                        OsupplyNeeded = True
                        Ocentre = True
                        OcentrePlus = True
                    End If
                    If Pitot = pitot13 Or Pitot = pitot23 Then Text1optCentre.Text = "(P4ctr 3.3V ->sensor)"
                    If Pitot = pitot15 Or Pitot = pitot25 Then Text1optCentre.Text = "(ext 5.0V ->sensor)"
                    RB1optSig.Checked = True
                    ' The label names the model by group: pitot1, pitot13 and pitot15 share one
                    ' model number, pitot2, pitot23 and pitot25 the other.
                    If Pitot = pitot1 Or Pitot = pitot13 Or Pitot = pitot15 Then Text1optSig.Text = "pitot SM#2560"
                    If Pitot = pitot2 Or Pitot = pitot23 Or Pitot = pitot25 Then Text1optSig.Text = "pitot SM#2565"
                    If Pitot = pitot1 Or Pitot = pitot2 Then
                        RB1optCentre.Checked = True
                        Text1optCentre.Text = "<+> ->sensor"
                    End If
                    RB1optGND.Checked = True
                Else
                    ' The sound plays only when not muted, and the message names the model from
                    ' the same two groups used above; a Pitot value outside all six constants
                    ' shows no message but is still marked for deselection.
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If Pitot = pitot1 Or Pitot = pitot13 Or Pitot = pitot15 Then
                        If language = "DE" Then
                            MsgBox("Speed Sensor Pitot SM#2560:" + vbLf + _
                                   "Kein geeigneter freier Port verfügbar." + vbLf + _
                                   "Sensor abgewählt")
                        Else
                            MsgBox("Speed Sensor Pitot SM#2560:" + vbLf + _
                                   "No suitable free port available." + vbLf + _
                                   "Sensor deselected")
                        End If
                    End If
                    If Pitot = pitot2 Or Pitot = pitot23 Or Pitot = pitot25 Then
                        If language = "DE" Then
                            MsgBox("Speed Sensor Pitot SM#2565:" + vbLf + _
                                   "Kein geeigneter freier Port verfügbar." + vbLf + _
                                   "Sensor abgewählt")
                        Else
                            MsgBox("Speed Sensor Pitot SM#2565:" + vbLf + _
                                   "No suitable free port available." + vbLf + _
                                   "Sensor deselected")
                        End If
                    End If
                    disablePitot = True
                End If
            End If

        Else 'Pitot or C200 on JIVE, SBUS or COM or else aren't OPT speedsensors
            ' C200 is undone right here (flag, confblock(26) and button colour), unlike the pitot,
            ' whose deselection waits for disablePitot; no COM, JIVE or SBUS door is tried for
            ' either speed sensor.
            If C200 Then
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("C200 Stromsensor:  " + vbLf + _
                           "Kein geeigneter freier Port verfügbar." + vbLf + _
                           "Sensor abgewählt")
                Else
                    MsgBox("C200 Current Sensor:" + vbLf + _
                           "No suitable free port available." + vbLf + _
                           "Sensor deselected")
                End If
                C200 = False '(can't turn off BOX)
                confblock(26) = 0 'data that is overwritten by unchecked instead of deactivated events
                C200button.BackColor = Color.LightGray
            End If
            If Pitot <> 0 Then
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Speed Sensor Pitot SM#2560/2565:" + vbLf + _
                           "Kein geeigneter freier Port verfügbar." + vbLf + _
                           "Sensor abgewählt")
                Else
                    MsgBox("Speed Sensor Pitot SM#2560/2565:" + vbLf + _
                           "No suitable free port available." + vbLf + _
                           "Sensor deselected")
                End If
                ' Whichever branch sets disablePitot, the pitot claimed no pin flag, so the blocks
                ' below see the OPT wires as the C200 and the auto-assignments left them.
                disablePitot = True
            End If
        End If

        'BOX-Utilization
        BOXutilization()

        'TEMPERATURE–Sensors
        If Tsensor = 99 Then 'analogue active temperature sensor 
            ' Tsens starts at the request code and is replaced by a placement constant when a door
            ' takes the sensor, so every later door tests Tsens = 99 to see whether the sensor is
            ' still unplaced.
            Tsens = Tsensor
            'check if possibility to assign it
            If Osig And Ocentre _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
                Then 'no possible location for active analog temp sensor
                ' All five pins count as gone when both OPT wires are taken and COM, JIVE and SBUS
                ' are each either unusable or already used; the sensor is then announced as
                ' deselected, with a PT1000 or active wording in either language.
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    If usePT1000 = False Then
                        MsgBox("Analog-Aktiver Temperatur Sensor:" + vbLf + _
                               "Kein geeigneter freier Port verfügbar." + vbLf + _
                               "Sensor abgewählt")
                    Else
                        MsgBox("PT1000 Analog-Passiver Temperatur Sensor:" + vbLf + _
                               "Kein geeigneter freier Port verfügbar." + vbLf + _
                               "Sensor abgewählt")
                    End If
                Else
                    If usePT1000 = False Then
                        MsgBox("Analog-Active Temperature Sensor:" + vbLf + _
                               "No suitable free port available." + vbLf + _
                               "Sensor deselected")
                    Else
                        MsgBox("PT1000 Analog-Passive Temperature Sensor:" + vbLf + _
                               "No suitable free port available." + vbLf + _
                               "Sensor deselected")

                    End If
                End If
                ' Only the selector and the T1 alarm group change here; Tsens keeps the request
                ' code it was given above.
                tempSENSORs.Text = "none"
                GBt1alarm.Visible = False
                'check if preferrable PT1000 placement was lost due to another preferred location
                If usePT1000 Then ReassignT1toActive()
            End If

            ' Preferred placement on both OPT wires, with the centre supplying the sensor, is
            ' allowed only while moveables is below mPossiblePlus1 and both wires are free.
            ' Example: 4 moveables against an mPossiblePlus1 of 5 takes both wires; at 5 against 5
            ' the sensor falls through to the signal-wire door, leaving the centre for another
            ' option.
            If moveables < mPossiblePlus1 _
            And Osig = False And Ocentre = False Then 'prefer this sensor to come on the OPT!
                Tsens = tempA1
                Osig = True
                Ocentre = True
                OcentrePlus = True

                RB1optSig.Checked = True
                If usePT1000 = False Then
                    Text1optSig.Text = "analog-active t-sensor"
                    Lhightemp.Visible = False
                Else
                    Text1optSig.Text = "PT1000 t-sensor"
                    ' A PT1000 keeps its PT1000 state on the OPT signal; ReassignT1toPT1000 is
                    ' called on the doors that label it so, while the other doors call
                    ' ReassignT1toActive.
                    ReassignT1toPT1000()
                End If
                GBt1alarm.Visible = True

                RB1optGND.Checked = True
                'in case no PT1000
                If usePT1000 = False Then
                    ' Only an active sensor gets '<+>' on the OPT centre; a PT1000 still holds
                    ' Ocentre and OcentrePlus from the lines above, so bit 0 of confblock(116) is
                    ' set for it as well.
                    RB1optCentre.Checked = True
                    Text1optCentre.Text = "<+> ->sensor"
                End If
            End If
            ' Signal-wire door: the sensor takes only pin 1, and an active sensor is fed instead
            ' from the SBUS centre pin as a 3.3V output, which sets SBplusOUT for the supply
            ' section at the end.
            If Tsens = 99 And Osig = False Then 'alternative: activate signal wire
                Tsens = tempA1
                Osig = True

                RB1optSig.Checked = True
                If usePT1000 = False Then
                    Text1optSig.Text = "analog-active t-sensor"
                    Lhightemp.Visible = False
                Else
                    Text1optSig.Text = "PT1000 t-sensor"
                    ReassignT1toPT1000()
                End If
                GBt1alarm.Visible = True

                RB1optGND.Checked = True
                'in case no PT1000
                If usePT1000 = False Then
                    RB4sbusPlusInOut.Checked = True
                    Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                    Text4sbusPlusInOut.BackColor = Color.LightBlue
                    SBplusOUT = True
                End If
            End If
            ' Centre-wire door: reached only when the signal wire was already taken before this
            ' block, since a free signal wire would have been used by the door above. The label
            ' always reads analog-active, and a PT1000 request is handed to ReassignT1toActive,
            ' because in this block the PT1000 label appears only on the OPT signal and COM doors.
            If Tsens = 99 And Osig = True And Ocentre = False Then 'and if needed door 2
                Tsens = tempA2
                Ocentre = True

                RB1optCentre.Checked = True
                Text1optCentre.Text = "analog-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True

                RB1optGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
                'check if preferrable PT1000 placement was lost due to another preferred location
                If usePT1000 Then ReassignT1toActive()
            End If
            ' COM door: needs the port usable and its signal free; like the OPT signal door it
            ' keeps a PT1000 as PT1000 and supplies an active sensor from the SBUS centre.
            If Tsens = 99 And Osig = True And Ocentre = True _
            And (noCOM = False And Csig = False) Then 'and if needed door 3
                Tsens = tempA3
                Csig = True

                RB3comSig.Checked = True
                If usePT1000 = False Then
                    Text3comSig.Text = "analog-active t-sensor"
                    Lhightemp.Visible = False
                Else
                    Text3comSig.Text = "PT1000 t-sensor"
                    ReassignT1toPT1000()
                End If
                GBt1alarm.Visible = True

                RB3comGND.Checked = True
                'in case no PT1000
                If usePT1000 = False Then
                    RB4sbusPlusInOut.Checked = True
                    Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                    Text4sbusPlusInOut.BackColor = Color.LightBlue
                    SBplusOUT = True
                End If
            End If
            ' And binds tighter than Or. With ESCtype 1, a free JIVE is taken as soon as SBUS is
            ' unavailable or taken, without checking whether OPT or COM is still free. The same
            ' form recurs for every door 4 below.
            If Tsens = 99 And (Osig = True And Ocentre = True And (noCOM Or Csig) And noJIVE = False And Jsig = False _
                                       Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed door 4
                ' A sensor placed on JIVE ends as tempA4, which the Select below stores as 4 in
                ' confblock(109).
                Tsens = tempA4
                Jsig = True

                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "analog-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True

                RB2jiveGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
                'check if preferrable PT1000 placement was lost due to another preferred location
                If usePT1000 Then ReassignT1toActive()
            End If
            ' SBUS signal door, the last resort: every earlier pin must be taken or unusable.
            ' Using SBUS as the signal pin still also switches the SBUS centre to a 3.3V output
            ' for the sensor.
            If Tsens = 99 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
            And noSBUS = False And Ssig = False Then 'and if needed door 5
                Tsens = tempA5
                Ssig = True

                RB4sbusSig.Checked = True
                Text4sbusSig.Text = "analog-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True

                RB4sbusGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
                'check if preferrable PT1000 placement was lost due to another preferred location
                If usePT1000 Then ReassignT1toActive()
            End If
        End If

        ' The digital sensor walks the same doors as the analog one with request code 199 instead
        ' of 99, has no PT1000 variant and shows the T2/T3 alarm group alongside T1.
        If Tsensor = 199 Then 'digital active temperature sensor 
            Tsens = Tsensor
            ' ReassignT1toActive is called before any pin test, whatever usePT1000 holds, whereas
            ' the analog block calls it only on some doors.
            ReassignT1toActive()
            'check if possibility to assign it
            If Osig = True And Ocentre = True _
            And (noCOM = True Or Csig = True) And (noJIVE = True Or Jsig = True) And (noSBUS = True Or Ssig = True) _
                Then 'no possible location for active digital temp sensor
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Digital-Aktiver Temperature Sensor:" + vbLf + _
                           "Kein geeigneter freier Port verfügbar." + vbLf + _
                           "Sensor abgewählt")
                Else
                    MsgBox("Digital-Active Temperature Sensor:" + vbLf + _
                           "No suitable free port available." + vbLf + _
                           "Sensor deselected")
                End If
                tempSENSORs.Text = "none"
                GBt1alarm.Visible = False
                ' On failure the T2/T3 alarm group is hidden as well as T1, since only the digital
                ' sensor shows it.
                GBt2t3alarms.Visible = False
            End If

            ' Same moveables < mPossiblePlus1 rule as for the analog sensor; with no PT1000 case,
            ' the OPT centre always carries '<+>' here.
            If moveables < mPossiblePlus1 _
            And Osig = False And Ocentre = False Then 'prefer this sensor to come on the OPT!
                Tsens = tempD1
                Osig = True
                Ocentre = True
                OcentrePlus = True

                RB1optSig.Checked = True
                Text1optSig.Text = "digital-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True
                GBt2t3alarms.Visible = True

                RB1optGND.Checked = True
                RB1optCentre.Checked = True
                Text1optCentre.Text = "<+> ->sensor"
            End If
            ' Signal-only placement for the digital sensor, fed from the SBUS centre 3.3V output.
            If Tsens = 199 And Osig = False Then 'alternative: activate signal wire
                Tsens = tempD1
                Osig = True

                RB1optSig.Checked = True
                Text1optSig.Text = "digital-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True
                GBt2t3alarms.Visible = True

                RB1optGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
            ' The OPT centre carries the sensor signal here, so OcentrePlus stays as it was and
            ' supply again comes from SBUS.
            If Tsens = 199 And Osig = True And Ocentre = False Then 'and if needed door 2
                Tsens = tempD2
                Ocentre = True

                RB1optCentre.Checked = True
                Text1optCentre.Text = "digital-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True
                GBt2t3alarms.Visible = True

                RB1optGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
            ' COM door for the digital sensor; tempD3 is stored as 8 below.
            If Tsens = 199 And Osig = True And Ocentre = True _
            And (noCOM = False And Csig = False) Then 'and if needed door 3
                Tsens = tempD3
                Csig = True

                RB3comSig.Checked = True
                Text3comSig.Text = "digital-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True
                GBt2t3alarms.Visible = True

                RB3comGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
            If Tsens = 199 And (Osig = True And Ocentre = True And (noCOM Or Csig) And noJIVE = False And Jsig = False _
                                       Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed door 4
                ' A digital sensor on JIVE ends as tempD4, stored as 9 below.
                Tsens = tempD4
                Jsig = True

                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "digital-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True
                GBt2t3alarms.Visible = True

                RB2jiveGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
            If Tsens = 199 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
            And noSBUS = False And Ssig = False Then 'and if needed door 5
                ' tempD5 is stored as 10 below.
                Tsens = tempD5
                Ssig = True

                RB4sbusSig.Checked = True
                Text4sbusSig.Text = "digital-active t-sensor"
                Lhightemp.Visible = False
                GBt1alarm.Visible = True
                GBt2t3alarms.Visible = True

                RB4sbusGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
        End If

        ' Maps the placement into confblock(109): analog doors 1 to 5 give 1 to 5, digital doors 1
        ' to 5 give 6 to 10, and 0 means no sensor placed. Example: a digital sensor on the COM
        ' door has Tsens = tempD3 and writes 8; any value not listed also writes 0.
        Select Case Tsens
            Case 0
                confblock(109) = 0
            Case tempA1
                confblock(109) = 1
            Case tempA2
                confblock(109) = 2
            Case tempA3
                confblock(109) = 3
            Case tempA4
                confblock(109) = 4
            Case tempA5
                confblock(109) = 5
            Case tempD1
                confblock(109) = 6
            Case tempD2
                confblock(109) = 7
            Case tempD3
                confblock(109) = 8
            Case tempD4
                confblock(109) = 9
            Case tempD5
                confblock(109) = 10
            Case Else
                confblock(109) = 0
        End Select

        'RPM–Sensors
        If PPR > 0 Then
            ' The rpm sensor follows the temperature pattern but records its placement in Rsensor,
            ' where 0 means unplaced; on failure both Rsensor and the rpmSENSOR control go to 0.
            If Osig = True And Ocentre = True _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
                Then 'no possible location for rpm sensor
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Drehzahlsensor:" + vbLf + _
                           "Kein geeigneter freier Port verfügbar." + vbLf + _
                           "Sensor abgewählt")
                Else
                    MsgBox("RPM Sensor:" + vbLf + _
                           "No suitable free port available." + vbLf + _
                           "Sensor deselected")
                End If
                Rsensor = 0
                rpmSENSOR.Value = 0
            End If

            ' Same preferred-OPT rule as the temperature sensors: both OPT wires with centre
            ' supply only while moveables is below mPossiblePlus1 and both wires are still free.
            If moveables < mPossiblePlus1 _
            And Osig = False And Ocentre = False Then 'prefer this sensor to come on the OPT!
                Rsensor = rpm1
                Osig = True
                Ocentre = True
                OcentrePlus = True

                RB1optSig.Checked = True
                Text1optSig.Text = "ext.rpm sensor"

                RB1optGND.Checked = True
                RB1optCentre.Checked = True
                Text1optCentre.Text = "<+> ->sensor"
            End If
            ' This door and the ones after it test Rsensor = 0, so once the preferred block has
            ' set rpm1 the sensor is not placed a second time.
            If Rsensor = 0 And Osig = False Then 'alternative: activate signal wire
                Rsensor = rpm1
                Osig = True

                RB1optSig.Checked = True
                Text1optSig.Text = "ext.rpm sensor"

                RB1optGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
            ' rpm2 on the OPT centre gets no supply from that wire; power comes from the SBUS
            ' centre output as on the signal-only doors.
            If Rsensor = 0 And Osig = True And Ocentre = False Then 'and if needed door 2
                Rsensor = rpm2
                Ocentre = True

                RB1optCentre.Checked = True
                Text1optCentre.Text = "ext.rpm sensor"

                RB1optGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
            If Rsensor = 0 And Osig = True And Ocentre = True _
            And (noCOM = False And Csig = False) Then 'and if needed door 3
                ' COM placement records rpm3; every rpm door except the preferred one also sets
                ' SBplusOUT.
                Rsensor = rpm3
                Csig = True

                RB3comSig.Checked = True
                Text3comSig.Text = "ext.rpm sensor"

                RB3comGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
            If Rsensor = 0 And (Osig = True And Ocentre = True And (noCOM Or Csig) And noJIVE = False And Jsig = False _
               Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed door 4
                ' JIVE placement records rpm4.
                Rsensor = rpm4
                Jsig = True

                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "ext.rpm sensor"

                RB2jiveGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
            If Rsensor = 0 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
            And noSBUS = False And Ssig = False Then 'and if needed door 5
                ' SBUS placement records rpm5 and uses the same port's centre for 3.3V out.
                Rsensor = rpm5
                Ssig = True

                RB4sbusSig.Checked = True
                Text4sbusSig.Text = "ext.rpm sensor"

                RB4sbusGND.Checked = True
                RB4sbusPlusInOut.Checked = True
                Text4sbusPlusInOut.Text = "+3.3V->sensor (out)"
                Text4sbusPlusInOut.BackColor = Color.LightBlue
                SBplusOUT = True
            End If
        End If

        ' Clearing Rsensor when PPR is 0 keeps the rpm code at 0 even if Rsensor still held a
        ' value.
        If PPR = 0 Then Rsensor = 0

        ' Rsensor is translated to the code stored in confblock(110): 17, 18, 24, 29 and 30 give 1
        ' to 5, while 0 and any other value give 0 and reset the rpmSENSOR control. Example:
        ' Rsensor 24 writes 3.
        Select Case Rsensor
            Case 0
                confblock(110) = &H0
                rpmSENSOR.Value = 0
            Case 17
                confblock(110) = &H1
            Case 18
                confblock(110) = &H2
            Case 24
                confblock(110) = &H3
            Case 29
                confblock(110) = &H4
            Case 30
                confblock(110) = &H5
            Case Else
                confblock(110) = &H0
                rpmSENSOR.Value = 0
        End Select
        ' Repeats the PPR = 0 override after the Select, so confblock(110) ends at 0 in that case
        ' whatever the Select chose.
        If PPR = 0 Then
            confblock(110) = &H0
            rpmSENSOR.Value = 0
        End If

        'special adjust to OPTbuffer not centre port, but middle pin CH+
        Dim money As UInt16 = confblock(116) And &HFFFE
        ' money keeps every bit of confblock(116) except bit 0, which is then set from
        ' OcentrePlus. Example: &H0013 becomes &H0012, and goes back to &H0013 only if the OPT
        ' centre carries supply.
        If OcentrePlus Then confblock(116) = money + 1 Else confblock(116) = money

        ' Applied only now, after temperature and rpm placement, so those blocks saw the OPT wires
        ' exactly as the speed-sensor section left them.
        If disablePitot = True Then
            ' A pitot+GPS item keeps GPS. Every other label becomes "none".
            If SpeedSensor.Text.EndsWith("+GPS") Then SpeedSensor.Text = "GPS" Else SpeedSensor.Text = "none"
        End If

        ' CheckGPS runs after the speed-sensor label has been settled above.
        CheckGPS()

        'VOLTAGE CURRENCY–Sensors
        If Aline >= 1 Then 'if either one or more alarm line shall be used
            ' Alarm line #1 skips the moveables preference and goes straight to the pin order. On
            ' failure the alarm-line control is set to 0 and the type selector disabled; Aline
            ' itself is not changed in this method.
            If Osig = True And Ocentre = True _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
             Then 'no possible location for an alarm line
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Alarmleitung #1:" + vbLf + _
                           "Kein Pin frei dafür." + vbLf + _
                           "Leitung abgewählt")
                Else
                    MsgBox("Alarm Line #1:" + vbLf + _
                           "No free pin for that." + vbLf + _
                           "Line deselected")
                End If
                NumberOfAlarmlines.Value = 0
                FirstAlineType.Enabled = False
            End If

            ' Door 1 tests only Osig, not Aline1Pin, so the OPT signal is the first choice
            ' whenever it is still free. Alarm lines take no supply, so none of their doors sets
            ' SBplusOUT or OcentrePlus.
            If Osig = False Then 'prefer assigning this alarm line to the OPT
                Aline1Pin = 1
                Osig = True

                RB1optSig.Checked = True
                ' Atype 1 to 4 choose the label; any other value is forced to 4 so the stored type
                ' and the label agree on Morse. Every door repeats this mapping for its own label.
                Select Case Atype
                    Case 1
                        Text1optSig.Text = "a-line#1 (switch)"
                    Case 2
                        Text1optSig.Text = "a-line#1 (pulse)"
                    Case 3
                        Text1optSig.Text = "a-line#1 (flash)"
                    Case 4
                        Text1optSig.Text = "a-line#1 (Morse)"
                    Case Else
                        Atype = 4
                        Text1optSig.Text = "a-line#1 (Morse)"
                End Select
                FirstAlineType.Enabled = True
                RB1optGND.Checked = True
            End If
            ' The OPT centre carries the alarm signal here, not supply, so OcentrePlus is left
            ' unchanged.
            If Aline1Pin = 0 And Osig = True And Ocentre = False Then 'and if needed door 2
                Aline1Pin = 2
                Ocentre = True

                RB1optCentre.Checked = True
                Select Case Atype
                    Case 1
                        Text1optCentre.Text = "a-line#1 (switch)"
                    Case 2
                        Text1optCentre.Text = "a-line#1 (pulse)"
                    Case 3
                        Text1optCentre.Text = "a-line#1 (flash)"
                    Case 4
                        Text1optCentre.Text = "a-line#1 (Morse)"
                    Case Else
                        Atype = 4
                        Text1optCentre.Text = "a-line#1 (Morse)"
                End Select
                FirstAlineType.Enabled = True
                RB1optGND.Checked = True
            End If
            If Aline1Pin = 0 And Osig = True And Ocentre = True _
            And (noCOM = False And Csig = False) Then 'and if needed door 3
                ' COM placement records pin 3 and marks COM GND for the line.
                Aline1Pin = 3
                Csig = True

                RB3comSig.Checked = True
                Select Case Atype
                    Case 1
                        Text3comSig.Text = "a-line#1 (switch)"
                    Case 2
                        Text3comSig.Text = "a-line#1 (pulse)"
                    Case 3
                        Text3comSig.Text = "a-line#1 (flash)"
                    Case 4
                        Text3comSig.Text = "a-line#1 (Morse)"
                    Case Else
                        Atype = 4
                        Text3comSig.Text = "a-line#1 (Morse)"
                End Select
                FirstAlineType.Enabled = True

                RB3comGND.Checked = True
            End If
            If Aline1Pin = 0 And (Osig = True And Ocentre = True And (noCOM Or Csig) And noJIVE = False And Jsig = False _
                                       Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed door 4
                ' JIVE placement records pin 4, with JIVE GND as its return.
                Aline1Pin = 4
                Jsig = True

                RB2jiveSig.Checked = True
                Select Case Atype
                    Case 1
                        Text2jiveSig.Text = "a-line#1 (switch)"
                    Case 2
                        Text2jiveSig.Text = "a-line#1 (pulse)"
                    Case 3
                        Text2jiveSig.Text = "a-line#1 (flash)"
                    Case 4
                        Text2jiveSig.Text = "a-line#1 (Morse)"
                    Case Else
                        Atype = 4
                        Text2jiveSig.Text = "a-line#1 (Morse)"
                End Select
                FirstAlineType.Enabled = True

                RB2jiveGND.Checked = True
            End If
            If Aline1Pin = 0 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
            And noSBUS = False And Ssig = False Then 'and if needed door 5
                ' SBUS placement records pin 5, the last door.
                Aline1Pin = 5
                Ssig = True

                RB4sbusSig.Checked = True
                Select Case Atype
                    Case 1
                        Text4sbusSig.Text = "a-line#1 (switch)"
                    Case 2
                        Text4sbusSig.Text = "a-line#1 (pulse)"
                    Case 3
                        Text4sbusSig.Text = "a-line#1 (flash)"
                    Case 4
                        Text4sbusSig.Text = "a-line#1 (Morse)"
                    Case Else
                        Atype = 4
                        Text4sbusSig.Text = "a-line#1 (Morse)"
                End Select
                FirstAlineType.Enabled = True

                RB4sbusGND.Checked = True
            End If
        End If

        ' The second (mAh) line always uses the switch label and, on failure, lowers the
        ' alarm-line control to 1 instead of 0, keeping line #1.
        If Aline = 2 Then 'if the 2nd (mAH) alarm line is to be used
            If Osig = True And Ocentre = True _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
             Then 'no possible location for an alarm line
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Alarmleitung #2 (mAh):" + vbLf + _
                           "Kein Pin frei dafür." + vbLf + _
                           "Leitung abgewählt")
                Else
                    MsgBox("Alarm Line #2 (mAh):" + vbLf + _
                           "No free pin for that." + vbLf + _
                           "Line deselected")
                End If
                NumberOfAlarmlines.Value = 1
            End If

            If Osig = False Then 'prefer assigning this alarm line to the OPT
                ' Door 1 again tests only Osig, so line #2 takes the OPT signal if line #1 and
                ' everything before it left it free.
                Aline2Pin = 1
                Osig = True

                RB1optSig.Checked = True
                Text1optSig.Text = "a-line#2 mAh (switch)"

                RB1optGND.Checked = True
            End If
            If Aline2Pin = 0 And Osig = True And Ocentre = False Then 'and if needed door 2
                Aline2Pin = 2
                Ocentre = True

                RB1optCentre.Checked = True
                Text1optCentre.Text = "a-line#2 mAh (switch)"

                RB1optGND.Checked = True
            End If
            If Aline2Pin = 0 And Osig = True And Ocentre = True _
            And (noCOM = False And Csig = False) Then 'and if needed door 3
                Aline2Pin = 3
                Csig = True

                RB3comSig.Checked = True
                Text3comSig.Text = "a-line#2 mAh (switch)"

                RB3comGND.Checked = True
            End If
            If Aline2Pin = 0 And (Osig = True And Ocentre = True And (noCOM Or Csig) And noJIVE = False And Jsig = False _
                                       Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed door 4
                Aline2Pin = 4
                Jsig = True

                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "a-line#2 mAh (switch)"

                RB2jiveGND.Checked = True
            End If
            If Aline2Pin = 0 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
            And noSBUS = False And Ssig = False Then 'and if needed door 5
                Aline2Pin = 5
                Ssig = True

                RB4sbusSig.Checked = True
                Text4sbusSig.Text = "a-line#2 mAh (switch)"

                RB4sbusGND.Checked = True
            End If

        End If

        'finally assign pins
        money = confblock(22) And &HFF00
        ' The low byte of confblock(22) holds the two alarm-line pins as nibbles, line #2 high and
        ' line #1 low, while the high byte is kept. Example: line #1 on the OPT centre (2) and
        ' line #2 on SBUS (5) give 5*16 + 2 = 82 = &H52; pins 0 to 5 each fit a nibble.
        confblock(22) = money + Aline2Pin * 16 + Aline1Pin

        'VOLTAGE–Sensors #1
        If voltDiv > 0 And voltDiv < 193 Then 'if a volt sense line shall be used (and not 193 for C3in)
            ' voltDiv 1 to 192 needs a connector pin; 193 is the CVS16 route handled after voltage
            ' sensor #2. On failure the selector becomes none and the V1 alarm group hides, while
            ' volt1Pin is left as it is.
            If Osig = True And Ocentre = True _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
             Then 'no possible location for a volt sensor line
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Spannungssensor #1 (S32 Pin [+ Teiler]):" + vbLf + _
                           "Im bestehenden Setup kein Pin verfügbar für Spannungsmessung." + vbLf + _
                           "Sensor abgewählt")
                Else
                    MsgBox("Voltage Sensor #1 (S32 Pin [+ Divider]):" + vbLf + _
                           "In the existing setup, no pin is available for voltage measurement." + vbLf + _
                           "Sensor deselected")
                End If
                VoltSENSOR1.Text = "none"
                GBv1alarm.Visible = False
            End If

            If Osig = False Then 'prefer assigning C1 to the OPT
                ' Like the alarm lines, the OPT signal is taken first without the moveables test,
                ' and volt1Pin records the pin number used later for confblock(114).
                volt1Pin = 1
                Osig = True

                RB1optSig.Checked = True
                ' Only divider values 1, 3 and 20 have a label; any other voltDiv still places the
                ' pin but leaves that label text untouched.
                Select Case voltDiv
                    Case 1 '(1.1)
                        Text1optSig.Text = "voltmtr#1 max 3.2V!"
                    Case 3 '(3.2)
                        Text1optSig.Text = "voltmtr#1+div3  9.6V!"
                    Case 20 '(21)
                        Text1optSig.Text = "voltmtr#1+div20  64V!"
                End Select
                RB1optGND.Checked = True

                GBv1alarm.Visible = True
            End If
            If volt1Pin = 0 And Osig = True And Ocentre = False Then 'and if needed ..
                ' On the OPT centre the meter shares no supply role, so OcentrePlus is left as it
                ' was.
                volt1Pin = 2
                Ocentre = True

                RB1optCentre.Checked = True
                Select Case voltDiv
                    Case 1
                        Text1optCentre.Text = "voltmtr#1 max 3.2V!" '(1.1)
                    Case 3
                        Text1optCentre.Text = "voltmtr#1+div3  9.6V!" '(3.2)
                    Case 20
                        Text1optCentre.Text = "voltmtr#1+div20  64V!" '(21)
                End Select
                RB1optGND.Checked = True

                GBv1alarm.Visible = True
            End If
            If volt1Pin = 0 And Osig = True And Ocentre = True _
            And (noCOM = False And Csig = False) Then 'and if needed ..
                ' COM placement records pin 3, which is stored as code 4 further down.
                volt1Pin = 3
                Csig = True

                RB3comSig.Checked = True
                Select Case voltDiv
                    Case 1
                        Text3comSig.Text = "voltmtr#1 max 3.2V!" '(1.1)
                    Case 3
                        Text3comSig.Text = "voltmtr#1+div3  9.6V!" '(3.2)
                    Case 20
                        Text3comSig.Text = "voltmtr#1+div20  64V!" '(21)
                End Select
                RB3comGND.Checked = True

                GBv1alarm.Visible = True
            End If
            If volt1Pin = 0 And (Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE = False And Jsig = False) Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed ..
                ' JIVE placement records pin 4, stored as code 5.
                volt1Pin = 4
                Jsig = True

                RB2jiveSig.Checked = True
                Select Case voltDiv
                    Case 1
                        Text2jiveSig.Text = "voltmtr#1 max 3.2V!" '(1.1)
                    Case 3
                        Text2jiveSig.Text = "voltmtr#1+div3  9.6V!" '(3.2)
                    Case 20
                        Text2jiveSig.Text = "voltmtr#1+div20  64V!" '(21)
                End Select
                RB2jiveGND.Checked = True

                GBv1alarm.Visible = True
            End If
            If volt1Pin = 0 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
               And noSBUS = False And Ssig = False Then 'and if needed ..
                ' SBUS placement records pin 5, stored as code 6.
                volt1Pin = 5
                Ssig = True

                RB4sbusSig.Checked = True
                Select Case voltDiv
                    Case 1
                        Text4sbusSig.Text = "voltmtr#1 max 3.2V!" '(1.1)
                    Case 3
                        Text4sbusSig.Text = "voltmtr#1+div3  9.6V!" '(3.2)
                    Case 20
                        Text4sbusSig.Text = "voltmtr#1+div20  64V!" '(21)
                End Select
                RB4sbusGND.Checked = True

                GBv1alarm.Visible = True
            End If

        End If

        'VOLTAGE–Sensors #2
        If voltDiv2 > 0 And voltDiv2 < 194 Then 'if a second volt sense line shall be used (and not 194 for C3in)
            ' Voltage sensor #2 accepts 1 to 193 for pin placement; 194 is its CVS16 route. The
            ' door order and labels match sensor #1, with V2 controls.
            If Osig = True And Ocentre = True _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
             Then 'no possible location for a volt sensor line
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Spannungssensor #2 (S32 Pin [+ Teiler]):" + vbLf + _
                           "Im bestehenden Setup kein Pin verfügbar für Spannungsmessung." + vbLf + _
                           "Sensor abgewählt")
                Else
                    MsgBox("Voltage Sensor #2 (S32 Pin [+ Divider]):" + vbLf + _
                           "In the existing setup, no pin is available for voltage measurement." + vbLf + _
                           "Sensor deselected")
                End If
                VoltSENSOR2.Text = "none"
                GBv2alarm.Visible = False
            End If

            ' volt2Pin follows the same numbering as volt1Pin, 1 to 5 by door.
            If Osig = False Then 'prefer assigning C2 to the OPT
                volt2Pin = 1
                Osig = True

                RB1optSig.Checked = True
                Select Case voltDiv2
                    Case 1
                        Text1optSig.Text = "voltmtr#2 max 3.2V!" '(1.1)
                    Case 3
                        Text1optSig.Text = "voltmtr#2+div3  9.6V!" '(3.2)
                    Case 20
                        Text1optSig.Text = "voltmtr#2+div20  64V!" '(21)
                End Select
                RB1optGND.Checked = True

                GBv2alarm.Visible = True
            End If
            If volt2Pin = 0 And Osig = True And Ocentre = False Then 'and if needed ..
                volt2Pin = 2
                Ocentre = True

                RB1optCentre.Checked = True
                Select Case voltDiv2
                    Case 1
                        Text1optCentre.Text = "voltmtr#2 max 3.2V!" '(1.1)
                    Case 3
                        Text1optCentre.Text = "voltmtr#2+div3  9.6V!" '(3.2)
                    Case 20
                        Text1optCentre.Text = "voltmtr#2+div20  64V!" '(21)
                End Select
                RB1optGND.Checked = True

                GBv2alarm.Visible = True
            End If
            If volt2Pin = 0 And Osig = True And Ocentre = True _
            And (noCOM = False And Csig = False) Then 'and if needed ..
                volt2Pin = 3
                Csig = True

                RB3comSig.Checked = True
                Select Case voltDiv2
                    Case 1
                        Text3comSig.Text = "voltmtr#2 max 3.2V!" '(1.1)
                    Case 3
                        Text3comSig.Text = "voltmtr#2+div3  9.6V!" '(3.2)
                    Case 20
                        Text3comSig.Text = "voltmtr#2+div20  64V!" '(21)
                End Select
                RB3comGND.Checked = True

                GBv2alarm.Visible = True
            End If
            If volt2Pin = 0 And (Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE = False And Jsig = False) Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed ..
                volt2Pin = 4
                Jsig = True

                RB2jiveSig.Checked = True
                Select Case voltDiv2
                    Case 1
                        Text2jiveSig.Text = "voltmtr#2 max 3.2V!" '(1.1)
                    Case 3
                        Text2jiveSig.Text = "voltmtr#2+div3  9.6V!" '(3.2)
                    Case 20
                        Text2jiveSig.Text = "voltmtr#2+div20  64V!" '(21)
                End Select
                RB2jiveGND.Checked = True

                GBv2alarm.Visible = True
            End If
            If volt2Pin = 0 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
               And noSBUS = False And Ssig = False Then 'and if needed ..
                volt2Pin = 5
                Ssig = True

                RB4sbusSig.Checked = True
                Select Case voltDiv2
                    Case 1
                        Text4sbusSig.Text = "voltmtr#2 max 3.2V!" '(1.1)
                    Case 3
                        Text4sbusSig.Text = "voltmtr#2+div3  9.6V!" '(3.2)
                    Case 20
                        Text4sbusSig.Text = "voltmtr#2+div20  64V!" '(21)
                End Select
                RB4sbusGND.Checked = True

                GBv2alarm.Visible = True
            End If

        End If

        ' 193 selects CVS16 input C1 rather than a connector pin: with CVSena it records pin code
        ' 9 and shows the V1 alarm group, without it the sensor is deselected with a message. No
        ' connector flag is touched either way.
        If voltDiv = 193 Then 'V1buf inside C3 buffer selected
            If CVSena = False Then
                VoltSENSOR1.Text = "none"
                GBv1alarm.Visible = False
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Spannungssensor: (Pin#1 am CVS16)" + vbLf + _
                           "C1 ist nicht verfügbar. CVS16 ist nicht im Setup!")
                Else
                    MsgBox("Voltage Sensor: (Pin#1 on CVS16)" + vbLf + _
                           "C1 is not available. CVS16 is not in the setup!")
                End If
            Else
                volt1Pin = 9
                GBv1alarm.Visible = True
            End If
        End If

        ' Same as above for voltage sensor #2 on C2, with code 194.
        If voltDiv2 = 194 Then 'V2buf inside C3 buffer selected
            If CVSena = False Then
                VoltSENSOR2.Text = "none"
                GBv2alarm.Visible = False
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Spannungssensor: (Pin#2 am CVS16)" + vbLf + _
                           "C2 ist nicht verfügbar. CVS16 ist nicht im Setup!")
                Else
                    MsgBox("Voltage Sensor: (Pin#2 on CVS16)" + vbLf + _
                           "C2 is not available. CVS16 is not in the setup!")
                End If
            Else
                volt2Pin = 9
                GBv2alarm.Visible = True
            End If
        End If

        'correct mess with alarmline1 nodes
        Dim volt1Code As UInt16 = volt1Pin
        Dim volt2Code As UInt16 = volt2Pin
        ' Pin numbers 3, 4 and 5 are shifted up by one in the stored code, so pins 1 to 5 become
        ' codes 1, 2, 4, 5, 6, while 0 and the CVS16 value 9 pass through unchanged.
        If volt1Pin = 3 Or volt1Pin = 4 Or volt1Pin = 5 Then volt1Code += 1
        If volt2Pin = 3 Or volt2Pin = 4 Or volt2Pin = 5 Then volt2Code += 1
        ' Voltage sensor #2's code goes to the high byte and #1's to the low byte. Example:
        ' volt1Pin 3 (COM) and volt2Pin 9 give codes 4 and 9, so confblock(114) = 9*256 + 4 = 2308
        ' = &H0904.
        confblock(114) = volt2Code * 256 + volt1Code

        'PULSE–Sensors
        If Pulse1ON Then 'if an #1 pulse sense line shall be used
            ' Unlike the voltage and alarm blocks, the pulse doors run only in the Else of the
            ' failure test, and each door, the first included, requires pulse1Pin = 0. On failure
            ' CBpulse1 is unchecked.
            If Osig = True And Ocentre = True _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
             Then 'no possible location for a pulse sensor line
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Servo-Puls Sensor:" + vbLf + _
                           "Im bestehenden Setup ist kein Pin verfügbar für Pulsmessung." + vbLf + _
                           "Sensor abgewählt")
                Else
                    MsgBox("Servo Pulse Sensor:" + vbLf + _
                           "In the existing setup, no pin available for pulse measurement." + vbLf + _
                           "Sensor deselected")
                End If
                CBpulse1.Checked = False
            Else
                If pulse1Pin = 0 And Osig = False Then 'prefer assigning pulse line #1 to the OPT
                    ' Pulse lines take no supply, so no pulse door sets SBplusOUT.
                    pulse1Pin = 1
                    Osig = True

                    RB1optSig.Checked = True
                    Text1optSig.Text = "servo pulse 1"
                    RB1optGND.Checked = True
                End If
                If pulse1Pin = 0 And Osig = True And Ocentre = False Then 'and if needed ...
                    pulse1Pin = 2
                    Ocentre = True

                    RB1optCentre.Checked = True
                    Text1optCentre.Text = "servo pulse 1"
                    RB1optGND.Checked = True
                End If
                If pulse1Pin = 0 And Osig = True And Ocentre = True _
                And (noCOM = False And Csig = False) Then 'and if needed ...
                    pulse1Pin = 3
                    Csig = True

                    RB3comSig.Checked = True
                    Text3comSig.Text = "servo pulse 1"
                    RB3comGND.Checked = True
                End If
                If pulse1Pin = 0 And (Osig = True And Ocentre = True And (noCOM Or Csig) And noJIVE = False And Jsig = False Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed ...
                    pulse1Pin = 4
                    Jsig = True

                    RB2jiveSig.Checked = True
                    Text2jiveSig.Text = "servo pulse 1"
                    RB2jiveGND.Checked = True
                End If
                If pulse1Pin = 0 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
                   And noSBUS = False And Ssig = False Then 'and if needed ...
                    pulse1Pin = 5
                    Ssig = True

                    RB4sbusSig.Checked = True
                    Text4sbusSig.Text = "servo pulse 1"
                    RB4sbusGND.Checked = True
                End If
            End If
        End If
        ' Pulse line #2 repeats the #1 logic with pulse2Pin and CBpulse2, so it gets only the pins
        ' left after line #1.
        If Pulse2ON Then 'if a #2 pulse sense line shall be used
            If Osig = True And Ocentre = True _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
             Then 'no possible location for a pulse sensor line
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Servo-Puls Sensor:" + vbLf + _
                           "Im bestehenden Setup ist kein Pin verfügbar für Pulsmessung." + vbLf + _
                           "Sensor abgewählt")
                Else
                    MsgBox("Servo Pulse Sensor:" + vbLf + _
                           "In the existing setup, no pin available for pulse measurement." + vbLf + _
                           "Sensor deselected")
                End If
                CBpulse2.Checked = False
            Else
                If pulse2Pin = 0 And Osig = False Then 'prefer assigning pulse line #2 to the OPT
                    pulse2Pin = 1
                    Osig = True

                    RB1optSig.Checked = True
                    Text1optSig.Text = "servo pulse 2"
                    RB1optGND.Checked = True
                End If
                If pulse2Pin = 0 And Osig = True And Ocentre = False Then 'and if needed ...
                    pulse2Pin = 2
                    Ocentre = True

                    RB1optCentre.Checked = True
                    Text1optCentre.Text = "servo pulse 2"
                    RB1optGND.Checked = True
                End If
                If pulse2Pin = 0 And Osig = True And Ocentre = True _
                And (noCOM = False And Csig = False) Then 'and if needed ...
                    pulse2Pin = 3
                    Csig = True

                    RB3comSig.Checked = True
                    Text3comSig.Text = "servo pulse 2"
                    RB3comGND.Checked = True
                End If
                If pulse2Pin = 0 And (Osig = True And Ocentre = True And (noCOM Or Csig) And noJIVE = False And Jsig = False Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed ...
                    pulse2Pin = 4
                    Jsig = True

                    RB2jiveSig.Checked = True
                    Text2jiveSig.Text = "servo pulse 2"
                    RB2jiveGND.Checked = True
                End If
                If pulse2Pin = 0 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
                   And noSBUS = False And Ssig = False Then 'and if needed ...
                    pulse2Pin = 5
                    Ssig = True

                    RB4sbusSig.Checked = True
                    Text4sbusSig.Text = "servo pulse 2"
                    RB4sbusGND.Checked = True
                End If
            End If
        End If

        'correct mess with alarmline1 nodes
        Dim pulse1Code As UInt16 = pulse1Pin
        Dim pulse2Code As UInt16 = pulse2Pin
        If pulse1Pin = 3 Or pulse1Pin = 4 Or pulse1Pin = 5 Then pulse1Code += 1
        If pulse2Pin = 3 Or pulse2Pin = 4 Or pulse2Pin = 5 Then pulse2Code += 1
        ' Same encoding as confblock(114): codes 1, 2, 4, 5, 6 for pins 1 to 5, line #2 in the
        ' high byte. Example: pulse1Pin 4 (JIVE) gives code 5 and pulse2Pin 1 gives 1, so
        ' confblock(115) = 1*256 + 5 = 261 = &H0105.
        confblock(115) = pulse2Code * 256 + pulse1Code

        'BUFFER a4
        If Bv4A Then 'if the R2bufferv4 alarmline will be used
            ' The R2bufferv4 alarm line comes last in the pin order, so it gets whatever every
            ' other option left; Bv4Pin was zeroed before the speed-sensor section, so its doors
            ' start from an unplaced state. On failure it is switched off and Bv4Final raised so
            ' the cleanup below writes pin 0.
            If Osig = True And Ocentre = True _
            And (noCOM Or Csig) And (noJIVE Or Jsig) And (noSBUS Or Ssig) _
             Then 'no possible location for a volt sensor line
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("R2pufferv4:" + vbLf + _
                           "Im bestehenden Setup ist kein Pin verfügbar für die Alarmleitung." + vbLf + _
                           "Abgewählt")
                Else
                    MsgBox("R2bufferv4:" + vbLf + _
                           "In the existing setup, no pin available for the alarm line." + vbLf + _
                           "Deselected")
                End If
                Bv4Pin = 0
                Bv4A = False
                Bv4Final = True
                Bv4Abutton.BackColor = Color.RosyBrown
            Else
                If Bv4Pin = 0 And Osig = False Then 'prefer assigning R2bufferv4 to the OPT
                    ' The OPT signal is preferred here as well, with OPT GND as return.
                    Bv4Pin = 1
                    Osig = True

                    RB1optSig.Checked = True
                    Text1optSig.Text = "R2bufv4 BackupAlarm"

                    RB1optGND.Checked = True
                End If
                If Bv4Pin = 0 And Osig = True And Ocentre = False Then 'if needed ...
                    Bv4Pin = 2
                    Ocentre = True

                    RB1optCentre.Checked = True
                    Text1optCentre.Text = "R2bufv4 BackupAlarm"

                    RB1optGND.Checked = True
                End If
                If Bv4Pin = 0 And Osig = True And Ocentre = True _
                And (noCOM = False And Csig = False) Then 'if needed ...
                    Bv4Pin = 3
                    Csig = True

                    RB3comSig.Checked = True
                    Text3comSig.Text = "R2bufv4 BackupAlarm"

                    RB3comGND.Checked = True
                End If
                If Bv4Pin = 0 And (Osig = True And Ocentre = True And (noCOM Or Csig) And noJIVE = False And Jsig = False Or (ESCtype = 1) And (noSBUS Or Ssig) And Jsig = False) Then 'and if needed ...
                    Bv4Pin = 4
                    Jsig = True

                    RB2jiveSig.Checked = True
                    Text2jiveSig.Text = "R2bufv4 BackupAlarm"

                    RB2jiveGND.Checked = True
                End If
                If Bv4Pin = 0 And Osig = True And Ocentre = True And (noCOM Or Csig) And (noJIVE Or Jsig) _
                   And noSBUS = False And Ssig = False Then 'if needed ..
                    Bv4Pin = 5
                    Ssig = True

                    RB4sbusSig.Checked = True
                    Text4sbusSig.Text = "R2bufv4 BackupAlarm"

                    RB4sbusGND.Checked = True
                End If
            End If
        End If
        If Bv4Final Then 'cleanup
            Bv4Final = False
            Dim bv4Base As UInt16 = confblock(4) And &HFFF8
            ' Only the low three bits of confblock(4) are replaced, and pin numbers 0 to 5 fit in
            ' them. Example: &H2D keeps &H28 and with Bv4Pin 0 stays &H28. In this method Bv4Final
            ' is raised only by the failure path above and is cleared here, so the write happens
            ' once per raise.
            confblock(4) = bv4Base + Bv4Pin
        End If

        'SBUS&UD pins
        If BOXtype = 10 Then 'Unidisplay uses SBUS port and expects voltage out on centre of SBUS port
            ' BOXtype 10 always turns the SBUS centre into a 3.3V output; the label records
            ' whether a sensor already shares that output.
            RB4sbusPlusInOut.Checked = True
            If SBplusOUT = False Then
                Text4sbusPlusInOut.Text = "+3.3V->Unidisplay (out)"
            Else
                Text4sbusPlusInOut.Text = "+3.3V->UD/sensor (out)"
            End If
            Text4sbusPlusInOut.BackColor = Color.LightBlue
            ' Setting SBplusOUT here lets the supply section below treat the box like any active
            ' sensor.
            SBplusOUT = True
        End If
        ' Whenever the SBUS centre outputs 3.3V, operating voltage must enter elsewhere, normally
        ' through the COM centre (SupplyPin 1). TELtype 5 and the ESCtype 4 with TELtype 6 pair
        ' skip that step; the pair instead turns the SBUS centre back into a supply input
        ' (SupplyPin 2) with a warning that the active parts need another source.
        If SBplusOUT = True Then 'some sensors/box need voltage out on centre of SBUS port
            If Not TELtype = 5 And Not (ESCtype = 4 And TELtype = 6) Then '...but only if no FBLnano or FBLeur is used on pin5 (u can use that pin to supply that RX)
                RB3comPlusIn.Checked = True
                Text3comPlusIn.Text = "<+> supply voltage (in)"
                SupplyPin = 1
                ' An orange COM label keeps its colour; any other colour turns red.
                If Not Text3comPlusIn.BackColor = Color.Orange Then Text3comPlusIn.BackColor = Color.Red
                RB3comGND.Checked = True
                PlusThroughCom = True
            End If
            'or at least advise user on necessary problem !
            If ESCtype = 4 And TELtype = 6 Then
                If language = "DE" Then
                    MsgBox("Achtung! Aktiver Sensor oder Unidisplay gewählt, " + _
                           "aber mittlerer Pin von Port 4 nicht zu dessen Spannungsversorgung (3,3V out) " + _
                           "verwendbar, weil für die generelle Spannungsversorgung benötigt (in)!" + vbLf + _
                           "Sie müssen die gewählten aktiven Sensoren bzw. Unidisplay aus einer " + _
                           "anderen geeigneten Betriebsspannungsquelle versorgen.")
                Else
                    MsgBox("Attention! Active sensor or Unidisplay selected " + _
                           "but centre pin of port 4 is not usable " + _
                           "as its voltage supply (3.3V out) " + _
                           "because that pin is needed for general voltage supplying (in)!" + vbLf + _
                           "You need to supply the selected active sensors respectively Unidisplay " + _
                           "from another suitable voltage source.")
                End If
                Text4sbusPlusInOut.Text = "<+> supply voltage (in)"
                SupplyPin = 2
                Text4sbusPlusInOut.BackColor = Color.Red
            End If
        End If

        'in the very special case  that there is NO TX in use BUT R4sb+SBUS is selected, box supplies voltage out on SBUS port, TEL supplies voltage in from PC (0903, R2sb (+r4sb with SBUS))
        If TELtype = 0 And BOXtype = 2 And Not noSBUS = True And Not Ssig = True Then
            ' Runs after the SBplusOUT section and overrides it: with no telemetry type, BOXtype 2
            ' and a usable, unused SBUS signal, supply enters on the SBUS centre (SupplyPin 2) and
            ' COM is labelled as fed from the box, clearing PlusThroughCom even if it was just
            ' set.
            Text4sbusPlusInOut.Text = "<+> supply voltage (in)"
            SupplyPin = 2
            Text4sbusPlusInOut.BackColor = Color.Red
            Text3comPlusIn.Text = "[supplied from box]"
            Text3comPlusIn.BackColor = Color.Cornsilk
            PlusThroughCom = False
        End If

        Dim money2 As UInt16 = confblock(117) And &HFFFC
        ' The low two bits of confblock(117) carry SupplyPin (1 for COM centre, 2 for SBUS centre)
        ' and the rest is kept; SupplyPin is written as it stands even when no branch above set
        ' it. Example: &H0105 keeps &H0104 and with SupplyPin 2 becomes &H0106. The P21CUT check,
        ' CheckAclear and JexShow that follow all work on these final flags.
        confblock(117) = money2 + SupplyPin

        'sxsyn problem
        If ESCtype = 1 And Jsig = True Then P21CUT.Visible = False

        'final check if a moving pin is free for the A-label if one of the 3 is unused sofar 
        'and thereby grant possible ADV mode use
        CheckAclear()

        'and finally if given for speed streching option
        JexShow()
    End Sub

End Class
