Imports System.Threading.Thread

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets SBUSsomethingAssigned when at least one slot holds something other than "-" or "0". It
    ''' paints the button of each unassigned slot with diagbackcolor. Buttons of assigned slots keep
    ''' their current color, because this method never touches them.
    ''' </summary>
    Private Sub SBUSchecksomethingAssigned()
        ' The flag is cleared first so that it reflects only the current slot texts. Each If below
        ' can only raise it to True and never lowers it, so one assigned slot anywhere is enough.
        ' Example without FUT10: S1 "-", S2 "3" and S3 to S6 "0" give True, and buttons 1, 3, 4, 5
        ' and 6 are painted while button 2 is left alone.
        SBUSsomethingAssigned = False
        ' "-" and "0" both count as unassigned. The result is therefore the same whether or not
        ' CorrecUnregSensorSlot has already turned "0" into "-".
        If S1ss.Text <> "-" And S1ss.Text <> "0" Then
            ' The test is an exact string comparison, so texts such as "00" or " 0" count as
            ' assigned. And, not AndAlso, evaluates both comparisons, which does no harm here
            ' because both are plain string compares.
            SBUSsomethingAssigned = True
        Else
            ' Painting happens only in the Else branch. A button painted here stays diagbackcolor
            ' after its slot later becomes assigned, because this method never writes an assigned
            ' slot's button; other code has to recolor it.
            FUTs1Button.BackColor = diagbackcolor
        End If
        If S2ss.Text <> "-" And S2ss.Text <> "0" Then
            ' Slots 2 to 6 repeat the slot 1 test, and each pairs SNss with FUTsNButton of the
            ' same number. A slot added or renumbered has to change both members of its pair.
            SBUSsomethingAssigned = True
        Else
            FUTs2Button.BackColor = diagbackcolor
        End If
        If S3ss.Text <> "-" And S3ss.Text <> "0" Then
            SBUSsomethingAssigned = True
        Else
            FUTs3Button.BackColor = diagbackcolor
        End If
        If S4ss.Text <> "-" And S4ss.Text <> "0" Then
            SBUSsomethingAssigned = True
        Else
            FUTs4Button.BackColor = diagbackcolor
        End If
        If S5ss.Text <> "-" And S5ss.Text <> "0" Then
            SBUSsomethingAssigned = True
        Else
            FUTs5Button.BackColor = diagbackcolor
        End If
        If S6ss.Text <> "-" And S6ss.Text <> "0" Then
            SBUSsomethingAssigned = True
        Else
            FUTs6Button.BackColor = diagbackcolor
        End If
        ' Slots 7 to 10 are only checked with FUT10. Without it, their text does not affect the
        ' flag and their buttons are left as they are, even if they hold a value.
        If FUT10 Then
            ' The pattern continues for S7ss to S10ss with FUTs7Button to FUTs10Button. Example
            ' with all ten slots at "-": FUT10 True leaves the flag False and paints all ten
            ' buttons, while FUT10 False paints only the first six.
            If S7ss.Text <> "-" And S7ss.Text <> "0" Then
                SBUSsomethingAssigned = True
            Else
                FUTs7Button.BackColor = diagbackcolor
            End If
            If S8ss.Text <> "-" And S8ss.Text <> "0" Then
                SBUSsomethingAssigned = True
            Else
                FUTs8Button.BackColor = diagbackcolor
            End If
            If S9ss.Text <> "-" And S9ss.Text <> "0" Then
                SBUSsomethingAssigned = True
            Else
                FUTs9Button.BackColor = diagbackcolor
            End If
            If S10ss.Text <> "-" And S10ss.Text <> "0" Then
                SBUSsomethingAssigned = True
            Else
                FUTs10Button.BackColor = diagbackcolor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns every "0" slot into "-" for all ten slots, whatever FUT10 is, then relabels S1, S2, S5
    ''' and S6. The labels of S3, S4 and S7 to S10 are never changed here.
    ''' </summary>
    Private Sub CorrecUnregSensorSlot()
        ' Only the exact text "0" is rewritten, so a second call finds no "0" and leaves every
        ' slot as it is. Any other text, "-" included, passes through untouched.
        If S1ss.Text = "0" Then S1ss.Text = "-"
        If S2ss.Text = "0" Then S2ss.Text = "-"
        If S3ss.Text = "0" Then S3ss.Text = "-"
        If S4ss.Text = "0" Then S4ss.Text = "-"
        If S5ss.Text = "0" Then S5ss.Text = "-"
        If S6ss.Text = "0" Then S6ss.Text = "-"
        ' Slots 7 to 10 are normalized even when FUT10 is False, though SBUSchecksomethingAssigned
        ' skips them in that case. If FUT10 is switched on later, that method finds "-" instead of
        ' "0" there, which it treats the same way.
        If S7ss.Text = "0" Then S7ss.Text = "-"
        If S8ss.Text = "0" Then S8ss.Text = "-"
        If S9ss.Text = "0" Then S9ss.Text = "-"
        If S10ss.Text = "0" Then S10ss.Text = "-"

        'labels correction
        If FUT10 = False Then
            ' Chr(34) is the double quote, so this label reads S1   "ESC": with three spaces after
            ' the slot name. All eight label strings use this same layout.
            LabelS1.Text = "S1   " & Chr(34) & "ESC" & Chr(34) & ":"
            ' Both branches write the same four labels, so after any call the labels match the
            ' current FUT10 value whichever layout was shown before. Calling this method again
            ' after FUT10 changes is what switches them.
            LabelS2.Text = "S2   " & Chr(34) & "TEMP" & Chr(34) & ":"
            LabelS5.Text = "S5   " & Chr(34) & "ESC" & Chr(34) & ":"
            ' In this layout S1 and S5 share the ESC label, just as S5 and S6 share TEMP in the
            ' other layout.
            LabelS6.Text = "S6   " & Chr(34) & "CURR" & Chr(34) & ":"
        Else
            ' The ten-slot layout removes ESC from S1 and S5. S1 becomes CURR, S2 becomes RPM, and
            ' S5 and S6 both become TEMP.
            LabelS1.Text = "S1   " & Chr(34) & "CURR" & Chr(34) & ":"
            LabelS2.Text = "S2   " & Chr(34) & "RPM" & Chr(34) & ":"
            LabelS5.Text = "S5   " & Chr(34) & "TEMP" & Chr(34) & ":"
            ' With both S5 and S6 reading TEMP, only the slot names at the start of the labels
            ' tell these two rows apart.
            LabelS6.Text = "S6   " & Chr(34) & "TEMP" & Chr(34) & ":"
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the JETIEX controls. When shown, it fills the text box with the values the
    ''' receiver gets for the chosen configuration and the CVSena and HVBECena flags.
    ''' </summary>
    Private Sub JexShow()
        ' VB And binds tighter than Or, so this reads (TELtype = 2 Or (BOXtype = 2 And TELtype <>
        ' 4)) And ESCtype <> 11. TELtype 4 blocks only the BOXtype route. Example: TELtype 1,
        ' BOXtype 2, ESCtype 0 shows the panel; TELtype 4, BOXtype 2 hides it; ESCtype 11 hides it
        ' in every case.
        If (TELtype = 2 Or BOXtype = 2 And TELtype <> 4) And ESCtype <> 11 Then
            ' Visibility is worked out again on every call and is not stored anywhere. JexShow
            ' therefore has to be called again after TELtype, BOXtype, ESCtype, SkyT, JETIaltID or
            ' JeConf change, or the panel will not follow them.
            JETIEXconf.Visible = True
            ' Set before the SkyT test, so the selector holds the stored configuration even while
            ' SkyT hides it.
            JETIEXconf.Text = JeConf
            ' The text box is made visible before its content is chosen. Its Text is replaced
            ' further down only when SkyT is False and JeConf is one of "0" to "3".
            JETIexTextBox.Visible = True
            ' The alternate-address button stays visible even when SkyT hides the selector and the
            ' text box, because the SkyT branch below does not touch it.
            JETIaltAddrButton.Visible = True
            ' While the panel is shown, JETIaltAddr mirrors JETIaltID. This If/Else does the same
            ' as assigning the flag straight to Visible.
            If JETIaltID Then
                JETIaltAddr.Visible = True
            Else
                JETIaltAddr.Visible = False
            End If
            ' On the SkyT path JETIexTextBox.Text is not rewritten. The box only gets hidden, and
            ' it keeps whatever list an earlier call wrote.
            If SkyT Then 'Only conf B in case of SkySensors Telemetry
                JETIEXconf.Visible = False
                JETIexTextBox.Visible = False
            Else
                ' JeConf is compared as a string. A value outside "0" to "3" matches no Case, so
                ' the text box stays visible with its previous text. Each branch that does match
                ' replaces the whole Text instead of appending to it.
                Select Case JeConf 'selected configuration
                    Case "0"
                        ' The four flag tests are mutually exclusive and cover every combination,
                        ' so exactly one text is written for configuration "0". The same holds for
                        ' configuration "3".
                        If CVSena = False And HVBECena = False Then
                            ' Every list joins its lines with vbLf and starts with the same nine
                            ' Base values. Only the equipment id, the header and the entries from
                            ' 10 upward differ between branches. A change to a Base line therefore
                            ' has to be repeated in all twelve assignments of this method.
                            JETIexTextBox.Text = "                    [equipment id A]" & vbLf &
                                             "Base" & vbLf &
                                             "---------" & vbLf &
                                             "1 U battery nn.n V (main battery voltage)" & vbLf &
                                             "2 I motor   nnn.n A (motor current)" & vbLf &
                                             "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                             "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                             "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                             "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                             "7 throttle  nnn % (0..100)" & vbLf &
                                             "8 PWM       nnn % (0..100)" & vbLf &
                                             "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf & "+" & vbLf & vbLf &
                                             "Conf 0 (JLog-own sensors + RPMmot)" & vbLf &
                                             "-------------------------------------------------------------" & vbLf &
                                             "ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                             "10 extTemp1 [-]nn.n °C (t-sensor 1/3)" & vbLf &
                                             "11 extTemp2 [-]nn.n °C (t-sensor 2/3)" & vbLf &
                                             "12 extRPM   nnnnn rpm" & vbLf &
                                             "13 Speed    nnn km/h (Pitot SM#256x)" & vbLf &
                                             "14 MaxSpd   nnn km/h (max speed)" & vbLf &
                                             "15 RPMmot   nnnnn rpm (motor rpm)"
                        End If
                        ' With CVSena, slots 10 and 12 show cell readings when a pack is
                        ' recognized and pin voltages when it is not. This pushes extTemp2 and
                        ' extRPM out of the list.
                        If CVSena = True And HVBECena = False Then
                            ' The indented lines marked "*" give the fallback for the entry just
                            ' above them and carry no number of their own, so the list still ends
                            ' at 15. The header also changes to "Double ADAPTIVE ASSIGNMENT"
                            ' whenever CVSena is set in this configuration.
                            JETIexTextBox.Text = "                    [equipment id A]" & vbLf &
                                             "Base" & vbLf &
                                             "---------" & vbLf &
                                             "1 U battery nn.n V (main battery voltage)" & vbLf &
                                             "2 I motor   nnn.n A (motor current)" & vbLf &
                                             "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                             "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                             "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                             "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                             "7 throttle  nnn % (0..100)" & vbLf &
                                             "8 PWM       nnn % (0..100)" & vbLf &
                                             "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf & "+" & vbLf & vbLf &
                                             "Conf 0 (JLog-own sensors + RPMmot)" & vbLf &
                                             "-------------------------------------------------------------" & vbLf &
                                             "Double ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                             "10 LCV      n.nnn V If pack recognized" & vbLf &
                                             " *  VoltPin1 nn.nn V If no pack" & vbLf &
                                             "11 extTemp1 [-]nn.n °C (t-sensor 1/3)" & vbLf &
                                             "12 LCN      nn If pack recognized" & vbLf &
                                             " *  VoltPin2 nn V If no pack" & vbLf &
                                             "13 Speed    nnn km/h (Pitot SM#256x)" & vbLf &
                                             "14 MaxSpd   nnn km/h (max speed)" & vbLf &
                                             "15 RPMmot   nnnnn rpm (motor rpm)"
                        End If
                        ' HVBECena alone replaces extTemp2 in slot 11 with hvbecTemp. Everything
                        ' else matches the list with neither flag set.
                        If CVSena = False And HVBECena = True Then
                            ' Example: CVSena False, HVBECena True and JeConf "0" give slot 10
                            ' extTemp1, slot 11 hvbecTemp and slot 12 extRPM. The header keeps "+
                            ' RPMmot" because slot 15 is still RPMmot.
                            JETIexTextBox.Text = "                    [equipment id A]" & vbLf &
                                             "Base" & vbLf &
                                             "---------" & vbLf &
                                             "1 U battery nn.n V (main battery voltage)" & vbLf &
                                             "2 I motor   nnn.n A (motor current)" & vbLf &
                                             "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                             "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                             "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                             "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                             "7 throttle  nnn % (0..100)" & vbLf &
                                             "8 PWM       nnn % (0..100)" & vbLf &
                                             "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf & "+" & vbLf & vbLf &
                                             "Conf 0 (JLog-own sensors + RPMmot)" & vbLf &
                                             "-------------------------------------------------------------" & vbLf &
                                             "ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                             "10 extTemp1 [-]nn.n °C (t-sensor 1/3)" & vbLf &
                                             "11 hvbecTemp nnn °C" & vbLf &
                                             "12 extRPM   nnnnn rpm" & vbLf &
                                             "13 Speed    nnn km/h (Pitot SM#256x)" & vbLf &
                                             "14 MaxSpd   nnn km/h (max speed)" & vbLf &
                                             "15 RPMmot   nnnnn rpm (motor rpm)"
                        End If
                        ' With both flags, slots 10 to 12 are taken by LCV, hvbecTemp and LCN.
                        ' Slot 15 is the only place left for an extra sensor, and what it shows
                        ' depends on tempsensor and rpmSENSOR.
                        If CVSena = True And HVBECena = True Then
                            ' Pitot is treated like "-" here: neither puts extTemp1 into slot 15.
                            If tempsensor = "-" Or tempsensor = "Pitot" Then
                                ' "-" keeps RPMmot in slot 15. Any other rpmSENSOR text puts
                                ' extRPM there instead and drops "+ RPMmot" from the header.
                                If rpmSENSOR.Text = "-" Then
                                    ' The header and slot 15 change together. This branch keeps "+
                                    ' RPMmot" because slot 15 is RPMmot, while both lists that put
                                    ' an external sensor in slot 15 drop that part of the header.
                                    JETIexTextBox.Text = "                    [equipment id A]" & vbLf &
                                     "Base" & vbLf &
                                     "---------" & vbLf &
                                     "1 U battery nn.n V (main battery voltage)" & vbLf &
                                     "2 I motor   nnn.n A (motor current)" & vbLf &
                                     "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                     "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                     "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                     "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                     "7 throttle  nnn % (0..100)" & vbLf &
                                     "8 PWM       nnn % (0..100)" & vbLf &
                                     "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf & "+" & vbLf & vbLf &
                                     "Conf 0 (JLog-own sensors + RPMmot)" & vbLf &
                                     "-------------------------------------------------------------" & vbLf &
                                     "Double ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                     "10 LCV      n.nnn V If pack recognized" & vbLf &
                                     " *  VoltPin1 nn.nn V If no pack" & vbLf &
                                     "11 hvbecTemp nnn °C" & vbLf &
                                     "12 LCN      nn If pack recognized" & vbLf &
                                     " *  VoltPin2 nn V If no pack" & vbLf &
                                     "13 Speed    nnn km/h (Pitot SM#256x)" & vbLf &
                                     "14 MaxSpd   nnn km/h (max speed)" & vbLf &
                                     "15 RPMmot   nnnnn rpm (motor rpm)"
                                Else
                                    ' Example: tempsensor "-" and rpmSENSOR.Text "3" land here, so
                                    ' slot 15 is listed as extRPM. rpmSENSOR.Text is compared only
                                    ' with "-", so any other text at all selects this list.
                                    JETIexTextBox.Text = "                    [equipment id A]" & vbLf &
                                     "Base" & vbLf &
                                     "---------" & vbLf &
                                     "1 U battery nn.n V (main battery voltage)" & vbLf &
                                     "2 I motor   nnn.n A (motor current)" & vbLf &
                                     "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                     "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                     "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                     "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                     "7 throttle  nnn % (0..100)" & vbLf &
                                     "8 PWM       nnn % (0..100)" & vbLf &
                                     "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf & "+" & vbLf & vbLf &
                                     "Conf 0 (JLog-own sensors)" & vbLf &
                                     "-------------------------------------------------------------" & vbLf &
                                     "Double ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                     "10 LCV      n.nnn V If pack recognized" & vbLf &
                                     " *  VoltPin1 nn.nn V If no pack" & vbLf &
                                     "11 hvbecTemp nnn °C" & vbLf &
                                     "12 LCN      nn If pack recognized" & vbLf &
                                     " *  VoltPin2 nn V If no pack" & vbLf &
                                     "13 Speed    nnn km/h (Pitot SM#256x)" & vbLf &
                                     "14 MaxSpd   nnn km/h (max speed)" & vbLf &
                                     "15 extRPM   nnnnn rpm"
                                End If
                            Else
                                ' A temperature sensor wins over an rpm sensor. rpmSENSOR is not
                                ' consulted on this path, and slot 15 always shows extTemp1.
                                JETIexTextBox.Text = "                    [equipment id A]" & vbLf &
                                     "Base" & vbLf &
                                     "---------" & vbLf &
                                     "1 U battery nn.n V (main battery voltage)" & vbLf &
                                     "2 I motor   nnn.n A (motor current)" & vbLf &
                                     "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                     "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                     "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                     "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                     "7 throttle  nnn % (0..100)" & vbLf &
                                     "8 PWM       nnn % (0..100)" & vbLf &
                                     "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf & "+" & vbLf & vbLf &
                                     "Conf 0 (JLog-own sensors)" & vbLf &
                                     "-------------------------------------------------------------" & vbLf &
                                     "Double ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                     "10 LCV      n.nnn V If pack recognized" & vbLf &
                                     " *  VoltPin1 nn.nn V If no pack" & vbLf &
                                     "11 hvbecTemp nnn °C" & vbLf &
                                     "12 LCN      nn If pack recognized" & vbLf &
                                     " *  VoltPin2 nn V If no pack" & vbLf &
                                     "13 Speed    nnn km/h (Pitot SM#256x)" & vbLf &
                                     "14 MaxSpd   nnn km/h (max speed)" & vbLf &
                                     "15 extTemp1 [-]nn.n °C (t-sensor 1/3)"
                            End If
                        End If
                    ' Fixed list: configuration 1 ignores CVSena, HVBECena, tempsensor and
                    ' rpmSENSOR.
                    Case "1"
                        ' Configuration 1 has no adaptive slots. Slot 10 is RPMmot and slots 11 to
                        ' 15 are minimum or maximum values, so beyond JeConf and SkyT nothing on
                        ' the form changes what is shown.
                        JETIexTextBox.Text = "                    [equipment id A]" & vbLf &
                                         "Base" & vbLf &
                                         "---------" & vbLf &
                                         "1 U battery nn.n V (main battery voltage)" & vbLf &
                                         "2 I motor   nnn.n A (motor current)" & vbLf &
                                         "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                         "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                         "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                         "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                         "7 throttle  nnn % (0..100)" & vbLf &
                                         "8 PWM       nnn % (0..100)" & vbLf &
                                         "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf & "+" & vbLf & vbLf &
                                         "Conf 1 (RPMmot + min/Max)" & vbLf &
                                         "----------------------------------------------" & vbLf &
                                         "FIX ASSIGNMENT" & vbLf & vbLf &
                                         "10 RPMmot   nnnnn rpm (motor rpm)" & vbLf &
                                         "11 Ubat Min nn.n V (min main voltage)" & vbLf &
                                         "12 Ubec Min n.n V (min BEC voltage)" & vbLf &
                                         "13 Imot Max nnn.n A (max motor current)" & vbLf &
                                         "14 Ibec Max nn.n A (max BEC current)" & vbLf &
                                         "15 PowerMax nnnnn W (max motor power)"

                    ' Also a fixed list. LCV and LCN are listed even when CVSena is off, with "If
                    ' pack On CVS" as the condition shown to the user.
                    Case "2"
                        ' hvbecTemp, both extTemp entries and extRPM are listed here whatever
                        ' HVBECena, tempsensor or rpmSENSOR hold. RPMmot does not appear, which is
                        ' why the header has no "+ RPMmot".
                        JETIexTextBox.Text = "                    [equipment id A]" & vbLf &
                                         "Base" & vbLf &
                                         "---------" & vbLf &
                                         "1 U battery nn.n V (main battery voltage)" & vbLf &
                                         "2 I motor   nnn.n A (motor current)" & vbLf &
                                         "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                         "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                         "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                         "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                         "7 throttle  nnn % (0..100)" & vbLf &
                                         "8 PWM       nnn % (0..100)" & vbLf &
                                         "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf & "+" & vbLf & vbLf &
                                         "Conf 2 (JLog-own sensors)" & vbLf &
                                         "------------------------------------------------------------" & vbLf &
                                         "FIX ASSIGNMENT" & vbLf & vbLf &
                                         "10 LCV      n.nnn V If pack On CVS" & vbLf &
                                         "11 hvbecTemp nnn °C" & vbLf &
                                         "12 LCN      nn If pack On CVS" & vbLf &
                                         "13 extTemp1 [-]nn.n °C (t-sensor 1/3)" & vbLf &
                                         "14 extTemp2 [-]nn.n °C (t-sensor 2/3)" & vbLf &
                                         "15 extRPM   nnnnn rpm"

                    ' Configuration 3 reports under equipment id B and lists 12 values instead of
                    ' 15, as the text itself explains.
                    Case "3"
                        ' Unlike configuration "0", there is no tempsensor or rpmSENSOR sub-choice
                        ' here. The two flags alone pick one of the four lists.
                        If CVSena = False And HVBECena = False Then
                            ' This list has no "+" line after the Base block. The note about
                            ' reduced packets sits between the Base block and the separator line
                            ' instead.
                            JETIexTextBox.Text = "                    [equipment id B]" & vbLf &
                                         "Base" & vbLf &
                                         "---------" & vbLf &
                                         "1 U battery nn.n V (main battery voltage)" & vbLf &
                                         "2 I motor   nnn.n A (motor current)" & vbLf &
                                         "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                         "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                         "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                         "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                         "7 throttle  nnn % (0..100)" & vbLf &
                                         "8 PWM       nnn % (0..100)" & vbLf &
                                         "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf &
                                         "Reduced number Of data packets To avoid possible timeouts If together With more than 2..3 sensors behind an Expander E4 EX." & vbLf &
                                         "------------------------------------------------------------" & vbLf &
                                         "ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                         "10 extTemp1 [-]nn.n °C (t-sensor 1/3)" & vbLf &
                                         "11 RPMmot   nnnnn rpm (motor rpm)" & vbLf &
                                         "12 extRPM   nnnnn rpm"
                        End If
                        ' HVBECena puts hvbecTemp in slot 11 in place of RPMmot.
                        If CVSena = False And HVBECena = True Then
                            ' Example: JeConf "3", CVSena False and HVBECena True give equipment
                            ' id B with slot 10 extTemp1, slot 11 hvbecTemp and slot 12 extRPM.
                            ' Motor rpm is not listed at all in this combination.
                            JETIexTextBox.Text = "                    [equipment id B]" & vbLf &
                                         "Base" & vbLf &
                                         "---------" & vbLf &
                                         "1 U battery nn.n V (main battery voltage)" & vbLf &
                                         "2 I motor   nnn.n A (motor current)" & vbLf &
                                         "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                         "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                         "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                         "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                         "7 throttle  nnn % (0..100)" & vbLf &
                                         "8 PWM       nnn % (0..100)" & vbLf &
                                         "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf &
                                         "Reduced number Of data packets To avoid possible timeouts If together With more than 2..3 sensors behind an Expander E4 EX." & vbLf &
                                         "------------------------------------------------------------" & vbLf &
                                         "ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                         "10 extTemp1 [-]nn.n °C (t-sensor 1/3)" & vbLf &
                                         "11 hvbecTemp nnn °C" & vbLf &
                                         "12 extRPM   nnnnn rpm"
                        End If
                        ' CVSena puts LCV and LCN in slots 10 and 12, dropping extTemp1 and
                        ' extRPM. Unlike configuration 0, no VoltPin fallback is listed.
                        If CVSena = True And HVBECena = False Then
                            ' RPMmot keeps slot 11 here because HVBECena is off. Compare the list
                            ' below, where hvbecTemp pushes it out.
                            JETIexTextBox.Text = "                    [equipment id B]" & vbLf &
                                         "Base" & vbLf &
                                         "---------" & vbLf &
                                         "1 U battery nn.n V (main battery voltage)" & vbLf &
                                         "2 I motor   nnn.n A (motor current)" & vbLf &
                                         "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                         "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                         "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                         "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                         "7 throttle  nnn % (0..100)" & vbLf &
                                         "8 PWM       nnn % (0..100)" & vbLf &
                                         "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf &
                                         "Reduced number Of data packets To avoid possible timeouts If together With more than 2..3 sensors behind an Expander E4 EX." & vbLf &
                                         "------------------------------------------------------------" & vbLf &
                                         "ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                         "10 LCV      n.nnn V If pack recognized" & vbLf &
                                         "11 RPMmot   nnnnn rpm (motor rpm)" & vbLf &
                                         "12 LCN      nn If pack recognized"
                        End If
                        ' With both flags, hvbecTemp takes slot 11 between LCV and LCN. Neither
                        ' RPMmot nor any external sensor remains in the list.
                        If CVSena = True And HVBECena = True Then
                            ' This is the shortest list in the method. Apart from the nine Base
                            ' values, only the two cell entries and hvbecTemp are listed.
                            JETIexTextBox.Text = "                    [equipment id B]" & vbLf &
                                         "Base" & vbLf &
                                         "---------" & vbLf &
                                         "1 U battery nn.n V (main battery voltage)" & vbLf &
                                         "2 I motor   nnn.n A (motor current)" & vbLf &
                                         "3 RPMuni    nnnn rpm (rotor speed)" & vbLf &
                                         "4 mAh       nnnnn mAh (used capacity)" & vbLf &
                                         "5 Ubec      n.n V (BEC output voltage)" & vbLf &
                                         "6 Ibec      nn.n A (BEC output current)" & vbLf &
                                         "7 throttle  nnn % (0..100)" & vbLf &
                                         "8 PWM       nnn % (0..100)" & vbLf &
                                         "9 temp FET  nnn °C (temp power FETs)" & vbLf & vbLf &
                                         "Reduced number Of data packets To avoid possible timeouts If together With more than 2..3 sensors behind an Expander E4 EX." & vbLf &
                                         "------------------------------------------------------------" & vbLf &
                                         "ADAPTIVE ASSIGNMENT" & vbLf & vbLf &
                                         "10 LCV      n.nnn V If pack recognized" & vbLf &
                                         "11 hvbecTemp nnn °C" & vbLf &
                                         "12 LCN      nn If pack recognized"
                        End If
                End Select
            End If
        Else
            ' JETIaltAddr is hidden here whatever JETIaltID is, so the address field is never left
            ' showing without its button.
            JETIEXconf.Visible = False
            ' Hiding does not clear the text box. If the panel is later shown on a path that does
            ' not rewrite it, such as a JeConf outside "0" to "3", the last list written appears
            ' again.
            JETIexTextBox.Visible = False
            JETIaltAddrButton.Visible = False
            ' JETIaltID itself is not changed here. The next call that shows the panel sets
            ' JETIaltAddr.Visible from that flag again.
            JETIaltAddr.Visible = False
        End If
    End Sub
End Class
