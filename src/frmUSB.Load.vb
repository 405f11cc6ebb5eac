Imports System.IO

Partial Public Class frmUSB
    Inherits Form

    ''' <summary>
    ''' Load handler. It checks the Windows version, applies the saved mute, music, proxy and
    ''' language preferences, and plays the greeting. It then sets every tooltip and puts each setup
    ''' section into its empty starting state with no device connected.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' osVersion keeps only the third space-separated word of the OS name. The full name is not
        ' stored anywhere in this handler, so later code can only see this one word.
        Dim osVersion As String
        Dim splitOSvers As String()
        ' REPLUG starts both hidden and disabled. Making Visible True later does not make it
        ' clickable; Enabled must also be set back to True.
        REPLUG.Visible = False
        REPLUG.Enabled = False
        ' musicfox starts hidden even though its tooltip is assigned further down. SetToolTip
        ' works on a hidden control, and the text shows once the control is made visible.
        musicfox.Visible = False
        'Check operating system version.
        'System.Windows.Forms.SystemInformation() -> DualMonitor!!! Win8->2monitors->Formsize: total size, not usable for design!
        splitOSvers = Split(My.Computer.Info.OSFullName & "  ")
        ' Split with no delimiter breaks the name at spaces, and the third word is taken:
        ' "Microsoft Windows 10 Pro" gives "10". The two spaces appended give a shorter name,
        ' such as Mono's "Unix", an empty third word instead of an IndexOutOfRangeException.
        osVersion = splitOSvers(2)
        ' WIN8up is only ever set True here and never reset, so any other third word, such as "7",
        ' leaves it at its prior value. The test is an exact string compare against the listed
        ' versions.
        If osVersion = "8" Or osVersion = "8.1" Or osVersion = "10" Or osVersion = "10.1" Or osVersion = "11" Then WIN8up = True 'not USB3!

        ' These four version buttons start with question-mark placeholders while no device has
        ' reported anything. Each placeholder has its own dotted shape.
        R2SNbutton.Text = "?"
        HWversionButton.Text = "?.?.?"
        BLversionButton.Text = "??.???"
        APPversionButton.Text = "???.???"
        ' SBbutton is visible from the start. Its tooltip, set further down, gives the maximum
        ' speeds for the open and closed solder bridge.
        SBbutton.Visible = True
        ' The DIAG button's designer colour is captured before anything else runs. The proxy
        ' indicator falls back to this colour further down, so this line must stay ahead of that.
        diagbackcolor = DIAGbutton.BackColor 'used to open backdoor on form11.load
        '_____________________________________
        Bbidread.Visible = False
        ' Bbidwrite, Breload and Bgc join Bbidread in starting hidden. Nothing else in this
        ' handler shows them again.
        Bbidwrite.Visible = False
        Breload.Visible = False
        Bgc.Visible = False
        ' ReadJLipFile runs before IPontop and IPonly are assigned just below. Those assignments
        ' are unconditional, so they take effect whatever this call leaves in either flag.
        ReadJLipFile()

        ' IPontop is cleared here, and the IPonly test two lines down clears it again. With the
        ' values shown, it ends False either way.
        IPontop = False
        ' With IPonly fixed True, IPontop always ends False here.
        IPonly = True
        If IPonly = True Then IPontop = False
        ' R2specialButton, the I²C tester group and its enable button start hidden. Only the
        ' I2CtesterIncluded branch below could show R2specialButton again.
        R2specialButton.Visible = False
        GBi2ctester.Visible = False
        i2cEnableButton.Visible = False
        ' With I2CtesterIncluded fixed False, the I²C tester controls stay hidden and the first
        ' pair of version strings is used.
        I2CtesterIncluded = False 'S32T21..S32T25, CL
        ' The flag was set False on the line above, so this condition is not met and
        ' R2specialButton stays hidden.
        If I2CtesterIncluded = True Then R2specialButton.Visible = True
        If I2CtesterIncluded = False Then
            ' Only this branch clears I2Ctest. The Else branch leaves it at whatever value it held
            ' before the load.
            I2Ctest = False
            ' Both strings carry the same version. The English date is month/day and the German
            ' one day/month, so a version bump must change both.
            TversionEN = "v.2.1.1.65" & vbLf & "5/9/21" 'compto TVEN++
            TversionDE = "v.2.1.1.65" & vbLf & "9/5/21" 'compto TVDE++
        Else
            ' This pair is used only when I2CtesterIncluded is True. Its dates follow the same
            ' pattern as the pair above: "03/08/17" is month/day/year and "08/03/17" is
            ' day/month/year, so both name the same day.
            TversionEN = "v.1.1.1.40it" & vbLf & "03/08/17" '+ IL2c
            TversionDE = "v.1.1.1.40it" & vbLf & "08/03/17"
        End If
        ' The English string goes on screen here, before the language file is checked further
        ' down.
        Cversion.Text = TversionEN  'At once to see at single item compilation
        ' useNAZA is switched on while NAZAsetup, nazaGBsensors and the other related controls
        ' start hidden. The flag alone does not show that section.
        useNAZA = True 'Nov-2020!
        NAZAsetup.Visible = False
        ' TZbox starts at zero offset. Its tooltip further down allows an offset from 12 hours
        ' west to 12 hours east.
        TZbox.Text = "0 GMT"  'Init on EN-US
        nazaGBsensors.Visible = False
        P21CUT.Visible = False
        P22CUT.Visible = False
        ' All six DevFW flags start False on every load, and nothing in this handler sets any of
        ' them True.
        DevFW = False
        DevFW2 = False
        DevFW3 = False
        DevFW4 = False
        DevFW5 = False
        DevFW6 = False
        ' Mute and music preferences are marker files as well: the file being there means off.
        ' Mute must be settled here because the greeting below depends on it.
        If File.Exists(SetupMutePath) Then
            muted = True
            ' The icon comes from the same File.Exists test as the muted flag, so after load the
            ' picture and the flag always agree.
            Mute.Image = My.Resources.mymute
        Else
            muted = False
            Mute.Image = My.Resources.mynomute
        End If
        ' As with mute, a present music marker file means music is off. NOmusic and the MuteMusic
        ' icon are both set from this one test.
        If File.Exists(SetupMuteMusicPath) Then
            NOmusic = True
            MuteMusic.Image = My.Resources.musicOFF
        Else
            NOmusic = False
            MuteMusic.Image = My.Resources.musicON
        End If
        ' Background mode returns at once, so loading continues while the greeting plays.
        If muted = False Then My.Computer.Audio.Play(My.Resources.big_bopper_hello_baby, AudioPlayMode.Background)

        ' The proxy and auth markers are checked for existence only; their content is never read.
        ' A present file turns the flags on, but the proxy settings file just below may still turn
        ' them off.
        If File.Exists(SetupProxyEnaPath) Then
            ' In this handler ProxyEna and ProxyUse always change together: both are set here and
            ' both are cleared below. Code that reads either one sees the same state.
            ProxyEna = True
            ProxyUse = True
        End If
        ' ProxyAuth and authON also move as a pair. The auth marker is tested separately from the
        ' enable marker, so authentication can be flagged while the proxy itself is off.
        If File.Exists(SetupProxyAuthPath) Then
            ProxyAuth = True
            authON = True
        End If
        ' The proxy file holds one line of four space-separated fields: host, port, user name,
        ' password. Fewer than four fields throws IndexOutOfRangeException, and a non-numeric port
        ' throws InvalidCastException from CInt. A field containing a space shifts every field
        ' after it.
        If File.Exists(SetupProxyPath) Then
            ' ReadAllText returns the whole file, line breaks included. Any text after the first
            ' line, or a trailing line break, ends up inside the last field that Split produces.
            Dim rawset As String = File.ReadAllText(SetupProxyPath)
            ' Splitting on a single space does not merge runs of spaces. "host  8080" gives an
            ' empty second field, and CInt of an empty string throws InvalidCastException.
            Dim Protset As String() = Split(rawset, " ")
            ProxyName = Protset(0)
            ProxyPort = CInt(Protset(1))
            ProxyCredUsername = Protset(2)
            ProxyCredPassword = Protset(3)
            ' Host and port are copied only as a pair. For example, "host 8080 u p" gives
            ' ServerAddr "host" and PortNumber 8080. An empty host or port 0 switches the proxy
            ' off even when the enable marker file exists, because this runs after that marker was
            ' read.
            If ProxyName <> "" And ProxyPort <> 0 Then
                ' This is the only place ServerAddr and PortNumber are written. When the proxy
                ' file is missing or the pair is incomplete, both keep whatever they held before.
                ServerAddr = ProxyName
                PortNumber = ProxyPort
            Else
                ProxyEna = False
                ProxyUse = False
            End If
            ' In the same way, an empty user name or password drops authentication even if the
            ' auth marker file is present. Credentials are copied only when both are set.
            If ProxyCredUsername <> "" And ProxyCredPassword <> "" Then
                UserName = ProxyCredUsername
                Password = ProxyCredPassword
            Else
                ProxyAuth = False
                authON = False
            End If
        End If
        ' Green marks an active proxy; otherwise the button takes the DIAG colour captured at the
        ' start. This has to run after the proxy file has had its chance to clear ProxyEna.
        If ProxyEna = True Then ProxyDef.BackColor = Color.LawnGreen Else ProxyDef.BackColor = diagbackcolor

        ' TestTxtBox and both buffer-v4 buttons start hidden. Their tooltips are still assigned
        ' below, ready for when the buttons are shown.
        TestTxtBox.Visible = False
        Bv4Abutton.Visible = False
        Bv4HelpButton.Visible = False
        ' English is the default; it changes to "DE" only when the language file exists further
        ' down.
        language = "EN"
        'ToolTipp-settings: (Form Events: Load>>Me.ToolTip1.SetToolTip(Me.Bsave, button idName as string text)
        toolTip1.AutoPopDelay = 30000
        ' AutoPopDelay is in milliseconds, so 30000 keeps a tooltip up for 30 seconds, which suits
        ' the long multi-line texts below. With InitialDelay and ReshowDelay at 0, a tip appears
        ' as soon as the pointer rests on a control, and moving to the next control shows its text
        ' at once.
        toolTip1.InitialDelay = 0 'default=500ms
        toolTip1.ReshowDelay = 0  ' 1 would be min
        ' Balloon style draws every tip on this form as a speech bubble pointing at its control.
        toolTip1.IsBalloon = True
        toolTip1.UseFading = True
        ' ShowAlways lets the tips appear even when this form is not the active window.
        toolTip1.ShowAlways = True
        'ToolTipp-text preset
        ExtraHint.Text = "extra hint"
        ' ExtraHint gets its caption just above, its tooltip further down, and is hidden near the
        ' end. Across all these texts, vbLf splits a tip into separate display lines.
        toolTip1.SetToolTip(R2logo, "Replacement logo :)" & vbLf & "Second birthday 1957")
        ' A doubled quote inside a VB string literal shows as one quote character. The _
        ' continuation lets one argument run across several source lines without adding a line
        ' break to the text.
        toolTip1.SetToolTip(Bv4Abutton, "Click to activate an input pin for connecting to the ""Just Buffering"" status line of a R2bufferV4 (supercaps)." & vbLf & "Such a status line is offered only by buffer version 4 and (presumably:)) higher!" & vbLf & "The buffer does its job all the time. Buffering. Therefore, we define a timeout:" & vbLf _
                    & "If it has to buffer more than 750ms at a time, we trigger Ubec alarm." & vbLf & "----------" & vbLf & "Not yet implemented in firmware of the 1st buffer tranche but since Nov 2017" & vbLf & "(Let your buffers travel to OBRANOR for an update.)")
        toolTip1.SetToolTip(Bv4HelpButton, "Hit to get help on R2bufferV4 alarm line connection" & vbLf & "----------" & vbLf & "Not yet implemented in firmware of the 1st buffer tranche but since Nov 2017!" & vbLf & "(Let your buffers travel to OBRANOR for an update.)")
        toolTip1.SetToolTip(srvIPbutton, "Because some users had problems with DNS name resolving -> we went to use the numerical IP of the update server." & vbLf & "Here the IP can be changed and saved if necessary at any time." & vbLf & "Do it only when prompted!")
        ' The seven menu buttons share one text, so reword all of them together.
        toolTip1.SetToolTip(Mesc, "Click to show, re - Click To disable And Select another item To show up.")
        toolTip1.SetToolTip(Mtel, "Click To show, re - Click To disable And Select another item To show up.")
        toolTip1.SetToolTip(Msensor, "Click To show, re - Click To disable And Select another item To show up.")
        toolTip1.SetToolTip(Malarm, "Click To show, re - Click To disable And Select another item To show up.")
        toolTip1.SetToolTip(Malarmlines, "Click To show, re - Click To disable And Select another item To show up.")
        toolTip1.SetToolTip(Mescinfo, "Click To show, re - Click To disable And Select another item To show up.")
        toolTip1.SetToolTip(MgeneralInfo, "Click To show, re - Click To disable And Select another item To show up.")
        ' i2cEnableButton gets its text even though it was hidden above. The text only matters
        ' once the button is shown.
        toolTip1.SetToolTip(i2cEnableButton, "Activate/deactivate the special Function ""I²C Read Tester""")
        ' The 8-bit form is the 7-bit address shifted left by one, so 7-bit 0x50 appears as 0xA0
        ' in the raw box.
        toolTip1.SetToolTip(i2cAddSelRaw, "I²C slave address, 8 - bit format (modulo 2)." & vbLf & "Following the I²C standard, last 16 (*2) addresses are reserved.")
        ' The 7-bit box steps by 1 and the 8-bit box by 2. In the 8-bit form the lowest bit is the
        ' I²C read/write bit and is not part of the address, so only even raw values name a
        ' device.
        toolTip1.SetToolTip(i2cAddSelRightShifted, "I²C slave address, 7-bit format (modulo 1)." & vbLf & "Following the I²C standard, last 16 addresses are reserved.")
        toolTip1.SetToolTip(i2cRegAdd, "Register or cell address first written to slave before read.")
        ' The multibyte read buttons use i2cNumBytes together with i2cRegAdd. By their texts, the
        ' buttons whose names end in "2" skip the register write and read straight from the slave.
        toolTip1.SetToolTip(i2cNumBytes, "For multibyte read: Number of bytes to be read from slave.")
        toolTip1.SetToolTip(i2cButtonReadByte, "Read a single byte addressed by ""Reg/Cell Address"". Slave may send more than 1 byte if its default requires.")
        toolTip1.SetToolTip(i2cButtonReadByte2, "Read a single byte w/o addressing of a reg/cell. Slave may send more than 1 byte if its default requires.")
        toolTip1.SetToolTip(i2cButtonReadMultiByte, "Read ""#Bytes"" (multibyte read) starting at reg/cell addressed by ""Reg/Cell Address""")
        toolTip1.SetToolTip(i2cButtonReadMultiByte2, "Read ""#Bytes"" (multibyte read) w/o addressing (write) a reg/cell at first.")
        ' The text gives about 0.2 s between repeats, which is roughly five transactions per
        ' second while the loop runs.
        toolTip1.SetToolTip(i2cLoopButton, "Repeat the commanded action endless in a loop (about 0.2s between).")
        toolTip1.SetToolTip(i2cGo, "Execute the adjusted action one time or start the loop if activated.")
        ' By its text, T18MZbutton makes the device double the RPM value, so a reported 1500 would
        ' be shown as 3000.
        toolTip1.SetToolTip(T18MZbutton, "T18MZ firmware bug: ""RPM"" in ""[Roxxy]ESC"" ""poles=2"" divides by two than by one." & vbLf & "Activate the button so that S32 multiplies the value by two.")
        ' SBUSmanAssign, SBUSmanESC1 and FUT10button describe one manual slot scheme between them.
        ' Change their texts together so they stay consistent.
        toolTip1.SetToolTip(SBUSmanAssign, "If you wish (or your equipment requires it) to assign the time slots manually: Activate." & vbLf & "Because there is no way to manually activate a sensor ""[Roxxy]ESC"" in the Tx ==> ""no ESC"" is selected on top!" & vbLf & "Useful if your transmitter is a T10J. The registration protocol of that Tx is very buggy.")
        toolTip1.SetToolTip(SBUSmanESC1, "Select the first slot of the first sensor CURR#1 (10 sensors) (respectively ESC#1 (6 sensors) - not offered)." & vbLf & "All other sensors are assigned in ascending order with respect to the requirements of the s.bus2 protocol.")
        ' vbLf & vbLf puts a blank line between paragraphs. Text on the next source line continues
        ' the same tooltip through the & and _ joins.
        toolTip1.SetToolTip(FUT10button, "Activated means: I do not use the sensor ""[Roxxy]ESC"" than CURR+SBS01(RPM)+TEMP for each ""ESC""." & vbLf _
                                    & "This has to be done when manually assigning time slots because an ""ESC"" cannot be activated by hand in a transmitter!" & vbLf _
                                    & "This setup uses 10 than 6 sensors" & vbLf & vbLf _
                                    & "If you have changed the sensor compilation (6|10 sensors): Re-register S32 to the transmitter" & vbLf _
                                    & " or manually set the time slots in the Tx according to the slot assignments to S32 by the terminal!" & vbLf & vbLf _
                                    & "Mandatory for T10J and currently also for the T18SZ.")
        ' Mute and MuteMusic get their tips here, while their icons were already chosen from the
        ' marker files near the top.
        toolTip1.SetToolTip(Mute, "Guess what :)")
        toolTip1.SetToolTip(MuteMusic, "Hear or do not the ""update music""")
        'Spektrum
        toolTip1.SetToolTip(SRXLrrxButton, "Activate to let S32 act as ""Remote Receiver"" to your FBL or other device" & vbLf & "if this is able to read SPEKTRUM satellite receivers.")
        ' By their texts, the sysmode selector only matters when SRXLrrxButton is active, so the
        ' two controls form a pair.
        toolTip1.SetToolTip(SRXLrrxSysmode, "Select the ""System Mode ID"" of sent packets" & vbLf & "if your device needs it.")
        ' This literal spans several source lines. The breaks written inside the quotes become
        ' part of the tooltip, unlike the vbLf joins used elsewhere.
        toolTip1.SetToolTip(GButilization, "PORT UTILIZATION
Just connect as it is shown.
Do not cut a wire in a servo line unless prompted to do.
S32 get its power always and only through a telemetry connection!
See also: http://www.s32-support.example/s32/s32-en/supply-voltage")
        toolTip1.SetToolTip(ESCinfo, "Hit button to get information on what data items are provided by which ESC/FC")
        ' This literal is written the same multi-line way. The leading spaces on each source line
        ' are kept, and they produce the indented layout of the displayed text.
        toolTip1.SetToolTip(JETIinfo, "JETI Telemetry Interfaces

 A) ""JETI jetibox+EX telemetry"": ""EX"" telemetry, containing also the text box ""JETIbox""
       Application: All receivers before REX. JETIbox and Profibox directly by servo line.
            Note:         REX ports can be set up as -->""jetibox"" or ""EXbus""
                                 Rsat receivers support jetibox+EX only
       a) ""JETI EX (SKYTRACTOR)"": Special for setups with more than one S32

 B) ""JETI EXbus"": jetibox+EX transported as payload in EXbus protocol
      Application:  REX receivers and devices that support EXbus.
           Note:          REX ports can be set up as ""jetibox"" or -->""EXbus""
                                 Rsat receivers do not speak EXbus!
      b) ""JETI EXbus (SKYTRACTOR)"": Special for setups with more than one S32")
        ' Label13 and ExtraHint get short remarks rather than instructions.
        toolTip1.SetToolTip(Label13, "CVS16 is here! :)" & vbLf & "..as well as HV²BEC, BID, just all devices with databus interface")
        toolTip1.SetToolTip(ExtraHint, "RTFM  of the devices connected by S32 ;)")
        toolTip1.SetToolTip(musicfox, "MUSICFOX.COM")
        ' SkyTdisplay's text is the same one the Telemetry control gets further down when TELtype
        ' is 2 and SkyT is True. Edit both copies together.
        toolTip1.SetToolTip(SkyTdisplay, "JETI EX for large helicopters with several ESCs, one S32 per ESC. Reduced number of displays due to the JETI limit of max 32." & vbLf & "http://www.big-helis.example/index.php/2016/06/02/update-skytractor")
        ' JETIaltAddrButton and JETIaltAddr share their first sentence. Only the address box adds
        ' the allowed range of 21 to 254 for the last octet.
        toolTip1.SetToolTip(JETIaltAddrButton, "If you want to connect more than one S32 to a receiver or JETIbox via Expander or to different ports of a REX receiver (EX or EXbus)" & vbLf _
                                    & "then you need to use different sensor IDs.")
        toolTip1.SetToolTip(JETIaltAddr, "If you want to connect more than one S32 to a receiver or JETIbox via Expander or to different ports of a REX receiver (EX or EXbus)" & vbLf _
                                    & "then you need to use different sensor IDs. Select an address (last octet of the 4-byte sensor address 0xA402{02|03}<21..254>)." & vbLf _
                                    & "Be sure not to use the same address on devices #2 to ...")
        ' TZbox and DSTbutton together give local time. The offset box holds hours from -12 to
        ' +12, and daylight saving is a separate toggle.
        toolTip1.SetToolTip(TZbox, "Time Zone relative to GMT (UTC): +0..12 hours East or -0..12 hours West of Greenwich")
        toolTip1.SetToolTip(DSTbutton, "Daylight Saving Time (Summer Time)")
        ' Declination is entered in two parts. 2° 30' is 2 in MagDdegrees and 30 in MagDminutes,
        ' which is 2.5 degrees in total.
        toolTip1.SetToolTip(MagDdegrees, "For the tilt-compensated compass: Magnetic Declination: Degrees")
        toolTip1.SetToolTip(MagDminutes, "For the tilt-compensated compass: Magnetic Declination: Arc Minutes")
        ' Label86 and PictureBox1 point to the same lookup, so both get the same text.
        toolTip1.SetToolTip(Label86, "Find the MD of your location by use of a NOAA magnetic field calculator")
        toolTip1.SetToolTip(PictureBox1, "Find the MD of your location by use of a NOAA magnetic field calculator")

        ' nazaLubec and nazaLubec01 share one warning-threshold text.
        toolTip1.SetToolTip(nazaLubec, "NAZA PMU Ubec warning threshold")
        toolTip1.SetToolTip(nazaLubec01, "NAZA PMU Ubec warning threshold")
        toolTip1.SetToolTip(nazaLdistance, "(GPS-based) maximum distance warning threshold")
        toolTip1.SetToolTip(nazaLalt, "(barometric pressure based) maximum altitude warning threshold")
        ' The hours and minutes boxes together make one duration, so 1 and 30 mean 90 minutes. The
        ' texts state that a timer stands in for current measurement.
        toolTip1.SetToolTip(nazaTimerHH, "We have no measurement of the electrical current: Use the timer instead: hours")
        toolTip1.SetToolTip(nazaTimerMM, "We have no measurement of the electrical current: Use the timer instead: minutes")
        ' nazaCVSbutton turns the cell monitor on, and nazaCVSconfig opens its configuration.
        toolTip1.SetToolTip(nazaCVSbutton, "Activate to use the CVS 16S Cell Voltage Monitor / 16pin voltmeter 0..73V")
        toolTip1.SetToolTip(nazaCVSconfig, "Press to configure the CVS16")
        ' Several lines below set the tooltip of the same ESC control. SetToolTip replaces any
        ' earlier text, so the last matching line wins.
        If ESCtype = 11 Then toolTip1.SetToolTip(ESC, "DJI NAZA-M V2 and compatible devices. S32 acts as a spy on the NAZA CANbus" & vbLf _
                                    & "Logging: A different device description file for LogView is to be used!")
        ' Only ESCtype 2 looks at KTtype. For every other ESCtype, KTtype has no effect on the
        ' text.
        If ESCtype = 2 Then 'Kontronik
            ' KTtype picks the Kontronik variant, and only values 0 to 4 get a text.
            Select Case KTtype
                Case 0 '"KOSMIK (new)"
                    ' Case 0 and Case 2 differ in two ways. Case 0 has the power-up order warning
                    ' and a 4.10 minimum, while Case 2 names the data protocol and asks for 4.11.
                    toolTip1.SetToolTip(ESC, "Kontronik KOSMIK:" & vbLf _
                                    & "S32 must be connected to the ESC before it starts! (powerup)" & vbLf _
                                    & "ESC firmware needs to be 4.10 or higher" & vbLf _
                                    & "ESC setup: poles=2 ratio=1:1")
                Case 1 '"JIVE Pro"
                    toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro (KT): ""Kontronik TelMe"" ESC data protocol" & vbLf _
                                    & "ESC firmware needs to be 1.11 or higher" & vbLf _
                                    & "ESC setup: poles=2 ratio=1:1")
                Case 2 '"KOSMIK (upd 4.11)"
                    toolTip1.SetToolTip(ESC, "Kontronik KOSMIK (KT): ""Kontronik TelMe"" ESC data protocol" & vbLf _
                                    & "ESC firmware needs to be 4.11 or higher" & vbLf _
                                    & "ESC setup: poles=2 ratio=1:1")
                Case 3 '"KOLIBRI"
                    toolTip1.SetToolTip(ESC, "Kontronik KOLIBRI: ""Kontronik TelMe"" ESC data protocol" & vbLf _
                                    & "ESC setup: poles=2 ratio=1:1")
                Case 4 '"KONTROL-X"
                    toolTip1.SetToolTip(ESC, "Kontronik KONTROL-X: ""Kontronik TelMe"" ESC data protocol" & vbLf _
                                    & "ESC setup: poles=2 ratio=1:1")
            End Select
        End If 'Kontronik
        ' ESCtype 3 gets a text close to KTtype 1 under ESCtype 2. It adds the power-up warning
        ' and asks for a 1.10 minimum instead of 1.11.
        If ESCtype = 3 Then toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro:" & vbLf _
                                    & "S32 must be connected to the ESC before it starts! (powerup)" & vbLf _
                                    & "ESC firmware needs to be 1.10 or higher" & vbLf _
                                    & "ESC setup: poles=2 ratio=1:1")
        ' ESCtype 4 is excluded from the generic text below, so this harness note stays in place.
        If ESCtype = 4 Then toolTip1.SetToolTip(ESC, "Castle Creations ICE/EDGE:" & vbLf _
                                    & "You need a special ""Y"" harness to carry throttle pulse from receiver or FBL" & vbLf _
                                    & "and throttle output to the ESC via 2 pins of the same port of S32!")
        ' This generic text covers every ESCtype not handled above, 99 included. The next line
        ' then replaces it for 99, so the two lines must keep this order. With ESCtype 2 and a
        ' KTtype outside 0 to 4, neither the Select above nor this line sets a text, and ESC keeps
        ' whatever tooltip it already had.
        If ESCtype <> 2 And ESCtype <> 3 And ESCtype <> 4 And ESCtype <> 11 Then toolTip1.SetToolTip(ESC, "Select the virtual sensor to use: ESC or FC")
        If ESCtype = 99 Then toolTip1.SetToolTip(ESC, "This is no ESC. It generates test values changing every 2 seconds.")
        ' TELtype 4 gets the S.Bus2 registration text and every other type gets the generic
        ' prompt. The next line may replace either one.
        If TELtype = 4 Then toolTip1.SetToolTip(Telemetry, "Futaba S.Bus2:  S32 can at any time be connected to the transmitter to register." & vbLf _
                                    & "S32 recognizes the protocol and automatically changes between operating mode and register protocol." & vbLf _
                                    & "The blue LED lights when S32 is in register mode." & vbLf _
                                    & "Bright red LED means that never all 6 sensors have been registered at a transmitter." & vbLf _
                                    & "You can cancel the registration process at any time." & vbLf _
                                    & "If you want the default order of the 6 sensors in S32, delete any previous registered sensors in the transmitter." & vbLf _
                                    & "S32T shows if all 6 sensors were ever registered, and which slot allocation is currently." & vbLf _
                                    & "Registry data is stored in the setup, can thus be transferred via USB or file between different S32." & vbLf _
                                    & "Display data assignment: http://www.s32-support.example/s32/s32-en/telemetry-futaba-s-bus2") Else toolTip1.SetToolTip(Telemetry, "Select your telemetry or OpenFormat LiveStream")
        ' This must come after the S.Bus2 line: for TELtype 2 with SkyT on, it replaces the
        ' generic text set there.
        If TELtype = 2 And SkyT = True Then toolTip1.SetToolTip(Telemetry, "JETI EX for large helicopters with several ESCs, one S32 per ESC. Reduced number of displays due to the JETI limit of max 32." & vbLf & "http://www.big-helis.example/index.php/2016/06/02/update-skytractor")
        ' bCC100Hz gets its caption from CC100Hzon as it stands at this point. Its tooltip below
        ' gives the matching update periods: 240 ms at 50 Hz and 120 ms at 100 Hz, so doubling the
        ' frequency halves the period.
        If CC100Hzon = True Then bCC100Hz.Text = "THR Pulse Frequency = 100Hz" Else bCC100Hz.Text = "THR Pulse Frequency = 50Hz"
        toolTip1.SetToolTip(DRAG, "Hit button to drag the lower edge of the main window down" & vbLf & "Some S32 device information and special functions will appear")
        ' The gear ratio is main gear teeth over pinion teeth. For example, a 12-tooth pinion and
        ' a 120-tooth main gear give a 10:1 reduction.
        toolTip1.SetToolTip(Pinion, "Ratio by gear: Number of teeth of the pinion")
        toolTip1.SetToolTip(Maingear, "Ratio by gear: Number of teeth of the maingear")
        ' HZR01 and HZR001 add tenths and hundredths to the main gear tooth count. The values 120,
        ' 3 and 5 stand for 120.35 teeth.
        toolTip1.SetToolTip(HZR01, "Ratio by gear, multi-stage gear: broken number of teeth of the maingear, 0.1")
        toolTip1.SetToolTip(HZR001, "Ratio by gear, multi-stage gear: broken number of teeth of the maingear, 0.01")
        ' R1, R01 and R001 build one decimal ratio the same way, so 8, 5 and 0 stand for 8.50.
        toolTip1.SetToolTip(R1, "Numerically given ratio, any type of gear: integer part")
        toolTip1.SetToolTip(R01, "Numerically given ratio, any type of gear: decimal 0.1")
        toolTip1.SetToolTip(R001, "Numerically given ratio, any type of gear: decimal 0.01")
        toolTip1.SetToolTip(UpdateAnyway, "Update S32 even if the version offered by the server is equal or lower than that on S32.")
        toolTip1.SetToolTip(TestRepoButton, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton2, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton3, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton4, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton5, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(TestRepoButton6, "Switch to an alternative repository for S32 firmware updates (for OBRANOR internal use only)")
        toolTip1.SetToolTip(CVSandBID, "Currently for a bit of playing around only!" & vbLf & "Remember: Never connect CVS16 and BID together to the ""databus"" if CVS or BID is selected in S32's setup!" & vbLf & "Data intended for the BID would be written to CVS16 as well." & vbLf & "Vice versa, data for CVS would also damage data on a BID.")
        toolTip1.SetToolTip(TopLine, "aka JLog3 :)")
        ' RB8spek and Label31 share the power-up text. The 3.6 s scan window it names is why the
        ' device must already be connected at power-up.
        toolTip1.SetToolTip(RB8spek, "At TM1000's powerup S32 must have been connected!" & vbLf & "Reason: TM1000 does a sensor scan within the 1st 3.6 seconds after powerup.")
        toolTip1.SetToolTip(Label31, "At TM1000's powerup S32 must have been connected!" & vbLf & "Reason: TM1000 does a sensor scan within the 1st 3.6 seconds after powerup.")
        ' This text explains both captions that the CC100Hzon line above can give bCC100Hz.
        toolTip1.SetToolTip(bCC100Hz, "Throttle Pulse Frequency S32->CC" & vbLf _
                                    & "Select 50 or 100Hz" & vbLf _
                                    & "S32 measures the throttle pulse length from the source (Rx/FBL)" & vbLf _
                                    & "and generates a frequency/phase-stable pulse to CC on its own." & vbLf _
                                    & "50Hz:  Standard pulse frequency. Data update rate: every 240ms" & vbLf _
                                    & "100Hz: May cause problems with some CC firmwares. Data update rate: every 120ms")
        ' DIAGbutton's designer colour was captured at the top of this handler, before this or any
        ' other change to the form.
        toolTip1.SetToolTip(DIAGbutton, "If activated some extra JETI/HoTT text displays may setup-dependent be provided for diagnostic purposes.")
        ' A SmartBox with TELtype 0 gets the same text as other SmartBox setups, with the supply
        ' passthrough wiring line in front.
        If BOXtype = 3 Then 'SmartBox
            ' Only the TELtype 0 case adds the paragraph about the device being supplied from the
            ' box and passing through its ports.
            If TELtype = 0 Then
                toolTip1.SetToolTip(Displaybox, "S32 supplied from box, - passthrough: supply voltage --> box-leftport, box-rightport --> S32" & vbLf & vbLf _
                                    & "S32 works in text mode - but in binary mode (pseudo-graphical displays) also." & vbLf _
                                    & "Binary: As GAM/GEM only!" & vbLf _
                                    & "The binary protocol used here is different from that in case S32 is connected to HoTT telemetry:" & vbLf _
                                    & "S32 is a ""HoTT Tx Module"" as was used in older HoTT-upgraded transmitters." & vbLf _
                                    & "In this respect S32 in binary mode on a HoTT SmartBox is not the same as S32 on HoTT telemetry!" & vbLf & vbLf _
                                    & " In other words:" & vbLf _
                                    & "  If Setup==SmartBox   /   Connection==HoTT telemetry" & vbLf _
                                    & "     OR" & vbLf _
                                    & "  Setup==HoTT telemetry w/ GAM   /   Connection==SmartBox" & vbLf _
                                    & "       -->  GAM/GEM works in text mode only!")
            Else
                ' This text is the TELtype 0 text without its first paragraph. Keep the two in
                ' step when editing.
                toolTip1.SetToolTip(Displaybox, "S32 works in text mode - but in binary mode (pseudo-graphical displays) also." & vbLf _
                                    & "Binary: As GAM/GEM only!" & vbLf _
                                    & "The binary protocol used here is different from that in case S32 is connected to HoTT telemetry:" & vbLf _
                                    & "S32 is a ""HoTT Tx Module"" as was used in older HoTT-upgraded transmitters." & vbLf _
                                    & "In this respect S32 in binary mode on a HoTT SmartBox is not the same as S32 on HoTT telemetry!" & vbLf & vbLf _
                                    & " In other words:" & vbLf _
                                    & "  If Setup==SmartBox   /   Connection==HoTT telemetry" & vbLf _
                                    & "     OR" & vbLf _
                                    & "  Setup==HoTT telemetry w/ GAM   /   Connection==SmartBox" & vbLf _
                                    & "       -->  GAM/GEM works in text mode only!")
            End If
        Else
            ' Every BOXtype other than 3 gets this short selection prompt instead of the long
            ' text.
            toolTip1.SetToolTip(Displaybox, "Select your display box" & vbLf & "== 2nd telemetry" & vbLf & "Futaba|FrSky|SPEKTRUM X-Bus  +  JETI|HoTT" & vbLf & "Unidisplay is no telemetry.")
        End If
        ' S32view's text ties it to the port numbers in the utilization group, which can also
        ' switch the view.
        toolTip1.SetToolTip(S32view, "Click for different view - or click / hover over a port number in ""PORT UTILIZATION""." & vbLf _
                                    & "Shown is also the old nomenclature of JLog2.6 in ""VIEW 3""")
        toolTip1.SetToolTip(ButtonKWA46, "RPM bug in ESC's firmware: From version 4.6/1.6(Jpro): Select ""kwa46""!")
        'Port location views
        toolTip1.SetToolTip(Label23, "--> port locator view")
        ' All eight port labels, Label23 through Label24, get the same port locator text.
        toolTip1.SetToolTip(Label22, "--> port locator view")
        toolTip1.SetToolTip(Label10, "--> port locator view")
        toolTip1.SetToolTip(Label9, "--> port locator view")
        toolTip1.SetToolTip(Label27, "--> port locator view")
        toolTip1.SetToolTip(Label26, "--> port locator view")
        toolTip1.SetToolTip(Label25, "--> port locator view")
        toolTip1.SetToolTip(Label24, "--> port locator view")
        ' Bwildmix is hidden near the end of this handler, and its text only shows once it is made
        ' visible.
        toolTip1.SetToolTip(Bwildmix, """WildMix"": Allows the use of digital active sensors on port 3 even if on its centre pin the supply voltage is connected." & vbLf & "The wiring on part of the red wires is getting more ""wild"" :) ...but it's possible to connect more sensors.")
        ' The two voltmeter selectors differ only in which monitor pin they stand in for.
        toolTip1.SetToolTip(VoltSENSOR1, "Voltmeter, - if not set up as ""C1"" (pin of CVS16)")
        toolTip1.SetToolTip(VoltSENSOR2, "Voltmeter, - if not set up as ""C2"" (pin of CVS16)")
        ' By this mapping, 1500 µs logs as 50%, since (1500 - 1100) / 800 = 0.5.
        toolTip1.SetToolTip(CBpulse1, "Servo pulse length measurement" & vbLf & "Log: ""pulse"" is the relative value 0..100%: 0==1100us 100==1900us")
        toolTip1.SetToolTip(CBpulse2, "Servo pulse length measurement" & vbLf & "Log: ""pulse"" is the relative value 0..100%: 0==1100us 100==1900us")
        ' BRCexpert, BRCcover and BaudrateCorr share three sentences. They differ only in the last
        ' line, which says what clicking or selecting that control does. For example, +2% on a
        ' rate of 100000 baud gives 102000.
        toolTip1.SetToolTip(BRCexpert, "The second processor communicates with S32, but he does not use a frequency-stable clock generator." & vbLf _
                                    & "The serial baud rate of a JIVE could differ so widely that S32 does not understand him." & vbLf _
                                    & "Put it in this case the baud rate of S32 to adapt. + 2..3% were sufficient in general." & vbLf _
                                    & "Click open the cover.")
        toolTip1.SetToolTip(BRCcover, "The second processor communicates with S32, but he does not use a frequency-stable clock generator." & vbLf _
                                    & "The serial baud rate of a JIVE could differ so widely that S32 does not understand him." & vbLf _
                                    & "Put it in this case the baud rate of S32 to adapt. + 2..3% were sufficient in general." & vbLf _
                                    & "Click on ""cover"" closes the cover.")
        toolTip1.SetToolTip(BaudrateCorr, "The second processor communicates with S32, but he does not use a frequency-stable clock generator." & vbLf _
                                    & "The serial baud rate of a JIVE could differ so widely that S32 does not understand him." & vbLf _
                                    & "Put it in this case the baud rate of S32 to adapt. + 2..3% were sufficient in general." & vbLf _
                                    & "Select the correction in +/- % of the baud rate.")
        'CurrentSensor
        toolTip1.SetToolTip(GBimotshunt, "To correct a deviation in mAh consumption - compared to the charger" & vbLf _
                                    & "+ rises current reading and so mAh accumulation, - lowers it.")
        ' GBimotshunt, Label5 and ImotCal carry the same calibration text. A positive setting
        ' raises the current reading and so the mAh total; a negative setting lowers both.
        toolTip1.SetToolTip(Label5, "To correct a deviation in mAh consumption - compared to the charger" & vbLf _
                                    & "+ rises current reading and so mAh accumulation, - lowers it.")
        toolTip1.SetToolTip(ImotCal, "To correct a deviation in mAh consumption - compared to the charger" & vbLf _
                                    & "+ rises current reading and so mAh accumulation, - lowers it.")
        ' Mopto, like HWv460 below, starts hidden near the end of this handler.
        toolTip1.SetToolTip(Mopto, "MEZON OPTO version: Runs a protocol different from a non-opto MEZON! Does not offer data for Ubec and Ibec" & vbLf _
                                    & "Activate if your MEZON is an opto version.")
        ' The text asks to wait 10 seconds after power-up. That covers calibration starting at 6
        ' to 7 seconds plus 1 second of zeroing, with some margin.
        toolTip1.SetToolTip(C200button, "Independent current sensor useable with a main sensor (ESC, FC) w/o own sensor, or in place of it, or standalone w/o main sensor." & vbLf _
                                        & "C200 is a Hall core current sensor from HiTec." & vbLf _
                                        & "Slide the ring over the <+>input line of the ESC. Where the arrow points, no matter." & vbLf _
                                        & "Always have the ring in the same position and orientation to work with ""ImotShunt""." & vbLf & vbLf _
                                        & "There will always be external stray fields which cause a certain offset." & vbLf _
                                        & "Even the earth's magnetic field has some influence." & vbLf _
                                        & "Therefore, the C200 should be in a fixed position in the model before ""calibrating"" with ImotShunt." & vbLf _
                                        & "Fix the sensor as perpendicular to the conductor as possible." & vbLf _
                                        & "(The Hall core has a temperature coefficient that can not be compensated.)" & vbLf & vbLf _
                                        & "Startup: S32 calibrates about 6..7 seconds after its power-up. ""Zeroing"" itself needs 1 second." & vbLf _
                                        & "Therefore, do not spoolup before 10 seconds after power-up have passed!" & vbLf _
                                        & "Transmitter on before power-up, so that the ESC receives a valid throttle zero pulse!" & vbLf _
                                        & "Otherwise the current by endless motor ""beep beep"" may disturb the zeroing.")
        ' HWv460 marks the variant without a current sensor, as its text states.
        toolTip1.SetToolTip(HWv460, "Hobbywing v4: The 60A version has no current sensor." & vbLf _
                                    & "Activate if your HWv4 is a 60A")
        toolTip1.SetToolTip(AC3CurrentSensor, "AC3Xv3: Select when you connect the optional current sensor.")
        ' Motor speed comes from electrical speed divided by pole pairs, so 10 poles means five
        ' pole pairs.
        toolTip1.SetToolTip(Poles, "Number of magnetic poles the brushless motor has." & vbLf & "..used by S32 to determine the motor speed.")
        ' RatioByGear and RatioNumerical are stacked covers. Further down, the gear cover is left
        ' showing and the numerical one hidden.
        toolTip1.SetToolTip(RatioByGear, "Click the cover to switch to ratio input as 2-state or multi-stage gear." & vbLf & "...multi-stage by use of broken teeth on main gear" & vbLf & "The ratio is automatically calculated from gear.")
        toolTip1.SetToolTip(RatioNumerical, "Click the cover to switch to direct numerical ratio input." & vbLf & "Gear is not calculated from ratio, of course. :)")
        ' SaveButton, ReadButton and Flash work over USB, and all three are disabled further down
        ' while no link exists.
        toolTip1.SetToolTip(SaveButton, "Save settings to S32 (USB).")
        toolTip1.SetToolTip(ReadButton, "Read or re-read settings from S32 (USB).")
        toolTip1.SetToolTip(Flash, "Flash the indicated firmware on S32.")
        toolTip1.SetToolTip(flashedFW, "Firmware that is currently flashed on S32.")
        toolTip1.SetToolTip(availableFW, "Firmware available on the server in the Internet." & vbLf & "Press button for immediate checking.")
        toolTip1.SetToolTip(ProxyDef, "Define a proxy for Internet access if necessary.")
        ' SDsave is disabled near the end of this handler, while SDload's Enabled state is not
        ' touched here.
        toolTip1.SetToolTip(SDload, "Load settings from file.")
        toolTip1.SetToolTip(SDsave, "Save settings to file.")
        ' Lreset and LS share the formatting note as their last line.
        toolTip1.SetToolTip(Lreset, "Reset the running log file number to zero and delete all log files and directories." & vbLf & "Performed at next start of S32. Reset flag will be automatically deleted afterwards." & vbLf & "Related: Do not use the ""SDformatter"", at least not version 4.0, to format a card >2GB! Use the means of your OS for SD formatting.")
        toolTip1.SetToolTip(LS, "LogStop: Stop log recording if no current is drawn - to protect the file system at power off." & vbLf & "Related: Do not use the ""SDformatter"", at least not version 4.0, to format a card >2GB! Use the means of your OS for SD formatting.")
        toolTip1.SetToolTip(eRPMaffecting, "Pulses from an external RPM sensor affecting L/S as current does.")
        ' stepbystep and showall switch between the chapter-wise and overall views. Both are
        ' disabled later in this handler.
        toolTip1.SetToolTip(stepbystep, "Work chapter by chapter and get some more information.")
        toolTip1.SetToolTip(showall, "Switch back to overall presentation.")
        ' The tooltip spells out that the digital sensors are mapped to T1 to T3 by a bus scan.
        ' That order is not chosen by the user.
        toolTip1.SetToolTip(tempSENSORs, "External temperature sensors:" & vbLf _
                                    & "Digital sensors (DS18B20) must be connected before S32 starts." & vbLf _
                                    & "Assignment of the sensors to T1 to T3 occurs due to unique (lasered 64bit) device codes found during the initial ordering scan of the Dallas 1-wire bus." & vbLf _
                                    & "You have to find out who is who." & vbLf _
                                    & "If ""analog/PT"" is selected: PTC PT1000: supported on port 1/sig or port 3 only, otherwise ""analog-active"" sensor TC1046 is used")
        ' The value is pulses per revolution. With 2 pulses per revolution, 6000 pulses a minute
        ' mean 3000 rpm.
        toolTip1.SetToolTip(rpmSENSOR, "External RPM sensor (anyone). The number is the number of pulses per revolution." & vbLf _
                                    & "Rise above zero or (if already >0) click in the box to get a popup for defining alarm thresholds.")
        toolTip1.SetToolTip(ItsAmotor, "It's a motor: Click to activate the item to the right." & vbLf _
                                    & "Affects also the timeout behavior of S32, when to set rpm to zero if no pulses running in.")
        toolTip1.SetToolTip(eRPMpoles, "The sensor is for a brushless motor. Select the number of poles the motor has.")
        toolTip1.SetToolTip(DataBusDevices, "Devices connected to the data bus." & vbLf _
                                    & "Do not connect a CVS16 if BID is selected! (calibration data w'd be destroyed)")
        toolTip1.SetToolTip(SpeedSensor, "Speed sensor: Pitot (SM#2560/2565) or GPS (SM GPS-Logger) or both in parallel." & vbLf _
                                    & "Speed will be logged twice (+ALT from GPS) if both connected." & vbLf _
                                    & "Telemetry always shows the higher speed of both." & vbLf _
                                    & "Pitot must have been connected at S32's startup! (zeroing)" & vbLf _
                                    & "GPS Logger configuration: Multiplex telemetry, addressing: speed=3, ALT=4")
        toolTip1.SetToolTip(PitotCalibrator, """Calibrate"" the SM#2560/2565: The differential pressure sensor has an anlog interface..")
        ' NumberOfAlarmlines and FirstAlineType are both disabled near the end of this handler.
        toolTip1.SetToolTip(NumberOfAlarmlines, "One or two alarm lines: The 2nd is for mAh alarms only. (separation)" & vbLf _
                                    & "Line two is fix of type ""switch""" & vbLf _
                                    & "Both lines are fix bound to port 1")
        toolTip1.SetToolTip(FirstAlineType, "Select the switching scheme of alarm line #1." & vbLf & "Note: ""flash"" allows to drive LED's w/ overcurrent")
        ' The CapaLimit text depends on capwarnena. Without the pre-warning the number is the
        ' alarm threshold; with it, the number is the nominal full capacity. Both count in steps
        ' of 100 mAh, so 25 means 2500 mAh.
        If capwarnena = False Then toolTip1.SetToolTip(CapaLimit, "Alarm threshold: mAh: number * 100mAh" & vbLf & "80% of nominal capacity is best practice") _
                    Else toolTip1.SetToolTip(CapaLimit, "Nominal full capacity (100%): number * 100mAh")
        ' With the pre-warning on and a nominal capacity of 25, which is 2500 mAh, the 60% and 80%
        ' in this text put the warning at 1500 mAh and the alarm at 2000 mAh.
        toolTip1.SetToolTip(mAhPreWarnButton, "Get a capacity warning already at 60%. Final alarm at 80%." & vbLf & "Set the nominal (100%) capacity.")
        toolTip1.SetToolTip(VolLimit0, "Alarm threshold: Ubat: battery voltage alarm")
        toolTip1.SetToolTip(VolLimit1, "Alarm threshold: Ubat: battery voltage alarm")
        toolTip1.SetToolTip(tempPAlimit, "Alarm threshold: tFET: FET temperature alarm if the value is exceeded.")
        ' By this text, a Ubec of 5.5 V at startup raises the dip alarm if it falls to 5.0 V or
        ' lower and stays there long enough.
        toolTip1.SetToolTip(UBECdipCB, "Alarm threshold: Ubec Dip: S32 remembers the BEC voltage at startup." & vbLf & "Alarm if Ubec drops by >=0.5V below that and for a significant ""long"" period of time.")
        toolTip1.SetToolTip(ImotMaxVal, "Alarm threshold: Imot: Alarm if the indicated value is exceeded.")
        ' CellVolt1 and CellVolt01 share one minimum cell voltage text.
        toolTip1.SetToolTip(CellVolt1, "Alarm threshold: with CVS16: Minimum cell voltage.")
        toolTip1.SetToolTip(CellVolt01, "Alarm threshold: with CVS16: Minimum cell voltage.")
        toolTip1.SetToolTip(HVBECtemp, "Alarm threshold: HV2BEC: temperature")
        ' Each voltage sensor gets two value selectors sharing one text, plus a gt/lt pair that
        ' sets the direction of the comparison.
        toolTip1.SetToolTip(V1select, "Alarm threshold: voltage sensor #1")
        toolTip1.SetToolTip(V01select, "Alarm threshold: voltage sensor #1")
        toolTip1.SetToolTip(V1gt, "Alarm threshold definition: voltage sensor #1: alarm if voltage is higher than")
        toolTip1.SetToolTip(V1lt, "Alarm threshold definition: voltage sensor #1: alarm if voltage is lower than")
        toolTip1.SetToolTip(V2select, "Alarm threshold: voltage sensor #2")
        toolTip1.SetToolTip(V02select, "Alarm threshold: voltage sensor #2")
        toolTip1.SetToolTip(V2gt, "Alarm threshold definition: voltage sensor #2: alarm if voltage is higher than")
        toolTip1.SetToolTip(V2lt, "Alarm threshold definition: voltage sensor #2: alarm if voltage is lower than")
        ' Each temperature sensor has one selector and a gt/lt pair, with the same higher/lower
        ' meaning as the voltage pairs.
        toolTip1.SetToolTip(T1select, "Alarm threshold: external temperature #1")
        toolTip1.SetToolTip(T1gt, "Alarm threshold definition: temperature #1: alarm if temperature is higher than")
        toolTip1.SetToolTip(T1lt, "Alarm threshold definition: temperature #1: alarm if temperature is lower than")
        toolTip1.SetToolTip(T2select, "Alarm threshold: external temperature #2")
        toolTip1.SetToolTip(T2gt, "Alarm threshold definition: temperature #2: alarm if temperature is higher than")
        toolTip1.SetToolTip(T2lt, "Alarm threshold definition: temperature #2: alarm if temperature is lower than")
        toolTip1.SetToolTip(T3select, "Alarm threshold: external temperature #3")
        toolTip1.SetToolTip(T3gt, "Alarm threshold definition: temperature #3: alarm if temperature is higher than")
        toolTip1.SetToolTip(T3lt, "Alarm threshold definition: temperature #3: alarm if temperature is lower than")
        ' MinSpeedSelect's text adds a rule: the minimum-speed alarm only becomes active after the
        ' speed has once exceeded the threshold.
        toolTip1.SetToolTip(MinSpeedSelect, "Alarm threshold: Minimum speed: alarm if indicated speed is undershot" & vbLf & "Needs to exceed MinSpeed before.")
        toolTip1.SetToolTip(MaxSpeedSelect, "Alarm threshold: Maximum speed: alarm if indicated speed is exceeded")
        toolTip1.SetToolTip(ClearAlarms, "Clear all alarm thresholds to their specific zeroes.")

        ' The FUTs buttons and the S…ss fields come in ten numbered pairs, one per sensor. Sensor
        ' 10 sits after a blank line but follows the same pattern.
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

        ' Each S…ss field shows the slot for the sensor whose number appears in its name.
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
        ' The five hott buttons share one rule: any mix may be active at once, but none should
        ' repeat a sensor type that a real device on the bus already provides.
        toolTip1.SetToolTip(hottESC, "Active if S32 is a HoTT sensor ""ESC"". S32 can be any type of HoTT sensor in parallel w/ others." & vbLf & "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        toolTip1.SetToolTip(hottGAM, "Active if S32 is a HoTT sensor ""GAM"" (==""GEM""). S32 can be any type of HoTT sensor in parallel w/ others." & vbLf & "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        toolTip1.SetToolTip(hottEAM, "Active if S32 is a HoTT sensor ""EAM"". S32 can be any type of HoTT sensor in parallel w/ others." & vbLf & "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        toolTip1.SetToolTip(hottVARIO, "Active if S32 is a HoTT sensor ""VARIO"". S32 can be any type of HoTT sensor in parallel w/ others." & vbLf & "Do not use if you have a real vario on the bus." & vbLf & "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        toolTip1.SetToolTip(hottGPS, "Active if S32 is a HoTT sensor ""GPS"". S32 can be any type of HoTT sensor in parallel w/ others." & vbLf & "We have no GPS data except of altitude." & vbLf & "Select only sensor types for which you do not have other devices on the HoTT 1-wire bus!")
        ' JETIEXconf and JETIexTextBox carry the same text, so edit both copies.
        toolTip1.SetToolTip(JETIEXconf, "Select the JETI EX ""sensor"" display compilation." & vbLf _
                                        & "If used as telemetry (not ""displaybox""), not running EXbus, running an expander:" & vbLf _
                                        & "Use ""3"" if there are data-rich devices behind the expander!" & vbLf _
                                        & "Not necessary if your expander is the built-in one in a REX receiver. (port ""Ext"" or E1/2 as ""jetibox"")" & vbLf _
                                        & "-------------------------" & vbLf _
                                        & "Most displays are dynamically defined on base of the ESC type, its firmware version, based on other sensors in setup!")
        toolTip1.SetToolTip(JETIexTextBox, "Select the JETI EX ""sensor"" display compilation." & vbLf _
                                        & "If used as telemetry (not ""displaybox""), not running EXbus, running an expander:" & vbLf _
                                        & "Use ""3"" if there are data-rich devices behind the expander!" & vbLf _
                                        & "Not necessary if your expander is the built-in one in a REX receiver. (port ""Ext"" or E1/2 as ""jetibox"")" & vbLf _
                                        & "-------------------------" & vbLf _
                                        & "Most displays are dynamically defined on base of the ESC type, its firmware version, based on other sensors in setup!")

        ' The speed figures are in kph, grouped by sensor model and supply voltage, with separate
        ' lines for the open and closed bridge.
        toolTip1.SetToolTip(SBbutton, "Pitot SM#2560/2565: There is a solder bridge at the sensor (to be used with 5.0V sensor supply voltage only):" & vbLf _
                                    & "max speed:" & vbLf _
                                    & " open: 2560: 2.9V: 361, 3.15V: 376  2565: 2.9V: 807, 3.15V: 841 kph" & vbLf _
                                    & " closed: 2560:5.0V: 461  2565:5.0V: 1031 kph")

        ' Each MPX control names one data item. The items whose text ends with "An alarm can be
        ' sent to" are the ones that can carry an alarm.
        toolTip1.SetToolTip(MPXubat, "Data to be transmitted on a Multiplex sensor address: battery voltage" & vbLf _
                                    & "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXimot, "Data to be transmitted on a Multiplex sensor address: battery/motor current" & vbLf _
                                    & "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXubec, "Data to be transmitted on a Multiplex sensor address: BEC voltage" & vbLf _
                                    & "An alarm can be sent to.")
        ' MPXibec, MPXerpm, MPXrpmM, MPXrpmu, MPXTHR, MPXPWM and MPXt5 have no alarm line in their
        ' texts.
        toolTip1.SetToolTip(MPXibec, "Data to be transmitted on a Multiplex sensor address: BEC output current")
        toolTip1.SetToolTip(MPXcapa, "Data to be transmitted on a Multiplex sensor address: mAh consumption" & vbLf _
                                    & "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXtpa, "Data to be transmitted on a Multiplex sensor address: FET temperature" & vbLf _
                                    & "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXerpm, "Data to be transmitted on a Multiplex sensor address: external RPM")
        toolTip1.SetToolTip(MPXrpmM, "Data to be transmitted on a Multiplex sensor address: motor speed (rpm)")
        toolTip1.SetToolTip(MPXrpmu, "Data to be transmitted on a Multiplex sensor address: rotor speed (universal: reduced by ratio)")
        toolTip1.SetToolTip(MPXTHR, "Data to be transmitted on a Multiplex sensor address: throttle (pulse 0..100%)")
        toolTip1.SetToolTip(MPXPWM, "Data to be transmitted on a Multiplex sensor address: PWM (0..100%)")
        toolTip1.SetToolTip(MPXt1, "Data to be transmitted on a Multiplex sensor address: external temperature #1" & vbLf _
                                    & "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXt2, "Data to be transmitted on a Multiplex sensor address: external temperature #2" & vbLf _
                                    & "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXt3, "Data to be transmitted on a Multiplex sensor address: speed or temperature of HV2BEC or external temperature #3" & vbLf _
                                    & "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXt4, "Data to be transmitted on a Multiplex sensor address: LCV (Lowest Cell Voltage)" & vbLf _
                                    & "An alarm can be sent to.")
        toolTip1.SetToolTip(MPXt5, "Data to be transmitted on a Multiplex sensor address: LCN (number of cell having LCV) or power")
        ' GBsetup and SnameTextbox share this text. The 8-character limit is only stated here;
        ' this handler does not enforce it.
        toolTip1.SetToolTip(GBsetup, "Give your setup a name (8 characters at max)")
        toolTip1.SetToolTip(SnameTextbox, "Give your setup a name (8 characters at max)")
        ' ZERObutton, CVSconfig, BIDconfig and RPMconfig get one-line action hints.
        toolTip1.SetToolTip(ZERObutton, "Empty setup")
        toolTip1.SetToolTip(CVSconfig, "Click to configure CVS16")
        toolTip1.SetToolTip(BIDconfig, "Click to configure a BID")
        toolTip1.SetToolTip(RPMconfig, "Click to configure RPM alarm thresholds")
        ' Label60 adds a port note to the old nomenclature text the other three labels share. All
        ' four are hidden near the end of this handler.
        toolTip1.SetToolTip(Label60, "Old JLog nomenclature" & vbLf & "Note that with S32 most ESC's connect to this port")
        toolTip1.SetToolTip(Label97, "Old JLog nomenclature")
        toolTip1.SetToolTip(Label96, "Old JLog nomenclature")
        toolTip1.SetToolTip(Label61, "Old JLog nomenclature")
        toolTip1.SetToolTip(R2web, "Chapter eleven ...")
        toolTip1.SetToolTip(S32web, "http://www.s32-support.example -->supplementary information")
        toolTip1.SetToolTip(S32webArrow, "http://www.s32-support.example -->supplementary information")
        ' The language file is a marker too: its presence alone selects German.
        If File.Exists(SetupLangPath) Then
            language = "DE"
            ' Bit 1 (value &H2) of confblock(122) holds the language choice. It is masked off
            ' before the addition so the addition can never carry into a higher bit. For example,
            ' 3 becomes 1 after the mask and 3 again after +2, whereas 3 + 2 without the mask
            ' would give 5, clearing bit 1 and setting bit 2.
            confblock(122) = confblock(122) And &HFFFD
            confblock(122) += &H2
            ' DEbutton is checked, language set and the configuration bit written before makeDE
            ' and ShowClock run, so those calls see the German choice already recorded.
            DEbutton.Checked = True
            makeDE()
            ShowClock()
        Else
            ' Without the language file the same bit is cleared, so the configuration block holds
            ' English whatever the bit was before.
            confblock(122) = confblock(122) And &HFFFD
        End If
        ' Everything that needs a connected device starts disabled. The status field is disabled
        ' too, so it shows no colour while there is no USB link.
        USBstat.Text = "-------"
        USBstat.Enabled = False  'no USB - no comms - no color!
        ' ReadButton, SaveButton and Flash start disabled. ReadButton is made visible a few lines
        ' later but stays disabled.
        ReadButton.Enabled = False
        SaveButton.Enabled = False
        Flash.Enabled = False
        ' The USB, internet and SD-config groups stay visible, so connection, update and file
        ' actions remain on screen. Every setup section from GroupESC to GBnaza starts hidden.
        GBusb.Visible = True
        GBinet.Visible = True
        GBsdConfig.Visible = True
        Label19.Visible = True
        GroupESC.Visible = False
        GBs32.Visible = False
        GBlogging.Visible = False
        GBtelemetry.Visible = False
        JETIinfo.Visible = False
        ExtraHint.Visible = False
        ESCinfo.Visible = False
        GBdisplaybox.Visible = False
        GBsensors.Visible = False
        Bv4Abutton.Visible = False
        Bv4HelpButton.Visible = False
        GBPitotCal.Visible = False
        AlarmLinesBox.Visible = False
        GBalarms.Visible = False
        GButilization.Visible = False
        GBusage.Visible = False
        GBsetup.Visible = False
        GBnaza.Visible = False
        ' Poles and PoleDis are set to "8" again with the ESC defaults further down, so the form
        ' ends at 8.
        Poles.Text = "10"
        PoleDis.Text = "10"
        ' RatioByGear is raised first and RatioNumerical second, so RatioNumerical ends on top of
        ' the z-order but hidden, and the gear cover is what shows. usegear starts False alongside
        ' this.
        RatioByGear.Visible = True
        RatioByGear.BringToFront()
        RatioNumerical.BringToFront()
        RatioNumerical.Visible = False
        usegear = False

        ' The baud-correction controls, Mopto and HWv460 start hidden. Their tooltips were set
        ' above and take effect once they are shown.
        BRCexpert.Visible = False   'GBefsetup
        BRCcover.Visible = False
        BRClabel.Visible = False
        BaudrateCorr.Visible = False
        Mopto.Visible = False
        HWv460.Visible = False      'GBefsetup
        ' C200 starts False, and its button stays visible in light grey as its off colour, while
        ' the GBimotshunt group is hidden.
        C200 = False
        C200button.Visible = True  'GBimotshunt
        C200button.BackColor = System.Drawing.Color.LightGray
        GBimotshunt.Visible = False  'adjust, add. sensor
        bCC100Hz.Visible = False    'GBefsetup
        ButtonKWA46.Visible = False
        NAZAlabel.Visible = False

        ' Placeholder shown until a firmware version is known, with the field disabled.
        FWversion = "?.?"
        ' flashedFW shows the FWversion placeholder in a disabled field. availableFW shows dashes,
        ' also disabled.
        flashedFW.Text = FWversion
        flashedFW.Enabled = False
        availableFW.Text = "-----"
        availableFW.Enabled = False
        ' The proxy button stays enabled while the other online controls are off, so a proxy can
        ' be defined with no device connected.
        ProxyDef.Enabled = True    'bad bug: false was set!!!
        Dim actJversion As String = "1.0"
        Dim adjDate As String = "(Dec-20 2014)"

        ' ReadButton is made visible here, but it was disabled above, so it appears greyed until a
        ' link exists.
        ReadButton.Visible = True
        ' Cversion got the English version text near the top and is now disabled, so it shows
        ' greyed.
        Cversion.Enabled = False
        ' Empty starting state: every selector shows "none" and the first alarm line type is
        ' "Morse".
        ESC.Text = "none" : Poles.Text = "8" : PoleDis.Text = "8"
        ' These defaults pair with the ESC, Poles and PoleDis values on the line above to form the
        ' empty starting setup.
        Telemetry.Text = "none" : Displaybox.Text = "none"
        tempSENSORs.Text = "none" : VoltSENSOR1.Text = "none" : VoltSENSOR2.Text = "none" : DataBusDevices.Text = "none" : SpeedSensor.Text = "none" : FirstAlineType.Text = "Morse"
        SA = True
        ' showall and stepbystep start disabled, and the sbsMenu panel is hidden.
        showall.Enabled = False
        stepbystep.Enabled = False
        sbsMenu.Visible = False

        ' Designer positions of the section group boxes, taken after they are hidden and before
        ' anything in this handler moves them.
        ESCleft = GroupESC.Left
        ESCtop = GroupESC.Top
        TELleft = GBtelemetry.Left
        TELtop = GBtelemetry.Top
        DISleft = GBdisplaybox.Left
        DIStop = GBdisplaybox.Top
        SENSORleft = GBsensors.Left
        SENSORtop = GBsensors.Top
        ALARMleft = GBalarms.Left
        ALARMtop = GBalarms.Top
        ALARMLINESleft = AlarmLinesBox.Left
        ALARMLINEStop = AlarmLinesBox.Top
        ' All seven menu buttons, the ones that share one tooltip above, start enabled even though
        ' the sections they open are hidden.
        Mesc.Enabled = True
        Mtel.Enabled = True
        Msensor.Enabled = True
        Malarm.Enabled = True
        Malarmlines.Enabled = True
        Mescinfo.Enabled = True
        MgeneralInfo.Enabled = True
        ' GroupHelp, sbsMenuInfo and Label4 start empty or hidden.
        GroupHelp.Visible = False
        sbsMenuInfo.Text = ""
        Label4.Visible = False
        ' CUSBgb is both disabled and hidden, while CUSBgbLabel stays visible.
        CUSBgb.Enabled = False
        CUSBgb.Visible = False
        CUSBgbLabel.Visible = True
        ' SDsave starts disabled; SDload's state is left as designed.
        SDsave.Enabled = False
        'Multiplex-interface
        MPXubat.Visible = False
        ' Each MPX selector is hidden together with its label and set to "-". MPXubec is the only
        ' one with two labels, Label69 and Label73.
        Label63.Visible = False
        MPXubat.Text = "-"
        MPXimot.Visible = False
        Label64.Visible = False
        MPXimot.Text = "-"
        MPXrpmu.Visible = False
        Label66.Visible = False
        MPXrpmu.Text = "-" 'v2.1.4
        MPXtpa.Visible = False
        Label65.Visible = False
        MPXtpa.Text = "-"
        MPXcapa.Visible = False
        Label70.Visible = False
        MPXcapa.Text = "-"
        MPXubec.Visible = False
        Label69.Visible = False
        Label73.Visible = False
        MPXubec.Text = "-"
        MPXibec.Visible = False
        Label68.Visible = False
        MPXibec.Text = "-"
        MPXTHR.Visible = False
        Label80.Visible = False
        MPXTHR.Text = "-"
        MPXPWM.Visible = False
        Label82.Visible = False
        MPXPWM.Text = "-"
        MPXrpmM.Visible = False
        Label81.Visible = False
        MPXrpmM.Text = "-"
        MPXerpm.Visible = False
        Label67.Visible = False
        MPXerpm.Text = "-"
        MPXt1.Visible = False
        Label79.Visible = False
        MPXt1.Text = "-"
        MPXt2.Visible = False
        Label75.Visible = False
        MPXt2.Text = "-"
        MPXt3.Visible = False
        Label78.Visible = False
        MPXt3.Text = "-"
        MPXt4.Visible = False
        Label77.Visible = False
        MPXt4.Text = "-"
        MPXt5.Visible = False
        Label76.Visible = False
        MPXt5.Text = "-"
        '_______________________
        hottESC.Visible = False
        ' All five hott buttons and both sensor-slot groups start hidden.
        hottGAM.Visible = False
        hottEAM.Visible = False
        hottVARIO.Visible = False
        hottGPS.Visible = False
        GBFUTsensors.Visible = False
        GBFUT10s.Visible = False
        'sBus assignment manually
        SBUSmanAssign.Visible = False
        ' SBUSmanAssign and SBUSmanESC1 start hidden, though FUT10button, which shares their
        ' topic, is not touched here.
        SBUSmanESC1.Visible = False
        'Multiplex
        Label60.Visible = False
        ' These four labels carry the old nomenclature tooltips set above and start hidden.
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        ' Alarm groups start hidden; only the Ubec dip group is left visible.
        GBimotalarm.Visible = False
        ' The capacity, battery voltage and FET temperature controls start hidden with their
        ' labels, along with mAhPreWarnButton.
        CapLimitLabel.Visible = False
        CapaLimit.Visible = False
        CapLimitUnit.Visible = False
        mAhPreWarnButton.Visible = False
        VolLimitLabel.Visible = False
        VolLimit0.Visible = False
        VolLimitLabel2.Visible = False
        VolLimit1.Visible = False
        tempPAlabel.Visible = False
        tempPAlimit.Visible = False
        tempPAlabel2.Visible = False
        GBubecdipalarm.Visible = True
        ' ItsAmotor is unchecked and hidden with its label. eRPMpoles is hidden but preset to 8,
        ' the same value Poles was given above.
        ItsAmotor.Checked = False
        ItsAmotor.Visible = False
        ItsAmotorLabel.Visible = False
        eRPMpoles.Visible = False
        eRPMpoles.Text = "8"
        Label16.Visible = False
        eRPMaffecting.Visible = False
        GBPitotCal.Visible = False
        ' The threshold groups for temperatures, cell voltages, HV2BEC, speed and both voltage
        ' sensors start hidden, and so does ClearAlarms.
        GBt1alarm.Visible = False
        GBt2t3alarms.Visible = False
        GBcvsalarm.Visible = False
        GBhvbecalarm.Visible = False
        GBspeedalarms.Visible = False
        mAhPreWarnButton.Visible = False
        GBimotalarm.Visible = False
        GBv1alarm.Visible = False
        GBv2alarm.Visible = False
        ClearAlarms.Visible = False
        ' Alarm line selectors start disabled along with the hidden alarm groups.
        FirstAlineType.Enabled = False
        NumberOfAlarmlines.Enabled = False
        ' AC3CurrentSensor and Bwildmix are the last controls hidden. Their tooltips were already
        ' set above.
        AC3CurrentSensor.Visible = False
        Bwildmix.Visible = False

    End Sub
End Class
