' Maps the selected ESC, telemetry type, display box and GPS onto the form's port pins. Each
' routine checks radio buttons, writes pin labels and records which ports are taken in shared
' flags such as Osig, Jsig and Csig. It also sets bits in confblock. ClearUtilization wipes those
' flags and labels. The other utilization routines only add assignments, so they depend on that
' reset to avoid leftover pins. CheckGPS and BOXutilization take a port only when its flags show
' it free; otherwise they deselect the device with a sound and a message. The temperature, RPM and
' data-bus handlers turn a selection into confblock bits and control visibility, then call
' CheckPins to refresh pin colours.
Imports System.ComponentModel
Imports System.IO.Ports

Partial Public Class frmUSB
    Inherits Form

#Region "utilization and config"

    ''' <summary>
    ''' Picks a port for the GPS speed sensor in priority order: port 1 (Osig), then the JIVE port,
    ''' then the COM port. It only acts when GPS &gt; 0. It depends on selectedGPS being 0 on entry,
    ''' which ClearUtilization ensures. Each later test requires selectedGPS = 0, so at most one
    ''' port is claimed per call. Example: port 1 is already taken (Osig True), noJIVE is False and
    ''' Jsig is False, so selectedGPS becomes 2 and the JIVE signal pin is labelled.
    ''' </summary>
    Private Sub CheckGPS() 'meant is rather "selecting the right port for connecting"

        If GPS > 0 Then
            ' Port 1 is free, so the GPS takes it and marks Osig as taken. selectedGPS becomes 1,
            ' which blocks the two fallbacks below.
            If Not Osig Then
                selectedGPS = 1
                Osig = True
                RB1optSig.Checked = True
                Text1optSig.Text = "SM GPS-Logger MPX" ' connected to SbusTEL
                GBspeedalarms.Visible = True
                RB1optGND.Checked = True
            End If
            ' The JIVE fallback is used only when port 1 was already taken and the JIVE port is
            ' neither disabled (noJIVE) nor occupied (Jsig). VB And/Or evaluate both sides, which
            ' is harmless here because all operands are plain flags.
            If selectedGPS = 0 And Osig And (Not noJIVE And Not Jsig) Then ' no BEC or Battery data from ESC but free JIVE port
                selectedGPS = 2
                Jsig = True
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "SM GPS-Logger MPX" ' connected to JIVESIG
                GBspeedalarms.Visible = True
                RB2jiveGND.Checked = True
            End If
            ' The COM fallback is used only when port 1 is taken and the JIVE port is disabled or
            ' occupied, while COM is neither disabled (noCOM) nor occupied (Csig).
            If selectedGPS = 0 And Osig And (noJIVE Or Jsig) And Not (noCOM Or Csig) Then ' no BEC or Battery data from ESC and no free JIVE port but free COM ports
                selectedGPS = 3
                Csig = True
                RB3comSig.Checked = True
                Text3comSig.Text = "SM GPS-Logger MPX" ' connected to COM SIG
                GBspeedalarms.Visible = True
                RB3comGND.Checked = True
            End If

            ' No port was free. The GPS is deselected by switching SpeedSensor to the non-GPS
            ' label that matches the current Pitot value, and the speed alarm group is hidden.
            ' selectedGPS stays 0, so the bits written below are cleared.
            If selectedGPS = 0 Then 'no port available for GPS
                If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                If language = "DE" Then
                    MsgBox("Speed Sensor SM#2750/SM#2701 (GPS) :  " & vbLf & "Kein Port verfügbar für GPS." & vbLf & "Sensor abgewählt")
                Else
                    MsgBox("Speed Sensor SM#2750/SM#2701 (GPS):" & vbLf & "No port available for GPS." & vbLf & "Sensor deselected")
                End If
                ' The Pitot-to-label chain maps pitot1, pitot13, pitot15, pitot2, pitot23 and
                ' pitot25 to their text. Any other value falls through to "none".
                If Pitot = pitot1 Then
                    SpeedSensor.Text = "Pitot0"
                Else
                    If Pitot = pitot13 Then
                        SpeedSensor.Text = "P0-3"
                    Else
                        If Pitot = pitot15 Then
                            SpeedSensor.Text = "P0-5"
                        Else
                            If Pitot = pitot2 Then
                                SpeedSensor.Text = "Pitot1"
                            Else
                                If Pitot = pitot23 Then
                                    SpeedSensor.Text = "P1-3"
                                Else
                                    If Pitot = pitot25 Then
                                        SpeedSensor.Text = "P1-5"
                                    Else
                                        SpeedSensor.Text = "none"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                GBspeedalarms.Visible = False
            End If

            'Set RX CONFIG:
            confblock(3) = confblock(3) And &H3FFF 'clear Type (COM) bits
            ' Bits 14–15 hold the port number as 0–3. Example: selectedGPS = 3 adds &H4000 * 3 =
            ' &HC000, setting both bits. selectedGPS = 0 leaves them cleared.
            confblock(3) = confblock(3) + (&H4000 * selectedGPS) 'add Type (MPX/GPS)

        End If

    End Sub

    ''' <summary>
    ''' Labels the pins used by the ESC selected in ESCtype and derives the Have* capability flags
    ''' from it. Those flags then decide which current, voltage, BEC and FET-temperature alarm
    ''' controls are visible. Labels are only written here, never cleared; ClearUtilization resets
    ''' them.
    ''' </summary>
    Private Sub ESCutilization()

        ' These are the defaults for a telemetry-capable ESC: current, battery voltage and FET
        ' temperature are available, BEC data is not. Each Case below only overrides what differs.
        HaveCURRENT = True
        HaveUBAT = True
        HaveUBEC = False
        HaveIBEC = False
        HaveTFET = True

        'General Port Description
        P21CUT.Visible = False
        ' Both CUT markers start hidden. Only the cases that need a wire cut make one visible
        ' again.
        P22CUT.Visible = False

        Select Case ESCtype

            ' ESCtype 1 uses the JIVE centre pin for its signal. That is why BOXutilization
            ' refuses the Unidisplay, which needs that pin, when ESCtype is 1.
            Case 1
                RB2jiveCentre.Checked = True
                Text2jiveCentre.Text = "JIVE/HeliJIVE SIG /red"
                Text2jiveSig.Text = "/yellow          CUT!"
                P21CUT.Visible = True
                RB2jiveGND.Checked = True
                HaveUBEC = True
                HaveIBEC = True

            Case 2

                RB5kosmik.Checked = True
                Text5kosmik.Text = "KOSMIK"

                HaveUBEC = True
                HaveIBEC = True

            Case 3

                RB5kosmik.Checked = True
                Text5kosmik.Text = "JIVE Pro"
                'just same as KOSMIK physically
                HaveUBEC = True
                HaveIBEC = True

            Case 40

                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "YGE LVT|HVT  sig"
                RB2jiveGND.Checked = True
                'Firmware version 1.03 does accept forwarded remote logs on serial TEL but Voltage issues pitch command instead to BLC
                HaveUBEC = False
                HaveIBEC = False

            Case 41
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "YGE LVT|HVT+BEC sig"
                Text2jiveCentre.Text = "/red               CUT!"
                P22CUT.Visible = True
                RB2jiveGND.Checked = True
                HaveUBEC = True
                HaveIBEC = True

            Case 50
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "Scorpion Tribunus  sig"
                RB2jiveGND.Checked = True
                HaveUBEC = True
                HaveIBEC = False

            Case 60
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "PX4 SERIAL 4 Rx"
                RB2jiveCentre.Checked = True
                Text2jiveCentre.Text = "PX4 SERIAL 4 Tx"
                RB2jiveGND.Checked = True
                HaveUBEC = False
                HaveIBEC = False

            ' ESCtype 4 normally routes throttle through port 1. With TELtype 6, port 1 is used by
            ' that telemetry, so the throttle lines move to the COM signal and plus pins instead.
            Case 4
                If Not TELtype = 6 Then
                    RB1optSig.Checked = True
                    Text1optSig.Text = "throttle S32 --> CC"
                    RB1optCentre.Checked = True
                    Text1optCentre.Text = "throttle Rx/FBL --> S32"
                    RB1optGND.Checked = True
                Else
                    RB3comSig.Checked = True
                    Text3comSig.Text = "throttle S32 --> CC"
                    RB3comPlusIn.Checked = True
                    Text3comPlusIn.Text = "throttle Rx/FBL --> S32"
                    RB3comGND.Checked = True
                End If

            Case 5
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "BLC+T (telemetry)"
                Text2jiveCentre.Text = "/red               CUT!"
                P22CUT.Visible = True
                RB2jiveGND.Checked = True
            Case 6
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "MEZON (telemetry)"
                Text2jiveCentre.Text = "/red               CUT!"
                P22CUT.Visible = True
                RB2jiveGND.Checked = True
                If Not MEZONopto Then
                    HaveUBEC = True
                    HaveIBEC = True
                End If
            ' For ESCtype 7 and 8, current is kept only when C200 is set. Battery voltage and FET
            ' temperature are always dropped.
            Case 7
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "Hobbywing Pv3  sig"
                Text2jiveCentre.Text = "/red               CUT!"
                P22CUT.Visible = True
                RB2jiveGND.Checked = True
                If Not C200 Then HaveCURRENT = False
                HaveUBAT = False
                HaveTFET = False
            Case 8
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "Hobbywing Pv3  sig"
                Text2jiveCentre.Text = "/red               CUT!"
                P22CUT.Visible = True
                RB2jiveGND.Checked = True
                ' The C200 line goes on port 1 unless TELtype 5 is selected. Case 20 uses the same
                ' rule.
                If Not TELtype = 5 Then
                    'give C200 a C200 line, just in case I'm wrong
                    RB1optSig.Checked = True
                    Text1optSig.Text = "C200"
                    RB1optCentre.Checked = True
                    Text1optCentre.Text = "<+> --> C200"
                    RB1optGND.Checked = True
                End If
                If Not C200 Then HaveCURRENT = False
                HaveUBAT = False
                HaveTFET = False

            Case 9
                ' ESCtype 9 relabels the JIVE GND pin. The reset of that label after the Select
                ' skips this type so the relabel survives.
                RB2jiveCentre.Checked = True
                Text2jiveCentre.Text = "KingKong III sig /black"
                Text2jiveGND.Text = """USB"" /green     GND" ' NEVER use GND
                Text2jiveSig.Text = """USB"" /white [unused]"
                RB2jiveGND.Checked = True

            Case 10
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "HERKULES III  sig"
                RB2jiveGND.Checked = True
                HaveCURRENT = False
                HaveTFET = False
                HaveUBAT = False
                HaveUBEC = False
                HaveIBEC = False

            Case 11
                RB6canbus.Checked = True
                Text6canbus.Text = "DJI NAZA PMU"
                HaveTFET = False
                HaveCURRENT = False
                HaveUBEC = False
                HaveIBEC = False

            ' Current stays available only if AC3CS or C200 is set. Example: both False drops
            ' HaveCURRENT, which hides the mAh limit and motor-current alarm below.
            Case 12, 120
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "AC-3Xv3  sig"
                RB2jiveGND.Checked = True
                'If you have an e-flite ESC that always pulls 0A try with C200
                If Not AC3CS And Not C200 Then HaveCURRENT = False
                HaveUBEC = True
                HaveTFET = False

            Case 13, 14, 15
                RB2jiveSig.Checked = True
                Text2jiveSig.Text = "Hobbywing Pv4  sig"
                Text2jiveCentre.Text = "/red               CUT!"
                P22CUT.Visible = True
                RB2jiveGND.Checked = True
                ' Pv4 types drop current only when HW460 is set and C200 is not.
                If HW460 And Not C200 Then HaveCURRENT = False

            Case 20 'C200
                If Not TELtype = 5 Then
                    'give C200 a C200 line, just in case I'm wrong
                    RB1optSig.Checked = True
                    Text1optSig.Text = "C200"
                    RB1optCentre.Checked = True
                    Text1optCentre.Text = "<+> --> C200"
                    RB1optGND.Checked = True
                End If
                If Not C200 Then HaveCURRENT = False
                HaveUBAT = False
                HaveTFET = False

            ' ESCtype 0 keeps current only through C200, and keeps the default HaveUBEC of False.
            ' Case Else drops every measurement except UBEC, which is already False.
            Case 0
                If Not C200 Then HaveCURRENT = False
                HaveUBAT = False
                HaveIBEC = False
                HaveTFET = False

            Case Else
                HaveCURRENT = False
                HaveUBAT = False
                HaveIBEC = False
                HaveTFET = False

        End Select

        ' Restores the plain GND label that an earlier selection of ESCtype 9 may have
        ' overwritten.
        If Not ESCtype = 9 Then Text2jiveGND.Text = "GND" ' NEVER use GND because USB '*

        'mAh Limit and imot alarm button:
        If HaveCURRENT Then
            CapLimitLabel.Visible = True
            CapaLimit.Visible = True
            CapLimitUnit.Visible = True
            mAhPreWarnButton.Visible = True
            GBimotalarm.Visible = True
        Else
            CapLimitLabel.Visible = False
            CapaLimit.Visible = False
            CapLimitUnit.Visible = False
            mAhPreWarnButton.Visible = False
            GBimotalarm.Visible = False
        End If

        'Voltage limits and input switch
        If HaveUBAT Or CVSena Then
            VolLimitLabel.Visible = True
            VolLimit0.Visible = True
            VolLimitLabel2.Visible = True
            VolLimit1.Visible = True
        Else
            VolLimitLabel.Visible = False
            VolLimit0.Visible = False
            VolLimitLabel2.Visible = False
            VolLimit1.Visible = False
        End If

        'BEC overload
        If HaveUBEC Or HVBECena Then
            GBubecdipalarm.Visible = True
        Else
            GBubecdipalarm.Visible = False
        End If

        'TFET limit
        If HaveTFET Then
            tempPAlabel.Visible = True
            tempPAlimit.Visible = True
            tempPAlabel2.Visible = True
            ' ESCtype 60 keeps the temperature limit but drops the "FET's" wording from its unit
            ' label.
            If ESCtype = 60 Then ' PX4
                tempPAlabel2.Text = "      °C"
            Else
                tempPAlabel2.Text = "FET's °C"
            End If
        Else
            tempPAlabel.Visible = False
            tempPAlimit.Visible = False
            tempPAlabel2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Labels the pins for the telemetry type in TELtype and records in SupplyPin which connector
    ''' carries the supply input. The values are 1 for COM plus, 2 for S-bus plus and 3 for the
    ''' Spektrum connector. The chosen supply label is coloured red.
    ''' </summary>
    Private Sub TELutilization()

        'remove object marking green color if it was set green for alternative assignment by OPTput
        If Text1optSig.BackColor = Color.LightGreen Then Text1optSig.BackColor = diagbackcolor ' assuming FrSky default
        If Text2jiveSig.BackColor = Color.LightGreen Then Text2jiveSig.BackColor = diagbackcolor ' assuming FrSky default

        Select Case TELtype
            Case 1 ' Multiplex
                RB3comSig.Checked = True
                Text3comSig.Text = "Multiplex telemetry"
                RB3comPlusIn.Checked = True
                Text3comPlusIn.Text = "<+> supply voltage (in)"
                SupplyPin = 1
                Text3comPlusIn.BackColor = Color.Red
                RB3comGND.Checked = True
            Case 2 ' JETI
                RB3comSig.Checked = True
                Text3comSig.Text = "JETI telemetry"
                RB3comPlusIn.Checked = True
                Text3comPlusIn.Text = "<+> supply voltage (in)"
                SupplyPin = 1
                Text3comPlusIn.BackColor = Color.Red
                RB3comGND.Checked = True
            Case 3 ' HoTT
                RB3comSig.Checked = True
                Text3comSig.Text = "HoTT telemetry"
                RB3comPlusIn.Checked = True
                Text3comPlusIn.Text = "<+> supply voltage (in)"
                SupplyPin = 1
                Text3comPlusIn.BackColor = Color.Red
                RB3comGND.Checked = True
            Case 4 ' FUTABA
                RB4sbusSig.Checked = True
                Text4sbusSig.Text = "FUTABA telemetry"
                RB4sbusPlusInOut.Checked = True
                ' The S-bus plus pin is claimed as supply input only when BOXtype is not 10 and
                ' SBplusOUT is not set. Otherwise SupplyPin keeps its earlier value and no red
                ' marking is applied.
                If Not BOXtype = 10 And Not SBplusOUT Then 'Box10 does not connects to plus because of BEC input
                    Text4sbusPlusInOut.Text = "<+> supply voltage (in)"
                    SupplyPin = 2
                    Text4sbusPlusInOut.BackColor = Color.Red
                End If
                RB4sbusGND.Checked = True
            Case 5 ' SPEKTRUM
                RB8spek.Checked = True
                Text8spekLeft.Text = "<+>"
                SupplyPin = 3
                Text8spekLeft.BackColor = Color.Red
                Text8spekRight.Text = "TM1000"
            Case 14 ' SPEKTRUM SRXL has "SAT" or "SAT2" for SRXLrrx
                RB3comSig.Checked = True
                Text3comSig.Text = "<--> SPEKTRUM SRXL"
                RB3comPlusIn.Checked = True
                Text3comPlusIn.Text = "<+> supply voltage (in)"
                SupplyPin = 1
                Text3comPlusIn.BackColor = Color.Red
                RB3comGND.Checked = True
                If Text1optSig.BackColor = Color.LightGreen Then Text1optSig.BackColor = diagbackcolor
                If Text2jiveSig.BackColor = Color.LightGreen Then Text2jiveSig.BackColor = diagbackcolor

                ' The remote receiver goes on port 1 unless ESCtype is 4, 2, 3 or 0, in which case
                ' it goes on port 2. Bit 3 of confblock(117) records the choice: 0 for port 1 and
                ' 1 for port 2.
                If SRXLrrx Then
                    If Not ESCtype = 4 And Not ESCtype = 2 And Not ESCtype = 3 And Not ESCtype = 0 Then ' not with PT GOVERNOR, HiTec, Kosmik nor any BEC
                        RB1optSig.Checked = True
                        Text1optSig.Text = "Remote Rx (""Sat"") -->"
                        RB1optGND.Checked = True
                        SRXLrrxP2 = False
                        confblock(117) = confblock(117) And &HFFF7 'port1 --> clear bit 3 = OptTEL
                        'mark that port as assigned green:
                        Text1optSig.BackColor = Color.LightGreen
                    Else ' must be port 2
                        RB2jiveSig.Checked = True
                        Text2jiveSig.Text = "Remote Rx (""Sat"") -->"
                        RB2jiveGND.Checked = True
                        SRXLrrxP2 = True
                        ' The bit is cleared before &H8 is added, so it ends at exactly 1 even if
                        ' it was already set. Example: &H000C becomes &H0004, then &H000C.
                        confblock(117) = confblock(117) And &HFFF7 'port2 --> set bit 3 = OptTEL
                        confblock(117) = confblock(117) + &H8
                        'mark that port as assigned green:
                        Text2jiveSig.BackColor = Color.LightGreen
                    End If
                End If
            Case 6 ' HITEC
                RB1optSig.Checked = True
                Text1optSig.Text = "HiTec telemetry /red"
                RB1optCentre.Checked = True
                Text1optCentre.Text = "HiTec telemetry /yellow"
                RB1optGND.Checked = True
                ' With ESCtype 4 the supply input moves from the COM plus pin to the S-bus plus
                ' pin. Port 1 is already used by HiTec here, and COM carries the ESCtype 4
                ' throttle lines in that combination.
                If Not ESCtype = 4 Then 'PTfbl, not to kill potential BEC
                    RB3comPlusIn.Checked = True
                    Text3comPlusIn.Text = "<+> supply voltage (in)"
                    SupplyPin = 1
                    Text3comPlusIn.BackColor = Color.Red
                    RB3comGND.Checked = True
                Else 'fill empty SbusTEL pins instead of COMtel pins
                    RB4sbusPlusInOut.Checked = True
                    Text4sbusPlusInOut.Text = "<+> supply voltage (in)"
                    SupplyPin = 2
                    Text4sbusPlusInOut.BackColor = Color.Red
                    RB4sbusGND.Checked = True
                End If
            Case 7 ' JR, DMSS (spektrum) =PixHawk
                RB3comSig.Checked = True
                Text3comSig.Text = "JR DMSS telemetry"
                RB3comPlusIn.Checked = True
                Text3comPlusIn.Text = "<+> supply voltage (in)"
                SupplyPin = 1
                Text3comPlusIn.BackColor = Color.Red
                RB3comGND.Checked = True
            Case 8 ' FrSky
                RB4sbusSig.Checked = True
                Text4sbusSig.Text = "FrSky s.port telemetry"
                RB4sbusPlusInOut.Checked = True
                If Not BOXtype = 10 And Not SBplusOUT Then
                    Text4sbusPlusInOut.Text = "<+> supply voltage (in)"
                    SupplyPin = 2
                    Text4sbusPlusInOut.BackColor = Color.Red
                End If
                RB4sbusGND.Checked = True
            Case 9 ' OpenFormat Livestream
                RB3comSig.Checked = True
                Text3comSig.Text = "OpenFormat Livestream"
                RB3comPlusIn.Checked = True
                Text3comPlusIn.Text = "<+> supply voltage (in)"
                SupplyPin = 1
                Text3comPlusIn.BackColor = Color.Red
                RB3comGND.Checked = True
            ' Even without telemetry, the COM plus pin is still labelled and used as the supply
            ' input.
            Case 0 ' none
                RB3comPlusIn.Checked = True
                Text3comPlusIn.Text = "<+> supply voltage (in)"
                SupplyPin = 1
                Text3comPlusIn.BackColor = Color.Red
                RB3comGND.Checked = True

        End Select

    End Sub

    ''' <summary>
    ''' Assigns the pins a display box needs, but only if they are free. SmartBox and JETIbox need
    ''' the COM signal pin; the Unidisplay needs the JIVE signal and centre pins. When the pins are
    ''' not free, the box is deselected by setting Displaybox.Text to "none" after a sound and a
    ''' message.
    ''' </summary>
    Private Sub BOXutilization()

        'BOXtype 10 aka "Unidisplay" needs S32-FORWARD-DOWN and S32-BACKWARD-UP
        'BOXtype 2 aka "JETIbox" needs same as TELtype2
        'BOXtype 3 aka "SmartBox" needs same as TELtype1,7

        Select Case BOXtype

            Case 3
                ' The COM port must be neither disabled (noCOM) nor occupied (Csig). Claiming it
                ' sets Csig, which later makes CheckGPS skip COM.
                If Not (noCOM Or Csig) Then
                    Csig = True
                    RB3comSig.Checked = True
                    Text3comSig.Text = "SmartBox <-->"
                    RB3comGND.Checked = True
                Else
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If language = "DE" Then
                        MsgBox("SmartBox:" & vbLf & "Erforderlicher Ports nicht verfügbar." & vbLf & "SmartBox abgewählt")
                    Else
                        MsgBox("SmartBox:" & vbLf & "Required port not available." & vbLf & "SmartBox deselected")
                    End If
                    Displaybox.Text = "none"
                End If

            Case 2
                If Not (noCOM Or Csig) Then
                    Csig = True
                    RB3comSig.Checked = True
                    Text3comSig.Text = "JETIbox <-->"
                    RB3comGND.Checked = True
                Else
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If language = "DE" Then
                        MsgBox("JETIbox:" & vbLf & "Erforderlicher Port nicht verfügbar." & vbLf & "JETIbox abgewählt")
                    Else
                        MsgBox("JETIbox:" & vbLf & "Required port not available." & vbLf & "JETIbox deselected")
                    End If
                    Displaybox.Text = "none"
                End If

            Case 10
                ' ESCtype 1 is excluded because that ESC already occupies the JIVE centre pin that
                ' the "UD --> S32" line needs.
                If Not (noJIVE Or Jsig) And Not ESCtype = 1 Then
                    Jsig = True
                    RB2jiveSig.Checked = True
                    Text2jiveSig.Text = "S32 --> UD"
                    RB2jiveCentre.Checked = True
                    Text2jiveCentre.Text = "UD --> S32"
                    RB2jiveGND.Checked = True
                Else
                    If Not muted Then My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)
                    If language = "DE" Then
                        MsgBox("SM Unidisplay:" & vbLf & "Erforderliche Ports nicht verfügbar." & vbLf & "Unidisplay abgewählt")
                    Else
                        MsgBox("SM Unidisplay:" & vbLf & "Required ports not available." & vbLf & "Unidisplay deselected")
                    End If
                    Displaybox.Text = "none"
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Resets every port-assignment flag, pin label, radio button and supply marking so that the
    ''' utilization routines can rebuild the assignment from scratch.
    ''' </summary>
    Private Sub ClearUtilization()

        mPossiblePlus1 = 5

        'NOTE: alarm config will re-activate affected ports if active

        'remove all auxiliary port assignments 
        Tsens = 0
        Jsig = False
        Ssig = False
        noOPT = False
        noCOM = False
        noJIVE = False
        noSBUS = False
        ' M1–M3 are counted up again by all options entered per FORWARDER, so the count restarts
        ' at 0 here.
        moveables = 0 'M1-M3 ascending by all options entered per FORWARDER
        Aline1Pin = 0
        Aline2Pin = 0
        Rsensor = 0
        selectedGPS = 0
        volt1Pin = 0
        volt2Pin = 0
        pulse1Pin = 0
        pulse2Pin = 0

        'remove all port assignments, except for temp supply port, assigned by ESC selection:
        Osig = False
        Ocentre = False
        OsupplyNeeded = False
        OcentrePlus = False

        'remove all port assignments, except for temp supply port, assigned by BOX selection: Unidisplay, graupner, flashair ...
        Csig = False
        Ccentre = False

        'nothing to remove for CAN bus serial port HAF

        'remove all temp supply assignments except by CANbus (which is not part of USB connection and thus not assigned here) or D8R2's SAT2 (which is added for D8R2)
        If Tsensor = 99 Or Tsensor = tempA1 Or Tsensor = tempA2 Or Tsensor = tempA3 Or Tsensor = tempA4 Or Tsensor = tempA5 Then
            Tsensor = 99
        End If
        If Tsensor = 199 Or Tsensor = tempD1 Or Tsensor = tempD2 Or Tsensor = tempD3 Or Tsensor = tempD4 Or Tsensor = tempD5 Then
            Tsensor = 199
        End If
        SBplusOUT = False 'will be re-checked in parameter config
        PlusThroughCom = False 'will be re-checked in parameter config

        'reset all utilization options:
        RB1optSig.Checked = False
        Text1optSig.Text = ""
        RB1optCentre.Checked = False
        Text1optCentre.Text = ""
        RB1optGND.Checked = False

        RB2jiveSig.Checked = False
        Text2jiveSig.Text = ""
        RB2jiveCentre.Checked = False
        Text2jiveCentre.Text = ""
        RB2jiveGND.Checked = False

        RB3comSig.Checked = False
        Text3comSig.Text = ""
        RB3comPlusIn.Checked = False
        Text3comPlusIn.Text = ""
        ' Copying the neighbouring label's back colour removes the red supply marking set in
        ' TELutilization. The S-bus and Spektrum labels below are handled the same way.
        Text3comPlusIn.BackColor = Text3comSig.BackColor
        RB3comGND.Checked = False

        RB4sbusSig.Checked = False
        Text4sbusSig.Text = ""
        RB4sbusPlusInOut.Checked = False
        Text4sbusPlusInOut.Text = ""
        Text4sbusPlusInOut.BackColor = Text4sbusSig.BackColor
        RB4sbusGND.Checked = False

        RB5kosmik.Checked = False
        Text5kosmik.Text = ""

        RB6canbus.Checked = False
        Text6canbus.Text = ""

        RB8spek.Checked = False
        Text8spekLeft.Text = ""
        Text8spekLeft.BackColor = Text8spekRight.BackColor
        Text8spekRight.Text = ""

    End Sub

    ''' <summary>
    ''' Converts the chosen temperature sensor kind into Tsensor (0, 99 or 199) and usePT1000, then
    ''' writes both into confblock. An unlisted text leaves both values unchanged. "none" does not
    ''' touch usePT1000, so bit 5 below keeps following the last analog choice.
    ''' </summary>
    Private Sub tempSENSORs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tempSENSORs.SelectedIndexChanged

        Select Case tempSENSORs.Text
            Case "none"
                Tsensor = 0
                GBt1alarm.Visible = False
                GBt2t3alarms.Visible = False
                T1select.Value = 0
                T2select.Value = 0
                T3select.Value = 0
            Case "analog"
                Tsensor = 99
                GBt2t3alarms.Visible = False
                T2select.Value = 0
                T3select.Value = 0
                usePT1000 = False
                ' The limit range depends on the sensor: 126 for plain analog and 800 for PT1000.
                T1select.Maximum = 126 'global
            Case "analog/PT"
                Tsensor = 99
                GBt2t3alarms.Visible = False
                T2select.Value = 0
                T3select.Value = 0
                usePT1000 = True
                T1select.Maximum = 800 'global
            ' Digital sensors keep the T2/T3 alarm group, which the analog choices hide.
            Case "digital"
                Tsensor = 199
                usePT1000 = False
        End Select

        'setup temp config:
        confblock(122) = confblock(122) And &HFFDF
        ' Bit 5 (&H20) of confblock(122) is cleared and then set only for PT1000.
        If usePT1000 Then confblock(122) = confblock(122) + &H20

        'Configure S32 sensor "TEMP":
        confblock(3) = confblock(3) And &HFFFC 'case compatibility
        ' Bits 0–1 of confblock(3) encode Tsensor. Example: 99 leaves the low bits at 01 and 199
        ' leaves them at 10; 0 leaves both cleared.
        Select Case Tsensor
            Case 0
                confblock(3) = confblock(3) 'nothing more to do
            Case 99
                confblock(3) = confblock(3) + &H1 'add the OptST4 bit = power supply function
            Case 199
                confblock(3) = confblock(3) + &H2 'add the OptDT4 bit = power supply function
        End Select

        CheckPins() 'light signalling colors

    End Sub

    ''' <summary>
    ''' Stores the pulses per revolution from rpmSENSOR in PPR and in the low 16 bits of
    ''' confblock(25). A value of 0 disables RPM and clears the eRPM limits and their alarm entries.
    ''' </summary>
    Private Sub rpmSENSOR_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rpmSENSOR.ValueChanged

        PPR = rpmSENSOR.Value
        If PPR > 0 Then
            ItsAmotor.Visible = True
            ' For a motor, PPR above 1 is forced down to 1. Setting Value raises ValueChanged
            ' again, so the update then runs with 1.
            If ItsAmotor.Checked And PPR > 1 Then rpmSENSOR.Value = 1
            eRPMaffecting.Visible = True
        Else
            ItsAmotor.Checked = False
            ItsAmotor.Visible = False
            ItsAmotorLabel.Visible = False
            eRPMaffecting.Visible = False
            ' Both eRPM limits and their confblock words are zeroed, along with ALARMatall entries
            ' 16 and 17. CheckAclear then runs on the cleared alarm state.
            LerpmMin = 0
            confblock(112) = &H0
            LerpmMax = 0
            confblock(113) = &H0
            ALARMatall(16) = &H0
            ALARMatall(17) = &H0
            CheckAclear()
        End If

        'set the number PPR to last 16 bits of confblock (after main type):
        confblock(25) = confblock(25) And &HFFFF0000
        ' The upper 16 bits of confblock(25) are kept and the low 16 bits are replaced. Example:
        ' PPR 3 leaves the lower half at 3.
        confblock(25) = confblock(25) + PPR

        CheckPins() 'light signalling colors

        If PPR > 0 Then
            RPMactive = True
            'enable RPM alarm options:
            RPMconfig.Visible = True
            LerpmDefine()
        Else
            RPMactive = False
            'disable RPM alarm options:
            RPMconfig.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' A click re-shows or hides the RPM alarm options from the current PPR without changing the
    ''' value. This reopens RPMconfig when the value itself did not change.
    ''' </summary>
    Private Sub rpmSENSOR_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rpmSENSOR.Click

        If PPR > 0 Then
            'enable RPM alarm options:
            RPMconfig.Visible = True
            LerpmDefine()
        Else
            'disable RPM alarm options:
            RPMconfig.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Turns the data-bus device choice into the CVSena, HVBECena and BIDena flags, shows the
    ''' matching alarm and config groups, and writes the device bits to confblock. All three flags
    ''' are reset first, so each selection starts from nothing enabled.
    ''' </summary>
    Private Sub DataBusDevices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataBusDevices.SelectedIndexChanged

        'original assignments: device=0, option nothing assigned 
        'control parameters have same function and value like CVSactive etc.
        CVSena = False
        HVBECena = False
        BIDena = False
        RB7databus.Checked = False
        Text7databus.Text = ""

        'set girens original bit and then check into which value or config state this option brings us
        Select Case DataBusDevices.Text
            Case "CVS16"
                'ena
                CVSena = True
                'port define
            Case "CVS16,HV2BEC"
                'ena and more
                CVSena = True
                HVBECena = True
                'port define, does not change
            Case "CVS16,BID"
                'ena and more
                If CVSandBIDtest Then
                    CVSena = True
                    BIDena = True
                End If
                'port define
            Case "CVS16,BEC,BID"
                If CVSandBIDtest Then
                    CVSena = True
                    HVBECena = True
                    BIDena = True
                End If
            Case "HV2BEC"
                HVBECena = True
            Case "BID"
                BIDena = True
            Case "BID,HV2BEC"
                BIDena = True
                HVBECena = True
            Case "none"
                CVSena = False
                HVBECena = False
                BIDena = False
            Case Else
                CVSena = False
                HVBECena = False
                BIDena = False
        End Select

        'CVS ALARM und temp limit menus
        If CVSena Then
            GBcvsalarm.Visible = True
        Else
            GBcvsalarm.Visible = False
        End If

        'HV2BEC ALARM
        If HVBECena Then
            GBhvbecalarm.Visible = True
        Else
            GBhvbecalarm.Visible = False
        End If

        'fill Text7databus.Text (ambiguous groups have several outcomes):
        If CVSena Or HVBECena Or BIDena Then
            RB7databus.Checked = True
        Else
            RB7databus.Checked = False
        End If
        If RB7databus.Checked Then
            If CVSena Then
                If HVBECena Then ' with backup BEC
                    If BIDena Then
                        Text7databus.Text = "CVS16,BEC,BID"
                    Else
                        Text7databus.Text = "CVS16,HV2BEC"
                    End If
                Else
                    If BIDena Then
                        Text7databus.Text = "CVS16,BID"
                    Else
                        Text7databus.Text = "CVS16"
                    End If
                End If
            End If

            ' Without CVS the possible texts are "BID,HV2BEC", "HV2BEC" and "BID". At least one
            ' flag is set whenever RB7databus is checked, so the text is always filled.
            If Not CVSena Then
                If HVBECena Then ' with backup BEC
                    If BIDena Then
                        Text7databus.Text = "BID,HV2BEC"
                    Else
                        Text7databus.Text = "HV2BEC"
                    End If
                Else
                    If BIDena Then
                        Text7databus.Text = "BID"
                    End If
                End If
            End If

        End If

        'write config bit:
        confblock(3) = confblock(3) And &HFCFF 'clear all device related bits
        If CVSena Then confblock(3) = confblock(3) + &H100
        If HVBECena Then confblock(3) = confblock(3) + &H200
        confblock(23) = confblock(23) And &HFEFF : If BIDena Then confblock(23) = confblock(23) + &H100

        'color indication on optional nazaVT config: de-light if CVS not available. Button enabling remains active 
        If useNAZA Then
            If CVSena Then
                nazaCVSbutton.BackColor = Color.LawnGreen
                nazaCVSconfig.Enabled = True
            Else
                nazaCVSbutton.BackColor = diagbackcolor
                nazaCVSconfig.Enabled = False
            End If
        End If

        'open CVS config window if selected
        If CVSena Then
            CVSconfig.Visible = True
            CVShandling() 'update
        Else
            CVSconfig.Visible = False
        End If

        'open BID config window if selected
        If BIDena Then
            BIDconfig.Visible = True
            BIDhandling() 'update
        Else
            BIDconfig.Visible = False
        End If

        'update CVS volt limit menu if HaveUBAT isn't set
        If HaveUBAT Or CVSena Then
            VolLimitLabel.Visible = True
            VolLimit0.Visible = True
            VolLimitLabel2.Visible = True
            VolLimit1.Visible = True
        Else
            VolLimitLabel.Visible = False
            VolLimit0.Visible = False
            VolLimitLabel2.Visible = False
            VolLimit1.Visible = False
        End If

        ' CVSactive mirrors CVSena for code that reads CVSactive instead of the data-bus flag.
        If CVSena Then
            CVSactive = True
        Else
            CVSactive = False
        End If
        If BIDena Then BIDhandling()

        CheckPins()

    End Sub

#End Region

End Class
