Imports St = System.String

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

#Region "language specifics"

    ''' <summary>
    ''' Sets every English caption and hint from the values of CC100Hzon, ESCtype, KTtype, TELtype,
    ''' SkyT, BOXtype and capwarnena at call time. It must run again after any of them changes, or
    ''' the captions and hints go stale. It starts by clearing all hints on toolTip1, so a control
    ''' that is not assigned again here loses its hint. A new control needs its SetToolTip in this
    ''' method.
    ''' </summary>
    Private Sub makeEN()
        'Groups
        GroupESC.Text = "MAIN SENSOR"
        ' Group captions are fixed strings and come out the same on every call. Apart from the
        ' version caption, the only caption in this method that depends on state is bCC100Hz
        ' further down, which follows CC100Hzon.
        GBtelemetry.Text = "TELEMETRY"
        GBusage.Text = "usage"
        GBrpm.Text = "RPM"
        GBalarms.Text = "ALARM THRESHOLDS"
        GBsensors.Text = "ADDITIONAL SENSORS"
        AlarmLinesBox.Text = "ALARM LINES"
        ' The caption "PORT UTILIZATION" is repeated as the first line of this group's own hint
        ' further down, and the S32view hint quotes it by name. A rename here should be carried
        ' into both texts so the hover help still points at the right group.
        GButilization.Text = "PORT UTILIZATION"
        GBsdConfig.Text = "FILE"

        'Buttons
        ClearAlarms.Text = "Clear Alarm Thresholds"

        ' Only four menu buttons get a caption here. Mesc and MgeneralInfo receive the shared menu
        ' hint after RemoveAll but no caption in this method, so their captions keep whatever they
        ' had before the call.
        Mtel.Text = "Telemetry/Displaybox"
        Msensor.Text = "Sensor Fusion"
        Malarm.Text = "Alarm Thresholds"
        Malarmlines.Text = "Alarm Lines"

        ' This caption and the ESCinfo hint further down describe the same subject, which data
        ' items each main sensor type provides. A change of wording belongs in both places.
        Mescinfo.Text = "ESC/FC info: data items"

#Region "labels"

        ' TversionEN is read at call time and copied into the caption. A later change to it shows
        ' only after makeEN runs again, like every other text this method sets.
        Cversion.Text = TversionEN

#End Region

        ' ExtraHint gets a fixed caption here and a separate hover hint in the sensor info region.
        ' The two are independent, so changing one leaves the other as it is.
        ExtraHint.Text = "extra hint"

#Region "various"

        ' SPEKdisplayINFO and SPEKdisplayINFOsrxl are both filled on every call. The SRXL list
        ' adds the QOS and Volt/RPM/temp lines.
        SPEKdisplayINFO.Text = "SPEKTRUM Displays:" & vbLf &
                        " Current" & vbLf &
                        " [Air Speed] with pitot/GPS" & vbLf &
                        " (Rx Pack) with CVS" & vbLf &
                        " ESC" & vbLf &
                        " Flight Pack" & vbLf &
                        " [14S LiPoMon] with CVS" & vbLf &
                        vbLf &
                        "Configure these sensors" & vbLf &
                        "in your transmitter!"
        ' Both display lists are built with vbLf only, so each part is one line in the label. The
        ' blank vbLf line splits the list of displays from the two closing lines. A display entry
        ' that applies to both setups must be added to both strings.
        SPEKdisplayINFOsrxl.Text = "SPEKTRUM Displays:" & vbLf &
                          " <QOS: S32 Vsupply>" & vbLf &
                          " Volt/RPM/temp" & vbLf &
                          " Current" & vbLf &
                          " [Air Speed] with pitot/GPS" & vbLf &
                          " [Rx Pack] with CVS" & vbLf &
                          " ESC" & vbLf &
                          " Flight Pack" & vbLf &
                          " [14S LiPoMon] with CVS" & vbLf &
                          vbLf &
                          "Configure these sensors" & vbLf &
                          "in your transmitter!"

        'avoid double tooltips
        toolTip1.RemoveAll()

        ' Set up the ToolTip text for the objects.
        toolTip1.SetToolTip(R2logo, "Replacement logo :)" & vbLf &
                                                   "Second birthday 1957")

        ' The 750 ms buffering timeout appears only as text in this hint. Nothing in this method
        ' reads, sets or checks that limit, so the wording must be edited by hand if the limit
        ' ever changes.
        toolTip1.SetToolTip(Bv4Abutton, "Click to activate an input pin for connecting to the ""Just Buffering"" status line of a R2bufferV4 (supercaps)." & vbLf &
                                            "Such a status line is offered only by buffer version 4 and (presumably:)) higher!" & vbLf &
                                            "The buffer does its job all the time. Buffering. Therefore, we define a timeout:" & vbLf &
                                            "If it has to buffer more than 750ms at a time, we trigger Ubec alarm." & vbLf &
                                            "----------" & vbLf &
                                            "Not yet implemented in firmware of the 1st buffer tranche but since Nov 2017" & vbLf &
                                            "(Let your buffers travel to OBRANOR for an update.)")
        ' The last two lines of this hint are the same as the last two lines of the Bv4Abutton
        ' hint just above, separator included. Keep both hints aligned when the firmware note
        ' changes.
        toolTip1.SetToolTip(Bv4HelpButton, "Hit to get help on R2bufferV4 alarm line connection" & vbLf &
                                            "----------" & vbLf &
                                            "Not yet implemented in firmware of the 1st buffer tranche but since Nov 2017!" & vbLf &
                                            "(Let your buffers travel to OBRANOR for an update.)")


        ' The hint describes changing and saving a numeric server address. This method sets the
        ' text only and neither reads nor writes that address.
        toolTip1.SetToolTip(srvIPbutton, "Because some users had problems with DNS name resolving -> we went to use the numerical IP of the update server." & vbLf &
                                            "Here the IP can be changed and saved if necessary at any time." & vbLf &
                                                   "Do it only when prompted!")


        ' The same hint goes on all seven menu buttons, Mesc through MgeneralInfo. Change them
        ' together.
        toolTip1.SetToolTip(Mesc, "Click to show, re-click to disable and select another item to show up.")
        toolTip1.SetToolTip(Mtel, "Click to show, re-click to disable and select another item to show up.")
        toolTip1.SetToolTip(Msensor, "Click to show, re-click to disable and select another item to show up.")
        toolTip1.SetToolTip(Malarm, "Click to show, re-click to disable and select another item to show up.")
        toolTip1.SetToolTip(Malarmlines, "Click to show, re-click to disable and select another item to show up.")
        toolTip1.SetToolTip(Mescinfo, "Click to show, re-click to disable and select another item to show up.")
        toolTip1.SetToolTip(MgeneralInfo, "Click to show, re-click to disable and select another item to show up.")

        ' The I²C tester hints run from here to i2cGo. The read buttons come in pairs. The buttons
        ' without a suffix first write the Reg/Cell address and then read. Those with the suffix 2
        ' read without that write.
        toolTip1.SetToolTip(i2cEnableButton, "Activate/deactivate the special function ""I²C Read Tester""")
        ' The 8-bit form is the 7-bit address shifted left by one, so 8-bit values step by 2. For
        ' example, 7-bit 0x3C shows as 0x78 here.
        toolTip1.SetToolTip(i2cAddSelRaw, "I²C slave address, 8-bit format (modulo 2)." & vbLf &
                               "Following the I²C standard, last 16 (*2) addresses are reserved.")
        ' Taking the hint at its word, the last 16 of the 128 seven-bit addresses are 0x70..0x7F.
        ' In the 8-bit field above they are 0xE0..0xFE in steps of 2, which is the "16 (*2)" of
        ' that hint.
        toolTip1.SetToolTip(i2cAddSelRightShifted, "I²C slave address, 7-bit format (modulo 1)." & vbLf &
                               "Following the I²C standard, last 16 addresses are reserved.")
        ' The hints of i2cButtonReadByte and i2cButtonReadMultiByte quote this field's label as
        ' "Reg/Cell Address". Renaming the label on the form needs those quoted names changed too.
        toolTip1.SetToolTip(i2cRegAdd, "Register or cell address first written to slave before read.")
        ' The multibyte hints quote this field as "#Bytes". It is used only by the two multibyte
        ' buttons. The single-byte buttons read one byte, though their hints note the slave may
        ' send more.
        toolTip1.SetToolTip(i2cNumBytes, "For multibyte read: Number of bytes to be read from slave.")
        toolTip1.SetToolTip(i2cButtonReadByte, "Read a single byte addressed by ""Reg/Cell Address"". Slave may send more than 1 byte if its default requires.")
        toolTip1.SetToolTip(i2cButtonReadByte2, "Read a single byte w/o addressing of a reg/cell. Slave may send more than 1 byte if its default requires.")
        toolTip1.SetToolTip(i2cButtonReadMultiByte, "Read ""#Bytes"" (multibyte read) starting at reg/cell addressed by ""Reg/Cell Address""")
        toolTip1.SetToolTip(i2cButtonReadMultiByte2, "Read ""#Bytes"" (multibyte read) w/o addressing (write) a reg/cell at first.")
        ' About 0.2 s between runs gives roughly five runs per second. By the i2cGo hint below,
        ' the loop only starts when this button is active and i2cGo is pressed.
        toolTip1.SetToolTip(i2cLoopButton, "Repeat the commanded action endless in a loop (about 0.2s between).")
        ' i2cGo runs whichever action is set up in the controls above: one run, or the loop when
        ' i2cLoopButton is active.
        toolTip1.SetToolTip(i2cGo, "Execute the adjusted action one time or start the loop if activated.")

        ' By this hint the receiving side halves the value, so the device doubles it to make up
        ' for that. For example, a true 3000 shows as 1500 without the button and as 3000 with it.
        toolTip1.SetToolTip(T18MZbutton, "T18MZ firmware bug: ""RPM"" in ""[Roxxy]ESC"" ""poles=2"" divides by two than by one." & vbLf &
                                "Activate the button so that S32 multiplies the value by two.")

        ' This hint and the hints of SBUSmanESC1 and FUT10button describe one manual slot
        ' assignment mode. They quote the same sensor name and refer to each other's choices, so
        ' edit the three together.
        toolTip1.SetToolTip(SBUSmanAssign, "If you wish (or your equipment requires it) to assign the time slots manually: Activate." & vbLf &
                               "Because there is no way to manually activate a sensor ""[Roxxy]ESC"" in the Tx ==> ""no ESC"" is selected on top!" & vbLf &
                               "Useful if your transmitter is a T10J. The registration protocol of that Tx is very buggy.")

        ' Only the first slot is picked by hand. By the hint, every other sensor follows in
        ' ascending order, so one choice fixes all the slot numbers shown in the S1ss..S10ss
        ' fields of the registry region.
        toolTip1.SetToolTip(SBUSmanESC1, "Select the first slot of the first sensor CURR#1 (10 sensors) (respectively ESC#1 (6 sensors) - not offered)." & vbLf &
                               "All other sensors are assigned in ascending order with respect to the requirements of the s.bus2 protocol.")


        ' The "6|10 sensors" choice here matches the ten registry indicators
        ' FUTs1Button..FUTs10Button further down. The "" & vbLf line adds an empty line before the
        ' last sentence, so the hint ends with a visually separate note.
        toolTip1.SetToolTip(FUT10button, "Activated means: I do not use the sensor ""[Roxxy]ESC"" than CURR+SBS01(RPM)+TEMP for each ""ESC""." & vbLf &
                                                   "This has to be done when manually assigning time slots because an ""ESC"" cannot be activated by hand in a transmitter!" & vbLf &
                                               "This setup uses 10 than 6 sensors" & vbLf &
                                            "If you have changed the sensor compilation (6|10 sensors): Re-register S32 to the transmitter" & vbLf &
                                            " or manually set the time slots in the Tx according to the slot assignments to S32 by the terminal!" & vbLf &
                                                "" & vbLf &
                                                   "Mandatory for T10J and currently also for the T18SZ.")


        ' Mute and MuteMusic are separate controls with separate hints. By its text, MuteMusic
        ' covers only the update music.
        toolTip1.SetToolTip(Mute, "Guess what :)")
        toolTip1.SetToolTip(MuteMusic, "Hear or do not the ""update music""")

        ' By the SRXLrrxSysmode hint, that setting matters only when this remote receiver mode is
        ' in use. Nothing in this method enables, disables or checks either control.
        toolTip1.SetToolTip(SRXLrrxButton, "Activate to let S32 act as ""Remote Receiver"" to your FBL or other device" & vbLf &
                                               "if this is able to read SPEKTRUM satellite receivers.")
        toolTip1.SetToolTip(SRXLrrxSysmode, "Select the ""System Mode ID"" of sent packets" & vbLf &
                               "if your device needs it.")


#Region " port monitors"
        ' This hint joins lines with vbCrLf where most others in this method use vbLf. The ToolTip
        ' shows either one as a line break, so the two may be mixed.
        toolTip1.SetToolTip(GButilization, "PORT UTILIZATION" & vbCrLf &
                                "Just connect as it is shown." & vbCrLf &
                                "Do not cut a wire in a servo line unless prompted to do." & vbCrLf &
                                "S32 get its power always and only through a telemetry connection!" & vbCrLf &
                                "See also: http://s32-docs.example/s32/s32-en/supply-voltage")

#End Region

#Region "sensor info ESC/FC"


        ' The subject matches the Mescinfo menu caption set near the top of the method. Both lead
        ' to the same data item overview.
        toolTip1.SetToolTip(ESCinfo, "Hit button to get information on what data items are provided by which ESC/FC")

        ' The blank vbCrLf lines split the hint into variants A and B. The lower-case a and b
        ' lines are sub-variants for more than one device. The leading spaces are only indentation
        ' inside the string.
        toolTip1.SetToolTip(JETIinfo, "JETI Telemetry Interfaces" & vbCrLf &
                                vbCrLf &
                                " A) ""JETI jetibox+EX telemetry"": ""EX"" telemetry, containing also the text box ""JETIbox""" & vbCrLf &
                                "       Application: All receivers before REX. JETIbox and Profibox directly by servo line." & vbCrLf &
                                "            Note:         REX ports can be set up as -->""jetibox"" or ""EXbus""" & vbCrLf &
                                "                                 Rsat receivers support jetibox+EX only" & vbCrLf &
                                "       a) ""JETI EX (SKYTRACTOR)"": Special for setups with more than one S32" & vbCrLf &
                                vbCrLf &
                                " B) ""JETI EXbus"": jetibox+EX transported as payload in EXbus protocol" & vbCrLf &
                                "      Application:  REX receivers and devices that support EXbus." & vbCrLf &
                                "           Note:          REX ports can be set up as ""jetibox"" or -->""EXbus""" & vbCrLf &
                                "                                 Rsat receivers do not speak EXbus!" & vbCrLf &
                                "      b) ""JETI EXbus (SKYTRACTOR)"": Special for setups with more than one S32")


        ' Label13 is known here only by its generated name. Its hint text is the only clue in this
        ' method to which label on the form it is.
        toolTip1.SetToolTip(Label13, "CVS16 is here! :)" & vbLf &
                                   "..as well as HV²BEC, BID, just all devices with databus interface")
        toolTip1.SetToolTip(ExtraHint, "RTFM  of the devices connected by S32 ;)")

        toolTip1.SetToolTip(musicfox, "MUSICFOX.COM")

        ' Same text as the Telemetry hint for JETI with SkyT. Keep both in sync.
        toolTip1.SetToolTip(SkyTdisplay, "JETI EX for large helicopters with several ESCs, one S32 per ESC. Reduced number of displays due to the JETI limit of max 32." & vbLf &
                                         "http://www.xxl-modelhelicopter.com/index.php/2016/06/02/update-skytractor")

        ' This hint is the first two lines of the JETIaltAddr hint below. That hint adds the
        ' address range and the warning about duplicates. A change to the shared sentence belongs
        ' in both.
        toolTip1.SetToolTip(JETIaltAddrButton, "If you want to connect more than one S32 to a receiver or JETIbox via Expander or to different ports of a REX receiver (EX or EXbus)" & vbLf &
                           "then you need to use different sensor IDs.")
        ' The hint gives the selectable range of the last address octet as 21..254. Each S32 on
        ' the same receiver needs a different value.
        toolTip1.SetToolTip(JETIaltAddr, "If you want to connect more than one S32 to a receiver or JETIbox via Expander or to different ports of a REX receiver (EX or EXbus)" & vbLf &
                           "then you need to use different sensor IDs. Select an address (last octet of the 4-byte sensor address 0xA402{02|03}<21..254>)." & vbLf &
                           "Be sure not to use the same address on devices #2 to ...")

#End Region

#Region "general info specials"


        ' The hint gives a range of −12..+12 hours. Daylight saving is a separate toggle, not
        ' folded into this offset.
        toolTip1.SetToolTip(TZbox, "Time Zone relative to GMT (UTC): +0..12 hours East or -0..12 hours West of Greenwich")
        toolTip1.SetToolTip(DSTbutton, "Daylight Saving Time (Summer Time)")

        ' Degrees and arc minutes are separate fields. 60 minutes make one degree, so 2° 30' is
        ' 2.5°.
        toolTip1.SetToolTip(MagDdegrees, "For the tilt-compensated compass: Magnetic Declination: Degrees")
        toolTip1.SetToolTip(MagDminutes, "For the tilt-compensated compass: Magnetic Declination: Arc Minutes")
        ' Label86 and PictureBox1 carry the same hint, so hovering either one gives the same
        ' pointer for finding the declination. Keep the two texts equal.
        toolTip1.SetToolTip(Label86, "Find the MD of your location by use of a NOAA magnetic field calculator")
        toolTip1.SetToolTip(PictureBox1, "Find the MD of your location by use of a NOAA magnetic field calculator")

#End Region

#Region "ESC PMU Naza"

        ' nazaLubec and nazaLubec01 are two controls for one threshold and share one hint, like
        ' CellVolt1/CellVolt01 and V1select/V01select further down.
        toolTip1.SetToolTip(nazaLubec, "NAZA PMU Ubec warning threshold")
        toolTip1.SetToolTip(nazaLubec01, "NAZA PMU Ubec warning threshold")
        toolTip1.SetToolTip(nazaLdistance, "(GPS-based) maximum distance warning threshold")
        toolTip1.SetToolTip(nazaLalt, "(barometric pressure based) maximum altitude warning threshold")
        ' The timer takes the place of a capacity count because no current is measured. Hours and
        ' minutes are separate fields, so a limit of 1 h 30 min is nazaTimerHH = 1 and nazaTimerMM
        ' = 30.
        toolTip1.SetToolTip(nazaTimerHH, "We have no measurement of the electrical current: Use the timer instead: hours")
        toolTip1.SetToolTip(nazaTimerMM, "We have no measurement of the electrical current: Use the timer instead: minutes")

        ' nazaCVSconfig is the configure button for the option that nazaCVSbutton turns on.
        ' CVSconfig in the popups region carries a similar configure hint outside this section.
        toolTip1.SetToolTip(nazaCVSbutton, "Activate to use the CVS 16S Cell Voltage Monitor / 16pin voltmeter 0..73V")
        toolTip1.SetToolTip(nazaCVSconfig, "Press to configure the CVS16")
#End Region


#Region "ESC S32-->CC"
        ' The caption follows CC100Hzon as it is at call time. Toggling the frequency needs this
        ' caption set again to match.
        If CC100Hzon = True Then
            bCC100Hz.Text = "THR Pulse Frequency = 100Hz"
        Else
            bCC100Hz.Text = "THR Pulse Frequency = 50Hz"
        End If

        ' Both update intervals in the hint are 12 throttle pulse periods: 12 × 20 ms = 240 ms at
        ' 50 Hz, and 12 × 10 ms = 120 ms at 100 Hz.
        toolTip1.SetToolTip(bCC100Hz, "Throttle Pulse Frequency S32->CC" & vbLf &
                                      "Select 50 or 100Hz" & vbLf &
                                      "S32 measures the throttle pulse length from the source (Rx/FBL)" & vbLf &
                                      "and generates a frequency/phase-stable pulse to CC on its own." & vbLf &
                                      "50Hz:  Standard pulse frequency. Data update rate: every 240ms" & vbLf &
                                      "100Hz: May cause problems with some CC firmwares. Data update rate: every 120ms"
                            )


        ' Each ESCtype test below is a separate If that writes the same ESC hint. Where two match,
        ' the later one wins, so their order matters.
        If ESCtype = 11 Then 'DJI Naza
            ' ESCtype 11 is one of the four values left out of the fallback test below, so this is
            ' the hint it keeps at the end of the method.
            toolTip1.SetToolTip(ESC, "DJI NAZA-M V2 and compatible devices. S32 acts as a spy on the NAZA CANbus" & vbLf &
                          "Logging: A different device description file for LogView is to be used!")
        End If


        ' Example: ESCtype 2 with KTtype 3 gets the Case 3 text. The later tests for 3, 4 and 99
        ' and the fallback all fail for 2, so that text stays on ESC.
        If ESCtype = 2 Then 'KONTRONIK
            ' Only reached for ESCtype 2. KTtype picks among the Kontronik variants 0..4.
            Select Case KTtype
                ' Case Is = 0 here is the same as Case 0. Each Case sets the ESC hint once, and
                ' only one Case can match.
                Case Is = 0 'KOSMIK STANDARD
                    toolTip1.SetToolTip(ESC, "Kontronik KOSMIK:" & vbLf &
                                      "S32 must be connected to the ESC before it starts! (powerup)" & vbLf &
                                      "ESC firmware needs to be 4.10 or higher" & vbLf &
                                      "ESC setup: poles=2 ratio=1:1")
                Case Is = 1 'JIVE JTELME
                    toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro (KT): ""Kontronik TelMe"" ESC data protocol" & vbLf &
                                      "ESC firmware needs to be 1.11 or higher" & vbLf &
                                      "ESC setup: poles=2 ratio=1:1")
                Case Is = 2 'KOSMIK JTELME
                    toolTip1.SetToolTip(ESC, "Kontronik KOSMIK (KT): ""Kontronik TelMe"" ESC data protocol" & vbLf &
                                      "ESC firmware needs to be 4.11 or higher" & vbLf &
                                      "ESC setup: poles=2 ratio=1:1")
                Case Is = 3 'KOLIBRI JTELME
                    toolTip1.SetToolTip(ESC, "Kontronik KOLIBRI: ""Kontronik TelMe"" ESC data protocol" & vbLf &
                                      "ESC setup: poles=2 ratio=1:1")
                Case Is = 4 'KONTROL-X
                    toolTip1.SetToolTip(ESC, "Kontronik KONTROL-X: ""Kontronik TelMe"" ESC data protocol" & vbLf &
                                      "ESC setup: poles=2 ratio=1:1")
            End Select
        End If


        ' ESCtype 3 is left out of the fallback test, so this hint is final for it. Its last line
        ' gives the same poles=2 and ratio 1:1 setup as the ESCtype 2 variants.
        If ESCtype = 3 Then 'JIVE standard
            toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro:" & vbLf &
                              "S32 must be connected to the ESC before it starts! (powerup)" & vbLf &
                              "ESC firmware needs to be 1.10 or higher" & vbLf &
                              "ESC setup: poles=2 ratio=1:1")
        End If


        ' ESCtype 4 is left out of the fallback test like 2, 3 and 11, so this wiring hint is what
        ' ESC shows for it.
        If ESCtype = 4 Then
            toolTip1.SetToolTip(ESC, "Castle Creations ICE/EDGE:" & vbLf &
                              "You need a special ""Y"" harness to carry throttle pulse from receiver or FBL" & vbLf &
                              "and throttle output to the ESC via 2 pins of the same port of S32!")
        End If

        ' Fallback for every ESCtype without its own hint above. For ESCtype 2 with a KTtype
        ' outside 0..4, no Case matches and this test excludes 2, so ESC is left with no hint
        ' after the RemoveAll.
        If ESCtype <> 2 And ESCtype <> 3 And ESCtype <> 4 And ESCtype <> 11 Then
            ' Example: ESCtype 0 or 5 fails all four tests above and gets this generic hint.
            ' Adding a new ESCtype with its own hint means adding it to this exclusion list as
            ' well. If not, it takes this text, unless its own If is placed after this one.
            toolTip1.SetToolTip(ESC, "Select the virtual sensor to use: ESC or FC")
        End If
        ' ESCtype 99 also passes the fallback test just above, so this check must stay after it to
        ' replace the generic hint with the test-value hint.
        If ESCtype = 99 Then
            toolTip1.SetToolTip(ESC, "This is no ESC. It generates test values changing every 2 seconds.")
        End If
#End Region

#Region "sensor info Telemetry"
        ' Only TELtype 4 gets its own hint here. Every other type gets the generic hint from the
        ' Else, except the JETI/SkyT case, which is overwritten below.
        If TELtype = 4 Then  'futaba s-bus 2 registration field
            toolTip1.SetToolTip(Telemetry, "Futaba S.Bus2:  S32 can at any time be connected to the transmitter to register." & vbLf &
                        "S32 recognizes the protocol and automatically changes between operating mode and register protocol." & vbLf &
                        "The blue LED lights when S32 is in register mode." & vbLf &
                        "Bright red LED means that never all 6 sensors have been registered at a transmitter." & vbLf &
                        "You can cancel the registration process at any time." & vbLf &
                        "If you want the default order of the 6 sensors in S32, delete any previous registered sensors in the transmitter." & vbLf &
                        "S32T shows if all 6 sensors were ever registered, and which slot allocation is currently." & vbLf &
                        "Registry data is stored in the setup, can thus be transferred via USB or file between different S32." & vbLf &
                        "Display data assignment: http://s32-docs.example/s32/s32-en/telemetry-futaba-s-bus2")

        Else
            ' Example: TELtype 2 with SkyT False keeps this generic text, because the SkyT test
            ' below needs both conditions to be true.
            toolTip1.SetToolTip(Telemetry, "Select your telemetry or OpenFormat LiveStream")
        End If


        ' Runs after the S.Bus2/generic choice and overwrites that hint for JETI with SkyT set.
        ' Moved above the If, it would be overwritten by the Else branch. The text repeats the
        ' SkyTdisplay hint, so change both together.
        If TELtype = 2 And SkyT Then
            toolTip1.SetToolTip(Telemetry, "JETI EX for large helicopters with several ESCs, one S32 per ESC. Reduced number of displays due to the JETI limit of max 32." & vbLf &
                                         "http://www.xxl-modelhelicopter.com/index.php/2016/06/02/update-skytractor")
        End If

#End Region

#Region "sensor info Displaybox"
        ' Only the hint is set here. Moving the lower window edge and showing the extra
        ' information is not done in this method.
        toolTip1.SetToolTip(DRAG, "Hit button to drag the lower edge of the main window down" & vbLf &
                                   "Some S32 device information and special functions will appear")


#End Region

#Region "ratio"

        ' The tooth count is split across Maingear, HZR01 and HZR001. For example, 112, 3 and 5
        ' stand for 112.35 teeth.
        toolTip1.SetToolTip(Pinion, "Ratio by gear: Number of teeth of the pinion")
        toolTip1.SetToolTip(Maingear, "Ratio by gear: Number of teeth of the maingear")
        ' For a whole tooth count, HZR01 and HZR001 are both 0. For example, 112, 0 and 0 mean
        ' 112.00 teeth on the main gear.
        toolTip1.SetToolTip(HZR01, "Ratio by gear, multi-stage gear: broken number of teeth of the maingear, 0.1")
        toolTip1.SetToolTip(HZR001, "Ratio by gear, multi-stage gear: broken number of teeth of the maingear, 0.01")

        ' A direct ratio uses the same digit split: R1 = 8, R01 = 5 and R001 = 0 give 8.50.
        toolTip1.SetToolTip(R1, "Numerically given ratio, any type of gear: integer part")
        toolTip1.SetToolTip(R01, "Numerically given ratio, any type of gear: decimal 0.1")
        toolTip1.SetToolTip(R001, "Numerically given ratio, any type of gear: decimal 0.01")

#End Region


#Region "repository"

        ' By this hint, an update is normally skipped when the server offers an equal or lower
        ' version. This button overrides that. The comparison itself is not done in this method.
        toolTip1.SetToolTip(UpdateAnyway, "Update S32 even if the version offered by the server is equal or lower than that on S32.")

        ' The six repository buttons share one hint.
        toolTip1.SetToolTip(TestRepoButton, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton2, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton3, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton4, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton5, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton6, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")


#End Region

#Region "various"



        ' This warning matches the DataBusDevices hint in the key points region. Both say the two
        ' bus devices must not be connected to the databus together. Keep the texts consistent.
        toolTip1.SetToolTip(CVSandBID, "Currently for a bit of playing around only!" & vbLf &
                                       "Remember: Never connect CVS16 and BID together to the ""databus"" if CVS or BID is selected in S32's setup!" & vbLf &
                                       "Data intended for the BID would be written to CVS16 as well." & vbLf &
                                       "Vice versa, data for CVS would also damage data on a BID.")

        toolTip1.SetToolTip(TopLine, "aka JLog3 :)")

        ' RB8spek and Label31 share this hint. Change both together.
        toolTip1.SetToolTip(RB8spek, "At TM1000's powerup S32 must have been connected!" & vbLf &
                                     "Reason: TM1000 does a sensor scan within the 1st 3.6 seconds after powerup.")
        toolTip1.SetToolTip(Label31, "At TM1000's powerup S32 must have been connected!" & vbLf &
                                     "Reason: TM1000 does a sensor scan within the 1st 3.6 seconds after powerup.")

        toolTip1.SetToolTip(DIAGbutton, "If activated some extra JETI/HoTT text displays may setup-dependent be provided for diagnostic purposes.")


        ' Both branches carry the same text, except the opening supply/passthrough paragraph for
        ' TELtype 0. Edit them together.
        If BOXtype = 3 Then
            ' Example: BOXtype 3 with TELtype 0 gets the text that opens with the supply and
            ' passthrough paragraph. BOXtype 3 with TELtype 2 gets the same text without it.
            If TELtype = 0 Then
                toolTip1.SetToolTip(Displaybox, "S32 supplied from box, - passthrough: supply voltage --> box-leftport, box-rightport --> S32" & vbLf &
                                vbLf &
                                "S32 works in text mode - but in binary mode (pseudo-graphical displays) also." & vbLf &
                                "Binary: As GAM/GEM only!" & vbLf &
                                "The binary protocol used here is different from that in case S32 is connected to HoTT telemetry:" & vbLf &
                                "S32 is a ""HoTT Tx Module"" as was used in older HoTT-upgraded transmitters." & vbLf &
                                "In this respect S32 in binary mode on a HoTT SmartBox is not the same as S32 on HoTT telemetry!" & vbLf &
                                vbLf &
                                " In other words:" & vbLf &
                                "  If Setup==SmartBox   /   Connection==HoTT telemetry" & vbLf &
                                "     OR" & vbLf &
                                "  Setup==HoTT telemetry w/ GAM   /   Connection==SmartBox" & vbLf &
                                "       -->  GAM/GEM works in text mode only!")

            Else
                toolTip1.SetToolTip(Displaybox, "S32 works in text mode - but in binary mode (pseudo-graphical displays) also." & vbLf &
                                "Binary: As GAM/GEM only!" & vbLf &
                                "The binary protocol used here is different from that in case S32 is connected to HoTT telemetry:" & vbLf &
                                "S32 is a ""HoTT Tx Module"" as was used in older HoTT-upgraded transmitters." & vbLf &
                                "In this respect S32 in binary mode on a HoTT SmartBox is not the same as S32 on HoTT telemetry!" & vbLf &
                                vbLf &
                                " In other words:" & vbLf &
                                "  If Setup==SmartBox   /   Connection==HoTT telemetry" & vbLf &
                                "     OR" & vbLf &
                                "  Setup==HoTT telemetry w/ GAM   /   Connection==SmartBox" & vbLf &
                                "       -->  GAM/GEM works in text mode only!")
            End If
        Else
            ' Any BOXtype other than 3 gets this generic hint, whatever TELtype is.
            toolTip1.SetToolTip(Displaybox, "Select your display box" & vbLf &
                                            "== 2nd telemetry" & vbLf &
                                            "Futaba|FrSky|SPEKTRUM X-Bus  +  JETI|HoTT" & vbLf &
                                            "Unidisplay is no telemetry.")
        End If

        ' This text names the GButilization caption and the port-number labels below, which all
        ' carry the "--> port locator view" hint. Renaming either on the form needs this hint
        ' changed.
        toolTip1.SetToolTip(S32view, "Click for different view - or click / hover over a port number in ""PORT UTILIZATION""." & vbLf &
                                     "Shown is also the old nomenclature of JLog2.6 in ""VIEW 3""")

        ' The option quoted as "kwa46" must match the caption the user sees on this button. That
        ' caption is not set in this method.
        toolTip1.SetToolTip(ButtonKWA46, "RPM bug in ESC's firmware: From version 4.6/1.6(Jpro): Select ""kwa46""!")


        'port mouse click locator view
        toolTip1.SetToolTip(Label23, "--> port locator view")
        ' All eight port labels share the port locator hint.
        toolTip1.SetToolTip(Label22, "--> port locator view")
        toolTip1.SetToolTip(Label10, "--> port locator view")
        toolTip1.SetToolTip(Label9, "--> port locator view")
        toolTip1.SetToolTip(Label27, "--> port locator view")
        toolTip1.SetToolTip(Label26, "--> port locator view")
        toolTip1.SetToolTip(Label25, "--> port locator view")
        toolTip1.SetToolTip(Label24, "--> port locator view")

        ' Port 3 is also the port the tempSENSORs hint names for one of the analog temperature
        ' options. Check both hints when the port assignments change.
        toolTip1.SetToolTip(Bwildmix, """WildMix"": Allows the use of digital active sensors on port 3 even if on its centre pin the supply voltage is connected." & vbLf &
                                      "The wiring on part of the red wires is getting more ""wild"" :) ...but it's possible to connect more sensors.")

        ' These are voltage sensors #1 and #2. The same numbers get alarm thresholds through
        ' V1select/V01select and V2select/V02select in the alarm threshold region.
        toolTip1.SetToolTip(VoltSENSOR1, "Voltmeter, - if not set up as ""C1"" (pin of CVS16)")
        toolTip1.SetToolTip(VoltSENSOR2, "Voltmeter, - if not set up as ""C2"" (pin of CVS16)")

        ' Mapping from the hint: percent = (pulse − 1100 µs) / 800 µs × 100, so 1500 µs logs as
        ' 50%.
        toolTip1.SetToolTip(CBpulse1, "Servo pulse length measurement" & vbLf &
                                     "Log: ""pulse"" is the relative value 0..100%: 0==1100us 100==1900us")
        toolTip1.SetToolTip(CBpulse2, "Servo pulse length measurement" & vbLf &
                                     "Log: ""pulse"" is the relative value 0..100%: 0==1100us 100==1900us")


        '---BAUDRATE CORRECTION----

        toolTip1.SetToolTip(BRCexpert, "The second processor communicates with S32, but he does not use a frequency-stable clock generator." & vbLf &
                                     "The serial baud rate of a JIVE could differ so widely that S32 does not understand him." & vbLf &
                                     "Put it in this case the baud rate of S32 to adapt. + 2..3% were sufficient in general." & vbLf &
                                     "Click open the cover.")
        ' BRCexpert, BRCcover and BaudrateCorr share the first three hint lines. Only the last
        ' line differs: opening the cover, closing it, or choosing the percentage. Keep the shared
        ' lines in sync.
        toolTip1.SetToolTip(BRCcover, "The second processor communicates with S32, but he does not use a frequency-stable clock generator." & vbLf &
                                     "The serial baud rate of a JIVE could differ so widely that S32 does not understand him." & vbLf &
                                     "Put it in this case the baud rate of S32 to adapt. + 2..3% were sufficient in general." & vbLf &
                                     "Click on ""cover"" closes the cover.")

        toolTip1.SetToolTip(BaudrateCorr, "The second processor communicates with S32, but he does not use a frequency-stable clock generator." & vbLf &
                                     "The serial baud rate of a JIVE could differ so widely that S32 does not understand him." & vbLf &
                                     "Put it in this case the baud rate of S32 to adapt. + 2..3% were sufficient in general." & vbLf &
                                     "Select the correction in +/- % of the baud rate.")

#End Region


#Region "mBox"
        ' The same hint goes on GBimotshunt, Label5 and ImotCal. A positive correction raises the
        ' current reading and so the mAh total.
        toolTip1.SetToolTip(GBimotshunt, "To correct a deviation in mAh consumption - compared to the charger" & vbLf &
                                         "+ rises current reading and so mAh accumulation, - lowers it.")
        toolTip1.SetToolTip(Label5, "To correct a deviation in mAh consumption - compared to the charger" & vbLf &
                                         "+ rises current reading and so mAh accumulation, - lowers it.")
        toolTip1.SetToolTip(ImotCal, "To correct a deviation in mAh consumption - compared to the charger" & vbLf &
                                         "+ rises current reading and so mAh accumulation, - lowers it.")

#End Region

#Region "ESCs"


        ' By its text, this option changes the protocol and drops the Ubec and Ibec data. Alarms
        ' that rely on those values, such as the Ubec dip, then have no data to work with.
        toolTip1.SetToolTip(Mopto, "MEZON OPTO version: Runs a protocol different from a non-opto MEZON! Does not offer data for Ubec and Ibec" & vbLf &
                                         "Activate if your MEZON is an opto version.")

        ' Timing in the hint: calibration starts about 6..7 s after power-up and zeroing takes 1
        ' s, so it is done by about 8 s. The 10 s advice leaves about 2 s of margin.
        toolTip1.SetToolTip(C200button, "Independent current sensor useable with a main sensor (ESC, FC) w/o own sensor, or in place of it, or standalone w/o main sensor." & vbLf &
                        "C200 is a Hall core current sensor from HiTec." & vbLf &
                        "Slide the ring over the <+>input line of the ESC. Where the arrow points, no matter." & vbLf &
                        "Always have the ring in the same position and orientation to work with ""ImotShunt""." & vbLf &
                        vbLf &
                        "There will always be external stray fields which cause a certain offset." & vbLf &
                        "Even the earth's magnetic field has some influence." & vbLf &
                        "Therefore, the C200 should be in a fixed position in the model before ""calibrating"" with ImotShunt." & vbLf &
                        "Fix the sensor as perpendicular to the conductor as possible." & vbLf &
                        "(The Hall core has a temperature coefficient that can not be compensated.)" & vbLf &
                        vbLf &
                        "Startup: S32 calibrates about 6..7 seconds after its power-up. ""Zeroing"" itself needs 1 second." & vbLf &
                        "Therefore, do not spoolup before 10 seconds after power-up have passed!" & vbLf &
                        "Transmitter on before power-up, so that the ESC receives a valid throttle zero pulse!" & vbLf &
                        "Otherwise the current by endless motor ""beep beep"" may disturb the zeroing.")


        ' The HWv460 and AC3CurrentSensor hints both turn on or off whether a current reading is
        ' expected from the ESC.
        toolTip1.SetToolTip(HWv460, "Hobbywing v4: The 60A version has no current sensor." & vbLf &
                                         "Activate if your HWv4 is a 60A")

        toolTip1.SetToolTip(AC3CurrentSensor, "AC3Xv3: Select when you connect the optional current sensor.")

        ' Poles is the motor's pole count, used for motor speed. The ESC hints above ask for
        ' poles=2 and ratio 1:1 in the ESC's own setup, so that these fields here decide the
        ' result.
        toolTip1.SetToolTip(Poles, "Number of magnetic poles the brushless motor has." & vbLf &
                                          "..used by S32 to determine the motor speed.")


#End Region

#Region "setup settings"
        ' The two covers switch ratio input between the gear fields (Pinion, Maingear, HZR01,
        ' HZR001) and the direct fields (R1, R01, R001) hinted in the ratio region. By the hints,
        ' only the gear path calculates the ratio.
        toolTip1.SetToolTip(RatioByGear, "Click the cover to switch to ratio input as 2-state or multi-stage gear." & vbLf &
                                         "...multi-stage by use of broken teeth on main gear" & vbLf &
                                         "The ratio is automatically calculated from gear.")
        toolTip1.SetToolTip(RatioNumerical, "Click the cover to switch to direct numerical ratio input." & vbLf &
                                         "Gear is not calculated from ratio, of course. :)")

        ' SaveButton and ReadButton work over USB, while SDload and SDsave below work with a file.
        ' The hints keep the two paths apart.
        toolTip1.SetToolTip(SaveButton, "Save settings to S32 (USB).")
        toolTip1.SetToolTip(ReadButton, "Read or re-read settings from S32 (USB).")
        toolTip1.SetToolTip(Flash, "Flash the indicated firmware on S32.")
        toolTip1.SetToolTip(flashedFW, "Firmware that is currently flashed on S32.")
        ' availableFW, flashedFW and Flash belong together: the server version, the version on the
        ' device and the action that flashes the shown one. UpdateAnyway changes when that action
        ' goes ahead.
        toolTip1.SetToolTip(availableFW, "Firmware available on the server in the Internet." & vbLf &
                                            "Press button for immediate checking.")

        toolTip1.SetToolTip(ProxyDef, "Define a proxy for Internet access if necessary.")
        toolTip1.SetToolTip(SDload, "Load settings from file.")
        toolTip1.SetToolTip(SDsave, "Save settings to file.")
        ' Lreset and LS end with the same formatting note. Keep that line equal in both hints. By
        ' the hint, the reset takes effect at the next start and its flag is then cleared.
        toolTip1.SetToolTip(Lreset, "Reset the running log file number to zero and delete all log files and directories." & vbLf &
                                     "Performed at next start of S32. Reset flag will be automatically deleted afterwards." & vbLf &
                                     "Related: Do not use the ""SDformatter"", at least not version 4.0, to format a card >2GB! Use the means of your OS for SD formatting.")
        ' LS stops logging when no current is drawn. By the eRPMaffecting hint just below,
        ' external RPM pulses can count like current for that decision.
        toolTip1.SetToolTip(LS, "LogStop: Stop log recording if no current is drawn - to protect the file system at power off." & vbLf &
                                     "Related: Do not use the ""SDformatter"", at least not version 4.0, to format a card >2GB! Use the means of your OS for SD formatting.")
        toolTip1.SetToolTip(eRPMaffecting, "Pulses from an external RPM sensor affecting L/S as current does.")

#End Region

#Region "THE KEY POINTS SYSTEM"

        '---SENSOR KEY POINTS field----

        toolTip1.SetToolTip(stepbystep, "Work chapter by chapter and get some more information.")
        ' stepbystep and showall are the two presentation modes of the key points field. Each hint
        ' describes switching to one of them.
        toolTip1.SetToolTip(showall, "Switch back to overall presentation.")

        '---SENSOR KEY POINTS field END----


        '---ESC KEY POINTS field----

        toolTip1.SetToolTip(tempSENSORs, "External temperature sensors:" & vbLf &
                                        "Digital sensors (DS18B20) must be connected before S32 starts." & vbLf &
                                        "Assignment of the sensors to T1 to T3 occurs due to unique (lasered 64bit) device codes found during the initial ordering scan of the Dallas 1-wire bus." & vbLf &
                                        "You have to find out who is who." & vbLf &
                                        "If ""analog/PT"" is selected: PTC PT1000: supported on port 1/sig or port 3 only, otherwise ""analog-active"" sensor TC1046 is used")

        ' The number is pulses per revolution. With 2, 6000 pulses per minute read as 3000 rpm.
        toolTip1.SetToolTip(rpmSENSOR, "External RPM sensor (anyone). The number is the number of pulses per revolution." & vbLf &
                                    "Rise above zero or (if already >0) click in the box to get a popup for defining alarm thresholds.")

        toolTip1.SetToolTip(ItsAmotor, "It's a motor: Click to activate the item to the right." & vbLf &
                                        "Affects also the timeout behavior of S32, when to set rpm to zero if no pulses running in.")
        ' eRPMpoles belongs to the external RPM sensor and its motor. Poles in the ESCs region
        ' belongs to the main sensor's motor. The two are set separately.
        toolTip1.SetToolTip(eRPMpoles, "The sensor is for a brushless motor. Select the number of poles the motor has.")

        ' This is the same warning as in the CVSandBID hint. By the text, writing to the wrong bus
        ' device would destroy calibration data.
        toolTip1.SetToolTip(DataBusDevices, "Devices connected to the data bus." & vbLf &
                               "Do not connect a CVS16 if BID is selected! (calibration data w'd be destroyed)")
        '---ESC KEY POINTS field END----

        '---SENSOR SENSOR Fusion field----

        toolTip1.SetToolTip(SpeedSensor, "Speed sensor: Pitot (SM#2560/2565) or GPS (SM GPS-Logger) or both in parallel." & vbLf &
                               "Speed will be logged twice (+ALT from GPS) if both connected." & vbLf &
                                "Telemetry always shows the higher speed of both." & vbLf &
                                "Pitot must have been connected at S32's startup! (zeroing)" & vbLf &
                               "GPS Logger configuration: Multiplex telemetry, addressing: speed=3, ALT=4")
        ' PitotCalibrator, SpeedSensor and SBbutton all describe the same pitot sensor.
        ' SpeedSensor covers the connection, this one covers calibration and SBbutton covers the
        ' maximum speed range.
        toolTip1.SetToolTip(PitotCalibrator, """Calibrate"" the SM#2560/2565: The differential pressure sensor has an anlog interface..")

        '---SENSOR Sensor Fusion field END----


#End Region


#Region "ALARM LINES settings"
        toolTip1.SetToolTip(NumberOfAlarmlines, "One or two alarm lines: The 2nd is for mAh alarms only. (separation)" & vbLf &
                                        "Line two is fix of type ""switch""" & vbLf &
                                        "Both lines are fix bound to port 1")

        toolTip1.SetToolTip(FirstAlineType, "Select the switching scheme of alarm line #1." & vbLf &
                                    "Note: ""flash"" allows to drive LED's w/ overcurrent")
#End Region


#Region "ALARM THRESHOLD settings"
        ' St is the alias of System.String from the Imports line.
        Dim Hint1 As St
        ' CapaLimit changes meaning with capwarnena. With it off, the value is the alarm threshold
        ' itself. With it on, the value is the nominal capacity and the alarm points follow from
        ' it. Per the mAhPreWarnButton hint, 25 means 2500 mAh, with a warning at 60% = 1500 mAh
        ' and the final alarm at 80% = 2000 mAh.
        If capwarnena = False Then
            ' Example with capwarnena off: CapaLimit 20 means an alarm at 2000 mAh. Following the
            ' 80% advice, that suits a pack of 2500 mAh nominal capacity.
            Hint1 = "Alarm threshold: mAh: number * 100mAh" & vbLf &
                            "80% of nominal capacity is best practice"
        Else
            ' Hint1 is set in either branch before the single SetToolTip below, so CapaLimit
            ' always receives exactly one of the two texts.
            Hint1 = "Nominal full capacity (100%): number * 100mAh"
        End If
        toolTip1.SetToolTip(CapaLimit, Hint1)
        toolTip1.SetToolTip(mAhPreWarnButton, "Get a capacity warning already at 60%. Final alarm at 80%." & vbLf &
                            "Set the nominal (100%) capacity.")

        ' VolLimit0 and VolLimit1 are two controls for one battery voltage threshold and share the
        ' same hint.
        toolTip1.SetToolTip(VolLimit0, "Alarm threshold: Ubat: battery voltage alarm")
        toolTip1.SetToolTip(VolLimit1, "Alarm threshold: Ubat: battery voltage alarm")

        toolTip1.SetToolTip(tempPAlimit, "Alarm threshold: tFET: FET temperature alarm if the value is exceeded.")

        ' Per the hint, with 5.4 V at startup the dip alarm needs Ubec at or below 4.9 V for a
        ' sustained time.
        toolTip1.SetToolTip(UBECdipCB, "Alarm threshold: Ubec Dip: S32 remembers the BEC voltage at startup." & vbLf &
                                        "Alarm if Ubec drops by >=0.5V below that and for a significant ""long"" period of time.")

        toolTip1.SetToolTip(ImotMaxVal, "Alarm threshold: Imot: Alarm if the indicated value is exceeded.")
        toolTip1.SetToolTip(CellVolt1, "Alarm threshold: with CVS16: Minimum cell voltage.")
        toolTip1.SetToolTip(CellVolt01, "Alarm threshold: with CVS16: Minimum cell voltage.")

        toolTip1.SetToolTip(HVBECtemp, "Alarm threshold: HV2BEC: temperature")

        ' V1gt and V1lt below choose the direction for sensor #1: alarm when the voltage goes
        ' above, or when it goes below, the value picked here. Sensor #2 follows the same pattern.
        toolTip1.SetToolTip(V1select, "Alarm threshold: voltage sensor #1")
        toolTip1.SetToolTip(V01select, "Alarm threshold: voltage sensor #1")
        toolTip1.SetToolTip(V1gt, "Alarm threshold definition: voltage sensor #1: alarm if voltage is higher than")
        toolTip1.SetToolTip(V1lt, "Alarm threshold definition: voltage sensor #1: alarm if voltage is lower than")

        toolTip1.SetToolTip(V2select, "Alarm threshold: voltage sensor #2")
        toolTip1.SetToolTip(V02select, "Alarm threshold: voltage sensor #2")
        toolTip1.SetToolTip(V2gt, "Alarm threshold definition: voltage sensor #2: alarm if voltage is higher than")
        toolTip1.SetToolTip(V2lt, "Alarm threshold definition: voltage sensor #2: alarm if voltage is lower than")

        ' T1..T3 follow the sensor order set by the bus scan described in the tempSENSORs hint, so
        ' T1 here is whichever sensor that scan put first.
        toolTip1.SetToolTip(T1select, "Alarm threshold: external temperature #1")
        toolTip1.SetToolTip(T1gt, "Alarm threshold definition: temperature #1: alarm if temperature is higher than")
        toolTip1.SetToolTip(T1lt, "Alarm threshold definition: temperature #1: alarm if temperature is lower than")

        toolTip1.SetToolTip(T2select, "Alarm threshold: external temperature #2")
        toolTip1.SetToolTip(T2gt, "Alarm threshold definition: temperature #2: alarm if temperature is higher than")
        toolTip1.SetToolTip(T2lt, "Alarm threshold definition: temperature #2: alarm if temperature is lower than")

        toolTip1.SetToolTip(T3select, "Alarm threshold: external temperature #3")
        toolTip1.SetToolTip(T3gt, "Alarm threshold definition: temperature #3: alarm if temperature is higher than")
        toolTip1.SetToolTip(T3lt, "Alarm threshold definition: temperature #3: alarm if temperature is lower than")

        ' The alarm is armed only after the speed has once gone past MinSpeed. For example, with
        ' MinSpeed 30 a model standing at 0 raises no alarm until it has passed 30 and then drops
        ' below it.
        toolTip1.SetToolTip(MinSpeedSelect, "Alarm threshold: Minimum speed: alarm if indicated speed is undershot" & vbLf &
                                            "Needs to exceed MinSpeed before.")
        toolTip1.SetToolTip(MaxSpeedSelect, "Alarm threshold: Maximum speed: alarm if indicated speed is exceeded")

        ' ClearAlarms also gets its caption near the top of the method. The hint says each
        ' threshold goes back to its own zero value, not all to the number 0.
        toolTip1.SetToolTip(ClearAlarms, "Clear all alarm thresholds to their specific zeroes.")


#End Region

#Region "Futaba sensor registry"
        ' One indicator per sensor 1..10, matching the 10-sensor setup described at FUT10button.
        ' The slot fields below follow the same numbering.
        toolTip1.SetToolTip(FUTs1Button, "Indicates if S32's Futaba sensor #1 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs2Button, "Indicates if S32's Futaba sensor #2 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs3Button, "Indicates if S32's Futaba sensor #3 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs4Button, "Indicates if S32's Futaba sensor #4 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs5Button, "Indicates if S32's Futaba sensor #5 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs6Button, "Indicates if S32's Futaba sensor #6 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs7Button, "Indicates if S32's Futaba sensor #7 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs8Button, "Indicates if S32's Futaba sensor #8 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs9Button, "Indicates if S32's Futaba sensor #9 have been registered or manually assigned any time before.")
        toolTip1.SetToolTip(FUTs10Button, "Indicates if S32's Futaba sensor #10 have been registered or manually assigned any time before.")

        ' Slot field for each sensor, numbered like the indicators above.
        toolTip1.SetToolTip(S1ss, "The time slot number S32's Futaba sensor #1 is registered or manually assigned to.")
        toolTip1.SetToolTip(S2ss, "The time slot number S32's Futaba sensor #2 is registered or manually assigned to.")
        toolTip1.SetToolTip(S3ss, "The time slot number S32's Futaba sensor #3 is registered or manually assigned to.")
        toolTip1.SetToolTip(S4ss, "The time slot number S32's Futaba sensor #4 is registered or manually assigned to.")
        toolTip1.SetToolTip(S5ss, "The time slot number S32's Futaba sensor #5 is registered or manually assigned to.")
        toolTip1.SetToolTip(S6ss, "The time slot number S32's Futaba sensor #6 is registered or manually assigned to.")
        toolTip1.SetToolTip(S7ss, "The time slot number S32's Futaba sensor #7 is registered or manually assigned to.")
        toolTip1.SetToolTip(S8ss, "The time slot number S32's Futaba sensor #8 is registered or manually assigned to.")
        toolTip1.SetToolTip(S9ss, "The time slot number S32's Futaba sensor #9 is registered or manually assigned to.")
        toolTip1.SetToolTip(S10ss, "The time slot number S32's Futaba sensor #10 is registered or manually assigned to.")
#End Region

#Region "HoTT sensors"
        ' The five sensor toggles share their first and last lines. Only the VARIO and GPS hints
        ' add a middle line. Edit the shared lines in all five.
        toolTip1.SetToolTip(hottESC, "Active if S32 is a HoTT sensor ""ESC"". S32 can be any type of HoTT sensor in parallel w/ others." & vbLf &
                              "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        toolTip1.SetToolTip(hottGAM, "Active if S32 is a HoTT sensor ""GAM"" (==""GEM""). S32 can be any type of HoTT sensor in parallel w/ others." & vbLf &
                              "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        toolTip1.SetToolTip(hottEAM, "Active if S32 is a HoTT sensor ""EAM"". S32 can be any type of HoTT sensor in parallel w/ others." & vbLf &
                              "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        toolTip1.SetToolTip(hottVARIO, "Active if S32 is a HoTT sensor ""VARIO"". S32 can be any type of HoTT sensor in parallel w/ others." & vbLf &
                              "Do not use if you have a real vario on the bus." & vbLf &
                              "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        toolTip1.SetToolTip(hottGPS, "Active if S32 is a HoTT sensor ""GPS"". S32 can be any type of HoTT sensor in parallel w/ others." & vbLf &
                              "We have no GPS data except of altitude." & vbLf &
                              "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")

#End Region

#Region "JETI EX textbox"
        ' JETIEXconf and JETIexTextBox share this hint. Change both together.
        toolTip1.SetToolTip(JETIEXconf, "Select the JETI EX ""sensor"" display compilation." & vbLf &
                             "If used as telemetry (not ""displaybox""), not running EXbus, running an expander:" & vbLf &
                             "Use ""3"" if there are data-rich devices behind the expander!" & vbLf &
                             "Not necessary if your expander is the built-in one in a REX receiver. (port ""Ext"" or E1/2 as ""jetibox"")" & vbLf &
                                               "-------------------------" & vbLf &
                             "Most displays are dynamically defined on base of the ESC type, its firmware version, based on other sensors in setup!")


        toolTip1.SetToolTip(JETIexTextBox, "Select the JETI EX ""sensor"" display compilation." & vbLf &
                                           "If used as telemetry (not ""displaybox""), not running EXbus, running an expander:" & vbLf &
                                           "Use ""3"" if there are data-rich devices behind the expander!" & vbLf &
                                           "Not necessary if your expander is the built-in one in a REX receiver. (port ""Ext"" or E1/2 as ""jetibox"")" & vbLf &
                                               "-------------------------" & vbLf &
                                           "Most displays are dynamically defined on base of the ESC type, its firmware version, based on other sensors in setup!")

#End Region

        ' The four lines after the first start at the left margin but are still part of this one
        ' string. The speeds listed depend on sensor type, supply voltage and the state of the
        ' solder bridge.
        toolTip1.SetToolTip(SBbutton, "Pitot SM#2560/2565: There is a solder bridge at the sensor (to be used with 5.0V sensor supply voltage only):" & vbLf &
"max speed:" & vbLf &
" open: 2560: 2.9V: 361, 3.15V: 376  2565: 2.9V: 807, 3.15V: 841 kph" & vbLf &
" closed: 2560:5.0V: 461  2565:5.0V: 1031 kph")

        ' Only the hints that end with "An alarm can be sent to." mark alarm-capable items: ubat,
        ' imot, ubec, capa, tpa and t1..t4, nine in all. ibec, erpm, rpmM, rpmu, THR, PWM and t5
        ' carry no alarm line.
        toolTip1.SetToolTip(MPXubat, "Data to be transmitted on a Multiplex sensor address: battery voltage" & vbLf &
                             "An alarm can be sent to.")

        toolTip1.SetToolTip(MPXimot, "Data to be transmitted on a Multiplex sensor address: battery/motor current" & vbLf &
                             "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXubec, "Data to be transmitted on a Multiplex sensor address: BEC voltage" & vbLf &
                             "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXibec, "Data to be transmitted on a Multiplex sensor address: BEC output current")
        toolTip1.SetToolTip(MPXcapa, "Data to be transmitted on a Multiplex sensor address: mAh consumption" & vbLf &
                             "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXtpa, "Data to be transmitted on a Multiplex sensor address: FET temperature" & vbLf &
                             "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXerpm, "Data to be transmitted on a Multiplex sensor address: external RPM")
        toolTip1.SetToolTip(MPXrpmM, "Data to be transmitted on a Multiplex sensor address: motor speed (rpm)")
        ' "Reduced by ratio" means motor speed divided by the ratio set in the ratio fields. For
        ' example, 10000 rpm with a ratio of 8.50 gives about 1176 rpm.
        toolTip1.SetToolTip(MPXrpmu, "Data to be transmitted on a Multiplex sensor address: rotor speed (universal: reduced by ratio)")
        toolTip1.SetToolTip(MPXTHR, "Data to be transmitted on a Multiplex sensor address: throttle (pulse 0..100%)")
        toolTip1.SetToolTip(MPXPWM, "Data to be transmitted on a Multiplex sensor address: PWM (0..100%)")
        toolTip1.SetToolTip(MPXt1, "Data to be transmitted on a Multiplex sensor address: external temperature #1" & vbLf &
                             "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXt2, "Data to be transmitted on a Multiplex sensor address: external temperature #2" & vbLf &
                             "An alarm can be sent to.")
        ' MPXt3 and MPXt5 each carry one of several values, as their hints list, so which one is
        ' sent depends on the rest of the setup.
        toolTip1.SetToolTip(MPXt3, "Data to be transmitted on a Multiplex sensor address: speed or temperature of HV2BEC or external temperature #3" & vbLf &
                             "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXt4, "Data to be transmitted on a Multiplex sensor address: LCV (Lowest Cell Voltage)" & vbLf &
                             "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXt5, "Data to be transmitted on a Multiplex sensor address: LCN (number of cell having LCV) or power")

#End Region

#Region "SETUP name"


        ' The 8-character limit is only stated in the hint. Nothing in this method enforces it.
        toolTip1.SetToolTip(GBsetup, "Give your setup a name (8 characters at max)")
        toolTip1.SetToolTip(SnameTextbox, "Give your setup a name (8 characters at max)")
        toolTip1.SetToolTip(ZERObutton, "Empty setup")

#End Region


#Region "popups: ESC CVS BID RPM"

        ' By their texts, RPMconfig and the rpmSENSOR hint describe the same alarm threshold
        ' popup. CVSconfig matches the nazaCVSconfig hint.
        toolTip1.SetToolTip(CVSconfig, "Click to configure CVS16")
        toolTip1.SetToolTip(BIDconfig, "Click to configure a BID")
        toolTip1.SetToolTip(RPMconfig, "Click to configure RPM alarm thresholds")

#End Region


#Region "JLog2 labels for port info"
        ' Only Label60 adds a second line. These labels belong to the old naming that the S32view
        ' hint says is shown in "VIEW 3".
        toolTip1.SetToolTip(Label60, "Old JLog nomenclature" & vbLf &
                                   "Note that with S32 most ESC's connect to this port")
        toolTip1.SetToolTip(Label97, "Old JLog nomenclature")
        toolTip1.SetToolTip(Label96, "Old JLog nomenclature")
        toolTip1.SetToolTip(Label61, "Old JLog nomenclature")
#End Region

#Region "information tab for the website"
        ' S32web and S32webArrow share one hint, so hovering the link or its arrow shows the same
        ' text. R2web has its own.
        toolTip1.SetToolTip(R2web, "Chapter eleven ...")
        toolTip1.SetToolTip(S32web, "http://s32-docs.example -->supplementary information")
        toolTip1.SetToolTip(S32webArrow, "http://s32-docs.example -->supplementary information")
#End Region


    End Sub

#End Region


End Class
