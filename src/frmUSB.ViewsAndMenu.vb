' Switches the main form between two layouts and handles the SD-card, proxy and firmware-check
' buttons. In "show all" mode every configuration group box is visible at its saved position. In
' "step by step" mode the group boxes are hidden and a menu opens one panel at a time. Each menu
' item toggles through its own Act flag, moves its panel to a fixed spot, disables the other items
' and later restores the saved position. The layout shows only while the device reports
' "Connected" or a configuration file has been loaded from SD (SDloaded), so SDload_Click fills
' the same panels that the connected path uses.
Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Security.Cryptography

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enters show-all mode: SA records the choice, both mode buttons are flipped so only the other
    ''' mode can be selected, and the step-by-step menu is hidden.
    ''' </summary>
    Private Sub showall_Click(sender As Object, e As EventArgs) Handles showall.Click
        SA = True
        showall.Enabled = False
        stepbystep.Enabled = True
        sbsMenu.Visible = False

        ' The layout is only built when there is data to show, either from a live USB connection
        ' or from a config file loaded off the SD card; otherwise only the mode buttons change.
        If USBstat.Text = "Connected" Or SDloaded = True Then
            ' Restores each panel to its saved normal position, because a step-by-step menu item
            ' may have moved it to the shared spot at 410,68.
            GroupESC.Left = ESCleft
            GroupESC.Top = ESCtop
            GBtelemetry.Left = TELleft
            GBtelemetry.Top = TELtop
            GBdisplaybox.Left = DISleft
            GBdisplaybox.Top = DIStop
            GBsensors.Left = SENSORleft
            GBsensors.Top = SENSORtop
            GBalarms.Left = ALARMleft
            GBalarms.Top = ALARMtop
            AlarmLinesBox.Left = ALARMLINESleft
            AlarmLinesBox.Top = ALARMLINEStop

            GBs32.Visible = True
            If SpeedSensor.Text.StartsWith("P") Then   ' every pitot item starts with "P"
                GBPitotCal.Visible = True
            Else
                GBPitotCal.Visible = False
            End If
            GroupESC.Visible = True
            GBs32.Visible = True
            GBlogging.Visible = True
            GBtelemetry.Visible = True
            ' The JETI extra info button appears only for telemetry type 2 and is not hidden here
            ' for other types; stepbystep_Click and closing the telemetry panel hide it.
            If TELtype = 2 Then
                JETIinfo.Visible = True
            End If
            ' ESC type 0 means no ESC or flight control is selected, so there is no ESC info to
            ' offer.
            If ESCtype <> 0 Then
                ESCinfo.Visible = True
            Else
                ESCinfo.Visible = False
            End If
            ExtraHint.Visible = True
            GBdisplaybox.Visible = True
            ' With NAZA support on and ESC type 11, the NAZA sensor box replaces the general
            ' sensor box and its Bv4 buttons, and the alarm-lines box is not shown in that case.
            If (useNAZA) Then
                If (ESCtype <> 11) Then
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
            GBalarms.Visible = True
            GButilization.Visible = True
            GBusage.Visible = True
            GBsetup.Visible = True
            ' The step-by-step help text is hidden because no menu item is active in this mode,
            ' and the language buttons come back.
            GroupHelp.Visible = False
            DEbutton.Visible = True
            DE.Visible = True
            ENbutton.Visible = True
            EN.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Enters step-by-step mode: hides every configuration panel and leaves only the USB, internet
    ''' and SD config boxes, from which the menu items below then open single panels.
    ''' </summary>
    Private Sub stepbystep_Click(sender As Object, e As EventArgs) Handles stepbystep.Click
        SA = False
        showall.Enabled = True
        stepbystep.Enabled = False

        GBusb.Visible = True
        GBinet.Visible = True
        GBsdConfig.Visible = True
        GroupESC.Visible = False
        GBs32.Visible = False
        GBlogging.Visible = False
        GBtelemetry.Visible = False
        JETIinfo.Visible = False
        ESCinfo.Visible = False
        GBdisplaybox.Visible = False
        GBsensors.Visible = False
        Bv4Abutton.Visible = False
        Bv4HelpButton.Visible = False
        ' nazaGBsensors is only touched when NAZA support is on, matching the cases where the
        ' other handlers make it visible.
        If useNAZA Then nazaGBsensors.Visible = False
        GBPitotCal.Visible = False
        AlarmLinesBox.Visible = False
        GBalarms.Visible = False

        ' The menu only appears once data is available; clearing every Act flag makes the first
        ' click on each item open its panel rather than close it.
        If USBstat.Text = "Connected" Or SDloaded = True Then
            MescAct = False
            MtelAct = False
            MsensorAct = False
            MalarmAct = False
            MalarmlinesAct = False
            Mesc.Enabled = True
            Mtel.Enabled = True
            Msensor.Enabled = True
            Malarm.Enabled = True
            Malarmlines.Enabled = True
            Mescinfo.Enabled = True
            MgeneralInfo.Enabled = True
            sbsMenu.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles the ESC panel: the first click opens it at 410,68 with its sub-boxes and help text,
    ''' and the second click hides it and puts it back at ESCleft/ESCtop.
    ''' </summary>
    Private Sub Mesc_Click(sender As Object, e As EventArgs) Handles Mesc.Click
        ' While the panel is open, the language buttons and all other menu items are disabled, so
        ' only one step-by-step panel is open at a time and the help text cannot change language
        ' under it.
        If MescAct = False Then
            DEbutton.Visible = False
            DE.Visible = False
            ENbutton.Visible = False
            EN.Visible = False
            MescAct = True
            Mtel.Enabled = False
            Msensor.Enabled = False
            Malarm.Enabled = False
            Malarmlines.Enabled = False
            Mescinfo.Enabled = False
            MgeneralInfo.Enabled = False
            GroupESC.Left = 410
            GroupESC.Top = 68
            GroupESC.Visible = True
            GBESCselect.Visible = True
            GBrpm.Visible = True
            GBimotshunt.Visible = True
            If ESCtype <> 0 Then
                ESCinfo.Visible = True
            Else
                ESCinfo.Visible = False
            End If
            ' Any language value other than "DE" gets the English help text.
            If language = "DE" Then
                sbsMenuInfo.Text = "ESC oder Flight Control als virtueller Multisensor für S32" & vbLf &
                                   "Shunt für Imot/mAh, um Abweichungen zu korrigieren" & vbLf &
                                   "Drehzahl Polzahl des Motors und Untersetzung am Rotor" & vbLf & vbLf &
                                   "  + ESC-spezifisches Setup (siehe Tooltips)"
            Else
                sbsMenuInfo.Text = "ESC Or Flight Control as virtual multi-sensor to S32" & vbLf &
                                   "Shunt for Imot/mAh to correct deviations" & vbLf &
                                   "RPM Number of poles the motor has And ratio at the rotor" & vbLf & vbLf &
                                   "  + ESC-specific setup (see tooltips)"
            End If
            GroupHelp.Visible = True
        Else
            ' Closing re-enables every other menu item and the language buttons; the ESC info
            ' button is left as it was.
            DEbutton.Visible = True
            DE.Visible = True
            ENbutton.Visible = True
            EN.Visible = True
            MescAct = False
            Mtel.Enabled = True
            Msensor.Enabled = True
            Malarm.Enabled = True
            Malarmlines.Enabled = True
            Mescinfo.Enabled = True
            MgeneralInfo.Enabled = True
            GroupESC.Visible = False
            GroupESC.Left = ESCleft
            GroupESC.Top = ESCtop
            GroupHelp.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the telemetry panel, shown together with the display box to its right: telemetry at
    ''' 410,68 and display box at 600,68.
    ''' </summary>
    Private Sub Mtel_Click(sender As Object, e As EventArgs) Handles Mtel.Click
        If MtelAct = False Then
            DEbutton.Visible = False
            DE.Visible = False
            ENbutton.Visible = False
            EN.Visible = False
            MtelAct = True
            Mesc.Enabled = False
            Msensor.Enabled = False
            Malarm.Enabled = False
            Malarmlines.Enabled = False
            Mescinfo.Enabled = False
            MgeneralInfo.Enabled = False
            GBtelemetry.Left = 410
            GBtelemetry.Top = 68
            GBtelemetry.Visible = True
            ' As in show-all mode, JETI extra info is only offered for telemetry type 2.
            If TELtype = 2 Then
                JETIinfo.Visible = True
            End If
            GBdisplaybox.Left = 600
            GBdisplaybox.Top = 68
            GBdisplaybox.Visible = True
            If language = "DE" Then
                sbsMenuInfo.Text = "Wählen Sie Ihr Telemetriesystem" & vbLf &
                                   "oder lassen Sie S32 einen OpenFormat LiveStream für LogView oder andere Geräte erzeugen"
            Else
                sbsMenuInfo.Text = "Select your telemetry system" & vbLf &
                                   "Or let S32 generate an OpenFormat live stream for LogView Or other devices"
            End If
            GroupHelp.Visible = True
        Else
            DEbutton.Visible = True
            DE.Visible = True
            ENbutton.Visible = True
            EN.Visible = True
            MtelAct = False
            Mesc.Enabled = True
            Msensor.Enabled = True
            Malarm.Enabled = True
            Malarmlines.Enabled = True
            Mescinfo.Enabled = True
            MgeneralInfo.Enabled = True
            GBtelemetry.Visible = False
            ' Closing hides both info buttons, including ESCinfo, and returns both boxes to their
            ' saved positions.
            JETIinfo.Visible = False
            ESCinfo.Visible = False
            GBtelemetry.Left = TELleft
            GBtelemetry.Top = TELtop
            GBdisplaybox.Visible = False
            GBdisplaybox.Left = DISleft
            GBdisplaybox.Top = DIStop
            GroupHelp.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the sensor panel at 410,68; the NAZA test picks between the general sensor box and
    ''' the NAZA sensor box in the same way as showall_Click.
    ''' </summary>
    Private Sub Msensor_Click(sender As Object, e As EventArgs) Handles Msensor.Click
        If MsensorAct = False Then
            DEbutton.Visible = False
            DE.Visible = False
            ENbutton.Visible = False
            EN.Visible = False
            MsensorAct = True
            Mesc.Enabled = False
            Mtel.Enabled = False
            Malarm.Enabled = False
            Malarmlines.Enabled = False
            Mescinfo.Enabled = False
            MgeneralInfo.Enabled = False
            GBsensors.Left = 410
            GBsensors.Top = 68
            If (useNAZA) Then
                If (ESCtype <> 11) Then
                    GBsensors.Visible = True
                    Bv4Abutton.Visible = True
                    Bv4HelpButton.Visible = True
                    nazaGBsensors.Visible = False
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
            End If
            If language = "DE" Then
                sbsMenuInfo.Text =
                "Konfigurieren Sie weitere an S32 angeschlossene Sensoren (extern zum gewählten ESC oder Flight Control).  Informationen" & vbLf &
                " - aktiver Temperatursensor: 1x analog: SM-Modellbau #2220 oder 2221  (Microchip TC1046) [oder PT1000]   oder   1..3x digital: SM-Modellbau #2820  (Maxim DS18B20)" & vbLf &
                " - aktiver Drehzahlsensor: 1x SM-Modellbau #2210(optisch), #2211(magn.(Hall)), #2213(brushless)  (oder andere: Pulspegel <4V!)" & vbLf &
                " - Speed: ""Pitot""(Staurohr): 1x SM-Modellbau #2560/2565 Prandtl-Sonde" & vbLf &
                " - Speed: GPS :  1x SM-Modellbau GPS-Logger #2701 o.GPS-Logger 2 #2750  Setup: Telemetrie = Multiplex, Adressen:Speed = 2,ALT=3" & vbLf &
                " - Intelligente 16S Batterie-Pack-Überwachung bzw. 16Fach Spannungssensor 0..73V Telrelio CVS16" & vbLf &
                " - Telrelio HV2BEC (Ubec,Ibec,Temp)        - BID Chip (I2C serieller EEPROM)" & vbLf &
                " - S32 als Voltmeter (1..2x) ohne externen Spannungsteiler 0..3, 2V (maximal!), mit Teiler: 1:3 ->0..9,6V  1:20 ->0..64V  ... o.durch Nutzen zweier Pins an CVS16" & vbLf &
                " - Servo-Pulslängenmessung (1..2x): Der Impuls wird S32 direkt zugeführt."
            Else
                sbsMenuInfo.Text =
                "Configure other sensors connected to S32 (external to the selected ESC Or Flight Control).  Informations:" & vbLf &
                " - active temperature sensor: 1x analog: SM-Modellbau #2220 oder 2221  (Microchip TC1046) [or PT1000]   or   1..3x digital: SM-Modellbau #2820  (Maxim DS18B20)" & vbLf &
                " - active RPM sensor: 1x SM-Modellbau #2210(optical), #2211(magnetic(Hall)), #2213(brushless)  (or others: pulse level <4V!)" & vbLf &
                " - Speed: ""Pitot"": 1x SM-Modellbau #2560/2565 Prandtl probe" & vbLf &
                " - Speed: GPS :  1x SM-Modellbau GPS-Logger #2701 or GPS-Logger 2 #2750  Setup: Telemetry = Multiplex, addresses:speed = 2,ALT=3" & vbLf &
                " - Intelligent 16S battery pack monitoring respectively 16x voltage sensor 0..73V Telrelio CVS16" & vbLf &
                " - Telrelio HV2BEC (Ubec,Ibec,Temp)        - BID Chip (I2C serial EEPROM)" & vbLf &
                " - S32 As voltmeter (1..2x) w/ o external voltage divider 0..3, 2V (at max!), w/ divider: 1:3 ->0..9.6V  1:20 ->0..64V   ... Or by use of two pins on CVS16" & vbLf &
                " - Servo pulse length measurement (1..2x): The Pulse Is supplied to S32 directly."
            End If
            GroupHelp.Visible = True
        Else
            DEbutton.Visible = True
            DE.Visible = True
            ENbutton.Visible = True
            EN.Visible = True
            MsensorAct = False
            Mesc.Enabled = True
            Mtel.Enabled = True
            Malarm.Enabled = True
            Malarmlines.Enabled = True
            Mescinfo.Enabled = True
            MgeneralInfo.Enabled = True
            GBsensors.Visible = False
            Bv4Abutton.Visible = False
            Bv4HelpButton.Visible = False
            ' GBsensors goes back to SENSORleft/SENSORtop even when the NAZA box was the one
            ' shown, so the saved position stays in use for the next show-all layout.
            If useNAZA Then nazaGBsensors.Visible = False
            GBsensors.Left = SENSORleft
            GBsensors.Top = SENSORtop
            GroupHelp.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the alarm-threshold panel at 410,68, or on the second click restores
    ''' ALARMleft/ALARMtop, with the same locking of the other menu items.
    ''' </summary>
    Private Sub Malarm_Click(sender As Object, e As EventArgs) Handles Malarm.Click
        If MalarmAct = False Then
            DEbutton.Visible = False
            DE.Visible = False
            ENbutton.Visible = False
            EN.Visible = False
            MalarmAct = True
            Mesc.Enabled = False
            Mtel.Enabled = False
            Msensor.Enabled = False
            Malarmlines.Enabled = False
            Mescinfo.Enabled = False
            MgeneralInfo.Enabled = False
            GBalarms.Left = 410
            GBalarms.Top = 68
            GBalarms.Visible = True
            If language = "DE" Then
                sbsMenuInfo.Text = "Definieren Sie Alarmschwellen"
            Else
                sbsMenuInfo.Text = "Define alarm thresholds"
            End If
            GroupHelp.Visible = True
        Else
            DEbutton.Visible = True
            DE.Visible = True
            ENbutton.Visible = True
            EN.Visible = True
            MalarmAct = False
            Mesc.Enabled = True
            Mtel.Enabled = True
            Msensor.Enabled = True
            Malarmlines.Enabled = True
            Mescinfo.Enabled = True
            MgeneralInfo.Enabled = True
            GBalarms.Visible = False
            GBalarms.Left = ALARMleft
            GBalarms.Top = ALARMtop
            GroupHelp.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the alarm-lines panel; its guard and position restore follow the same pattern as the
    ''' other menu items.
    ''' </summary>
    Private Sub Malarmlines_Click(sender As Object, e As EventArgs) Handles Malarmlines.Click
        If MalarmlinesAct = False Then
            DEbutton.Visible = False
            DE.Visible = False
            ENbutton.Visible = False
            EN.Visible = False
            MalarmlinesAct = True
            Mesc.Enabled = False
            Mtel.Enabled = False
            Msensor.Enabled = False
            Malarm.Enabled = False
            Mescinfo.Enabled = False
            MgeneralInfo.Enabled = False
            AlarmLinesBox.Left = 410
            AlarmLinesBox.Top = 68
            ' With NAZA support on and ESC type 11 the box is moved but stays hidden, matching
            ' showall_Click where alarm lines are not shown for that combination.
            If (useNAZA) Then
                If (ESCtype <> 11) Then
                    AlarmLinesBox.Visible = True
                End If
            Else
                AlarmLinesBox.Visible = True
            End If
            If language = "DE" Then
                sbsMenuInfo.Text = "Aktivieren Sie S32 Pins für Alarmleitungen an einen Alarmgeber im Modell" & vbLf &
                            "Wählen Sie eine oder zwei Alarmleitungen (Leitg. 2 nur für mAh Alarm)" & vbLf &
                            "Wählen Sie das Schalt-Schema von Leitung 1" & vbLf &
                            "Alarmleitungen sind deaktiviert, wenn keine Alarmschwellen definiert sind" & vbLf &
                            "Alarmleitungen sind low-aktiv."
            Else
                sbsMenuInfo.Text = "Activate S32 pins for alarm lines to an alarm device in the model" & vbLf &
                                    "Select one Or two alarm lines (line 2 for mAh alarm only)" & vbLf &
                                    "Select the switching scheme of line 1" & vbLf &
                                    "Alarm lines are deactivated if no alarm thresholds are defined." & vbLf &
                                    "Alarm lines are low-active."
            End If
            GroupHelp.Visible = True
        Else
            DEbutton.Visible = True
            DE.Visible = True
            ENbutton.Visible = True
            EN.Visible = True
            MalarmlinesAct = False
            Mesc.Enabled = True
            Mtel.Enabled = True
            Msensor.Enabled = True
            Malarm.Enabled = True
            Mescinfo.Enabled = True
            MgeneralInfo.Enabled = True
            AlarmLinesBox.Visible = False
            AlarmLinesBox.Left = ALARMLINESleft
            AlarmLinesBox.Top = ALARMLINEStop
            GroupHelp.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Handles both the menu item and the ESCinfo button, and opens an ESC/flight-control data info
    ''' window in the current language.
    ''' </summary>
    Private Sub Mescinfo_Click(sender As Object, e As EventArgs) Handles Mescinfo.Click, ESCinfo.Click
        ' ESCFCdataInfoRunning stops a second click from opening another window until
        ' ESCFCdataInfoDone clears it.
        If ESCFCdataInfoRunning = False Then
            ESCFCdataInfoRunning = True
            ' The EN flag is set only for "EN", and any other language sets the DE flag;
            ' ESCFCdataInfoDone uses the same test, so it clears the same flag.
            If language = "EN" Then
                ESCinfoENactive = True
            Else
                ESCinfoDEactive = True
            End If
            ' Mescinfo itself stays enabled while all other items are disabled, but clicks on it
            ' do nothing while the guard flag is set.
            Malarmlines.Enabled = False
            Mesc.Enabled = False
            Mtel.Enabled = False
            Msensor.Enabled = False
            Malarm.Enabled = False
            Mescinfo.Enabled = True
            MgeneralInfo.Enabled = False
            ' Both language variants are created and their references stored in
            ' ESCFCFormCopyEN/DE, but only the one for the current language is shown.
            Dim ESCFCI4 As ESCdataInfoEN = New ESCdataInfoEN
            ESCFCFormCopyEN = ESCFCI4
            Dim ESCFCI5 As ESCdataInfoDE = New ESCdataInfoDE
            ESCFCFormCopyDE = ESCFCI5
            If language = "DE" Then
                ESCFCI5.Show()
            Else
                ESCFCI4.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Public so the info window can report that it is finished: it clears the guard and the
    ''' language flag and re-enables every menu item, so the next click opens a fresh window.
    ''' </summary>
    Public Sub ESCFCdataInfoDone()
        ESCFCdataInfoRunning = False
        If language = "EN" Then
            ESCinfoENactive = False
        Else
            ESCinfoDEactive = False
        End If
        Malarmlines.Enabled = True
        Mesc.Enabled = True
        Mtel.Enabled = True
        Msensor.Enabled = True
        Malarm.Enabled = True
        Mescinfo.Enabled = True
        MgeneralInfo.Enabled = True
    End Sub

    ''' <summary>
    ''' Toggles the general help text; unlike the other items it does not disable itself and moves
    ''' no panel, it only fills sbsMenuInfo.
    ''' </summary>
    Private Sub MgeneralInfo_Click(sender As Object, e As EventArgs) Handles MgeneralInfo.Click
        If MgeneralInfoAct = False Then
            DEbutton.Visible = False
            DE.Visible = False
            ENbutton.Visible = False
            EN.Visible = False
            MgeneralInfoAct = True
            Mesc.Enabled = False
            Mtel.Enabled = False
            Msensor.Enabled = False
            Malarm.Enabled = False
            Malarmlines.Enabled = False
            Mescinfo.Enabled = False
            If language = "DE" Then
                sbsMenuInfo.Text = "Sobald S32 sich mit S32Terminal (S32T) verbindet, wird dessen Uhr gestellt. Es wird die PC-Zeit genommen. Mit ""Reload"" kann man das Auslesen des S32 jederzeit wiederholen, - S32T tat es automatisch einmal bei Connect." & " " &
                   """Save"" dient dem Schreiben in den S32." & " " &
                   "Wenn der PC Internet-Verbindung hat, prüft das Terminal regelmäßig seinen Server auf Vorhandensein eines Updates für S32." & " " &
                   """Update"" wird gelb, sobald die Firmware-Version von S32 unterschiedlich ist zu der auf dem Server. Drücken Sie den Knopf, wenn Sie das Update durchführen wollen." & " " &
                  "Falls sich Ihr PC hinter einem Proxy befindet, klicken Sie ""proxy"", um entsprechende Einstellungen vorzunehmen." & " " &
                  "S32 kann nicht per File auf der SD geflasht (Update) werden, wie es bei JLog der Fall war. S32 kann aber ebenso sein Setup aus einer Konfigurationsdatei auf der SD lernen (beim Startup), namens ""S32c.pdf"" (oder ""<anyname>.pdf""). Die Endung "".pdf"" soll das Verwenden als Attachment in Foren erleichtern. Der Inhalt der Datei ist aber nicht ""human-readable"", weil binär. Per ""save""/""load"" neben dem SD-Symbol kann man Setups archivieren bzw. auf unterschiedliche SD-Karten bringen, um S32 umzukonfigurieren ohne Verwenden von S32T. Findet S32 beim Starten diese Datei, ändert er sein Setup anhand des Inhalts. Nach ""load"" einer solchen Datei in S32T wird statt der Fw-Version im S32-Speicher die Version angezeigt, für welche das Setup in der Datei entstand."
            Else
                sbsMenuInfo.Text = "Once S32 connects to S32Terminal (S32T), its clock Is set. Referring the PC time. With ""Reload"" one can repeat the reading of the S32 at any time - S32T did automatically once at Connect." & " " &
                   """Save"" Is used to write to the S32." & " " &
                   "If the PC has Internet connection, the terminal regularly checks its server for the presence of an update for S32." & " " &
                   """Update"" Is yellow as soon as the firmware version of S32 Is different from that on the server. Press the button when you want to perform the update." & " " &
                  "If your PC Is behind a proxy, click ""proxy"" to make appropriate adjustments." & " " &
                  "S32 can Not be flashed from a file on the SD (update) as was the case with JLog but S32 can also be setup from a configuration file on the SD (at startup), called ""S32c.pdf"" (Or ""<anyname>.pdf""). The extension "".pdf"" aims to facilitate the use as an attachment in forums. The content of the file Is Not human-readable because binary. By ""save""/""load"" next to the SD icon one can archive setups Or bring on different SD cards to reconfigure S32 without using S32T. If S32 finds this file when starting , it changes its setup based on the content. After ""load"" of such a file in S32T the displayed version Is Not that in S32's memory than of the Fw version for which the setup file was created."
            End If
            GroupHelp.Visible = True
        Else
            DEbutton.Visible = True
            DE.Visible = True
            ENbutton.Visible = True
            EN.Visible = True
            MgeneralInfoAct = False
            Mesc.Enabled = True
            Mtel.Enabled = True
            Msensor.Enabled = True
            Malarm.Enabled = True
            Malarmlines.Enabled = True
            Mescinfo.Enabled = True
            GroupHelp.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Loads a configuration from a file instead of a connected S32 and then builds the full panel
    ''' layout from that configuration.
    ''' </summary>
    Private Sub SDload_Click(sender As Object, e As EventArgs) Handles SDload.Click
        ' ZEROconfig is cleared before reading so the read starts from the file contents; the
        ' layout below only runs if conffileloaded is true after ReadConfigfile.
        ZEROconfig = False
        ReadConfigfile()
        If conffileloaded Then
            ' The serial number and version buttons are reset to question-mark placeholders, and
            ' flashing is disabled, because no device was read.
            R2SNbutton.Text = "?"
            HWversionButton.Text = "?.?.?"
            BLversionButton.Text = "??.???"
            APPversionButton.Text = "???.???"
            Flash.BackColor = SystemColors.Control
            Flash.Enabled = False
            flashedFW.Enabled = False
            Label2.Visible = False
            Label4.Visible = True
            GroupESC.Enabled = True

            ' SDloaded = True is what lets showall_Click and stepbystep_Click build their layouts
            ' without a USB connection, and it enables saving back to a file.
            SDloaded = True
            SDsave.Enabled = True
            GroupESC.Visible = True
            GBs32.Visible = True
            GBlogging.Visible = True
            GBtelemetry.Visible = True
            If TELtype = 2 Then
                JETIinfo.Visible = True
            End If
            ' Unlike the show-all test, ESC types 99 and 20 are excluded here as well as 0 when
            ' deciding whether to show ESC info.
            If ESCtype <> 0 And ESCtype <> 99 And ESCtype <> 20 Then
                ESCinfo.Visible = True
            Else
                ESCinfo.Visible = False
            End If
            GBdisplaybox.Visible = True
            ExtraHint.Visible = True
            If (useNAZA) Then
                If (ESCtype <> 11) Then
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
            ' This uses the same pitot test as the show-all view to decide whether the Pitot
            ' calibration panel is shown.
            If SpeedSensor.Text.StartsWith("P") Then
                GBPitotCal.Visible = True
            Else
                GBPitotCal.Visible = False
            End If
            GBalarms.Visible = True
            GButilization.Visible = True
            GBusage.Visible = True
            GBsetup.Visible = True
        End If
        ' The mode buttons are set from SA on every call, even when the load failed, so the button
        ' for the mode already active stays disabled.
        If SA = True Then
            stepbystep.Enabled = True
            showall.Enabled = False
        Else
            showall.Enabled = True
            stepbystep.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the current configuration to a file after checks that depend on the telemetry type.
    ''' </summary>
    Private Sub SDsave_Click(sender As Object, e As EventArgs) Handles SDsave.Click
        ' For telemetry type 3, at least one HoTT sensor role (ESC, GAM, EAM, VARIO or GPS) must
        ' be selected; with none selected the method returns without writing.
        If TELtype = 3 Then
            If hESC = False And hGAM = False And hEAM = False And hVARIO = False And hGPS = False Then
                If language = "DE" Then
                    MsgBox("Wählen Sie den/die HoTT Sensortype(n), die S32 darstellt, - wenigstens einen!")
                Else
                    MsgBox("Select the HoTT sensor type(s) S32 is representing, - at least one!")
                End If
                Return
            End If
        End If
        ' For telemetry type 4 a changed sensor set without a manual ASSIGN only triggers a
        ' warning, and the file is still written below.
        If TELtype = 4 Then
            If FUT10changed And Not FUT10didMan Then
                If language = "DE" Then
                    MsgBox("Sie haben die Sensor-Zusammenstellung geändert (6|10 Sensoren, mit|ohne ""ESC""), aber nicht (manually)""ASSIGN"" für das Zuweisen neuer Zeitschlitze verwendet." & vbLf &
                    "Tun Sie das oder oder wiederholen Sie das Registrieren von S32 am Sender!")
                Else
                    MsgBox("You have changed the sensor compilation (6|10 sensors, with|without ""ESC"") but did not (manually)""ASSIGN"" new time slots!" & vbLf &
                    "Do that or re-register S32 to the transmitter!")
                End If
            End If
        End If
        ' The FUT10 change-tracking flags are reset before writing, so the warning is not shown
        ' again on the next save unless the sensor set changes again.
        FUT10changed = False
        FUT10didMan = False
        FUT10prechangedWasFUT10 = False
        WriteConfigfile()
    End Sub

    ''' <summary>
    ''' Checks for firmware and bootloader updates; IPonly selects the second variant of both checks
    ''' instead of the first.
    ''' </summary>
    Private Sub availableFW_Click(sender As Object, e As EventArgs) Handles availableFW.Click
        If IPonly Then
            check4updateLight2()
            check4BLupdate2()
        Else
            check4updateLight()
            check4BLupdate()
        End If
    End Sub

    ''' <summary>
    ''' Acts as an on/off switch: when a proxy is in use a click turns it off and resets the button
    ''' colour; otherwise it opens the proxy settings form.
    ''' </summary>
    Private Sub ProxyDef_Click(sender As Object, e As EventArgs) Handles ProxyDef.Click
        If ProxyUse Then
            ProxyDef.BackColor = diagbackcolor
            ProxyUse = False
        Else
            ' ProxyRunning stops a second settings form from opening; ProxyOutcome clears it.
            If ProxyRunning = False Then
                Dim Proxy As Proxy = New Proxy
                ProxyFormCopy = Proxy
                ' The main form's location is stored in Ploc, Pleft and Ptop for the proxy form to
                ' use.
                Ploc = Location
                Pleft = Left
                Ptop = Top
                ProxyRunning = True
                Proxy.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Public so the proxy form can hand back its result: it checks the settings in ServerAddr,
    ''' PortNumber, UserName and Password, switches the proxy on or off, and saves the settings in
    ''' three files.
    ''' </summary>
    Public Sub ProxyOutcome()
        ProxyRunning = False
        ' The proxy is only enabled with a non-empty server and a non-zero port, and when
        ' authentication is on both user name and password must be non-empty as well. Because the
        ' form only opens while ProxyUse is False, failing these checks leaves it False.
        If ServerAddr <> "" And PortNumber <> 0 Then
            If Not authON Then
                ProxyUse = True
                ProxyDef.BackColor = Color.LawnGreen
            Else
                If UserName <> "" And Password <> "" Then
                    ProxyUse = True
                    ProxyDef.BackColor = Color.LawnGreen
                    ProxyAuth = True
                End If
            End If
        End If
        ' The values are copied to the Proxy* fields whether or not the proxy was enabled.
        ProxyName = ServerAddr
        ProxyPort = PortNumber
        ProxyCredUsername = UserName
        ProxyCredPassword = Password
        ' The enable state is kept as a marker file: ProxyUse creates SetupProxyEnaPath holding
        ' "ON", and otherwise the file is deleted, so it is the file's presence that records the
        ' state.
        If ProxyUse Then
            ProxyEna = True
            Dim fs As FileStream = File.Create(SetupProxyEnaPath)
            ' UTF8Encoding(True) only affects the preamble, and GetBytes does not emit it, so the
            ' file holds just the two bytes of "ON".
            Dim encText As Byte() = New UTF8Encoding(True).GetBytes("ON")
            fs.Write(encText, 0, encText.Length)
            fs.Close()
        Else
            If System.IO.File.Exists(SetupProxyEnaPath) Then
                My.Computer.FileSystem.DeleteFile(SetupProxyEnaPath)
            End If
            ProxyDef.BackColor = diagbackcolor
        End If
        ' The authentication marker file follows authON directly, even when the proxy itself was
        ' not enabled.
        If authON Then
            ProxyAuth = True
            Dim fs As FileStream = File.Create(SetupProxyAuthPath)
            Dim encText As Byte() = New UTF8Encoding(True).GetBytes("ON")
            fs.Write(encText, 0, encText.Length)
            fs.Close()
        Else
            If System.IO.File.Exists(SetupProxyAuthPath) Then
                My.Computer.FileSystem.DeleteFile(SetupProxyAuthPath)
            End If
        End If
        ' The four settings are written as one line separated by single spaces; for example,
        ' server "srv", port 8080, user "u" and password "p" give "srv 8080 u p". File.Create
        ' overwrites any earlier contents.
        Dim F7 As FileStream = File.Create(SetupProxyPath)
        Dim Struserdatapxy As Byte() = New UTF8Encoding(True).GetBytes(ProxyName & " " & ProxyPort & " " & ProxyCredUsername & " " & ProxyCredPassword)
        F7.Write(Struserdatapxy, 0, Struserdatapxy.Length)
        F7.Close()
    End Sub

    ''' <summary>
    ''' Stores the JETI EX configuration variant chosen in the combo box and packs it into
    ''' configuration byte 56.
    ''' </summary>
    Private Sub JETIEXconf_SelectedIndexChanged(sender As Object, e As EventArgs) Handles JETIEXconf.SelectedIndexChanged
        JeConf = JETIEXconf.Text
        JexShow()
        ' Only the texts "0" to "3" map to a variant; any other text leaves jEXvar at its previous
        ' value, which is then written again.
        Select Case JeConf
            Case "0"
                jEXvar = 0
            Case "1"
                jEXvar = 1
            Case "2"
                jEXvar = 2
            Case "3"
                jEXvar = 3
            Case Else
        End Select
        ' Masking with &H1F keeps only the low five bits of byte 56, so bits 5 to 7 are cleared
        ' before the variant is added.
        Dim shift As UInt16 = confblock(56) And &H1F
        ' The variant goes into bits 6 and 7. For example, if byte 56 is &HFF and jEXvar is 2, the
        ' mask gives 31, 2 << 6 gives 128, and the byte becomes 159 (&H9F), with bit 5 left at
        ' zero.
        confblock(56) = shift + (jEXvar << 6)
    End Sub

End Class
