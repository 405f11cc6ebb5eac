' Sets the German wording of the form: captions of group boxes, menu items and labels, and a fresh
' set of tooltips on toolTip1, all inside the single method makeDE. Most assignments are fixed
' text. A few depend on form state read at the moment of the call: CC100Hzon picks the bCC100Hz
' caption, ESCtype and KTtype pick the ESC tooltip, TELtype and SkyT the Telemetry tooltip,
' BOXtype and TELtype the Displaybox tooltip, and capwarnena the CapaLimit tooltip. Order matters:
' toolTip1 is emptied first, then tips are registered, and for ESC and Telemetry a later
' SetToolTip replaces an earlier one. Because these state-dependent texts are chosen only once,
' they stay as they are after that state changes, until makeDE runs again.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Threading

Imports System.IO.Ports

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes only Text properties and tooltips, and reads form fields without changing any of
    ''' them, so calling it again repeats the same work. Calling it again is also the only way the
    ''' state-dependent tooltips below get refreshed. Every statement touches WinForms controls, so
    ''' it has to run on the UI thread.
    ''' </summary>
    Private Sub makeDE()
        'for the german translation
        GroupESC.Text = "HAUPTSENSOR"   '(was "ESC")
        ' Caption assignments simply overwrite the previous Text. Unlike the tooltips, they need
        ' no clearing first, and they stay until other code assigns them again.
        GBtelemetry.Text = "TELEMETRIE"
        GBusage.Text = "anwendung"
        GBrpm.Text = "DREHZAHL"
        GBalarms.Text = "ALARMSCHWELLEN"
        GBsensors.Text = "WEITERE SENSOREN"
        AlarmLinesBox.Text = "ALARMLEITUNG"
        ' The same words appear again as the first line of GButilization's tooltip further down,
        ' so a wording change belongs in both places.
        GButilization.Text = "PORT-NUTZUNG"   '(was "EQUIPMENTE WIRING")
        GBsdConfig.Text = "DATEI"

        ' The matching explanatory tooltip for ClearAlarms is registered near the end of the
        ' method. The caption and the tip describe the same action.
        ClearAlarms.Text = "Lösche Alarmschwellen"

        ' These menu items get captions here, but Mesc and MgeneralInfo get only tooltips below.
        ' Their captions keep whatever text they already had.
        Mtel.Text = "Telemetrie/Displaybox"
        Msensor.Text = "Sensor-Fusion"
        Malarm.Text = "Alarmschwellen"
        Malarmlines.Text = "Alarmleitungen"
        Mescinfo.Text = "ESC/FC Info:Datenwerte"

        ' The version caption comes from TversionDE rather than a literal, so its wording is kept
        ' wherever TversionDE is defined, not in this method.
        Cversion.Text = TversionDE
        ExtraHint.Text = "extra tipp"

        ' Lines are joined with vbLf only. The doubled vbLf before the last two lines makes one
        ' blank line, which separates the display list from the closing instruction.
        SPEKdisplayINFO.Text = "SPEKTRUM Displays:" + vbLf +
                               " Current" + vbLf +
                               " [Air Speed] mit Pitot/GPS" + vbLf +
                               " (Rx Pack) mit CVS" + vbLf +
                               " ESC" + vbLf +
                               " Flight Pack" + vbLf +
                               " [14S LiPoMon] mit CVS" + vbLf + vbLf +
                               "Sensoren im Sender" + vbLf +
                               "konfigurieren!"
        ' Repeats the list of SPEKdisplayINFO with two extra entries at the top and square
        ' brackets around the Rx Pack entry. Shared lines have to be edited in both strings to
        ' stay consistent.
        SPEKdisplayINFOsrxl.Text = "SPEKTRUM Displays:" + vbLf +
                                   " <QOS: S32 Vsupply>" + vbLf +
                                   " Volt/RPM/temp" + vbLf +
                                   " Current" + vbLf +
                                   " [Air Speed] mit Pitot/GPS" + vbLf +
                                   " [Rx Pack] mit CVS" + vbLf +
                                   " ESC" + vbLf +
                                   " Flight Pack" + vbLf +
                                   " [14S LiPoMon] mit CVS" + vbLf + vbLf +
                                   "Sensoren im Sender" + vbLf +
                                   "konfigurieren!"

        ' Because RemoveAll drops every tip registered on toolTip1, any control that is not given
        ' SetToolTip again in this method is left with no tooltip at all. One example: ESC when
        ' ESCtype is 2 and KTtype matches none of the five cases further down.
        toolTip1.RemoveAll()    '.SetToolTip(Me, "")) must be .RemoveAll()  first!...if text is to be changed later
        ' With String operands, + concatenates just like &, so these chains of literals and vbLf
        ' produce plain multi-line text and involve no numeric conversion.
        toolTip1.SetToolTip(R2logo, "Ersatz-Logo :)" + vbLf + "Zweiter Geburtstag 1957")

        ' A doubled quote inside a literal yields one literal quote character in the tooltip. The
        ' 750 ms figure is only explained to the user; no timing is set or checked in this method.
        toolTip1.SetToolTip(Bv4Abutton,
            "Klicken, um einen EingangsPin zu aktivieren zum Verbinden mit der ""Ich Puffere Gerade"" Statusleitung eines R2bufferV4 (Supercaps)." + vbLf +
            "So eine Statusleitung bietet nur Puffer Version 4 und (vermutlich:)) höher!" + vbLf +
            "Der Puffer verrichtet seinen Job ständig. Puffern. Daher definieren wir ein Timeout:" + vbLf +
            "Wenn er mehr als 750ms am Stück zu puffern hat, lösen wir Ubec Alarm aus." + vbLf +
            "----------" + vbLf +
            "Noch nicht implementiert in der Firmware der ersten Tranche, aber seit Nov 2017!" + vbLf +
            "(Lassen Sie Ihre Puffer zu OBRANOR reisen für ein Update.)")
        ' The last three lines match the Bv4Abutton tip word for word. Keep them in step when the
        ' wording changes.
        toolTip1.SetToolTip(Bv4HelpButton,
            "Klicken, um Hilfe zur R2bufferV4 Alarmleitungsverbindung zu bekommen" + vbLf +
            "----------" + vbLf +
            "Noch nicht implementiert in der Firmware der ersten Tranche, aber seit Nov 2017!" + vbLf +
            "(Lassen Sie Ihre Puffer zu OBRANOR reisen für ein Update.)")


        ' Only the advice text is registered. Nothing in this method reads, shows or changes the
        ' server address it talks about.
        toolTip1.SetToolTip(srvIPbutton, "Da einige Anwender Probleme hatten mit dem DNS Name Resolving, " +
                                             "-> verwenden wir die numerische IP des Update-Servers." + vbLf +
                                             "Hier kann die IP geändert und gespeichert werden, wenn irgendwann erforderlich." + vbLf +
                                             "Tun Sie das nur, wenn dazu aufgefordert!")


        '==================================================================================================

        toolTip1.SetToolTip(Mesc, "Klick für Anzeigen, nochmals Klick, um ein anderes Element zur Anzeige zu selektieren.")
        ' Seven menu items (Mesc through MgeneralInfo) share this one sentence. It is repeated
        ' literally rather than held in a variable, so a change of wording has to be made on all
        ' seven lines.
        toolTip1.SetToolTip(Mtel, "Klick für Anzeigen, nochmals Klick, um ein anderes Element zur Anzeige zu selektieren.")
        toolTip1.SetToolTip(Msensor, "Klick für Anzeigen, nochmals Klick, um ein anderes Element zur Anzeige zu selektieren.")
        toolTip1.SetToolTip(Malarm, "Klick für Anzeigen, nochmals Klick, um ein anderes Element zur Anzeige zu selektieren.")
        toolTip1.SetToolTip(Malarmlines, "Klick für Anzeigen, nochmals Klick, um ein anderes Element zur Anzeige zu selektieren.")
        toolTip1.SetToolTip(Mescinfo, "Klick für Anzeigen, nochmals Klick, um ein anderes Element zur Anzeige zu selektieren.")
        toolTip1.SetToolTip(MgeneralInfo, "Klick für Anzeigen, nochmals Klick, um ein anderes Element zur Anzeige zu selektieren.")

        ' From here down to i2cGo the tips describe the I²C read tester controls. Only their help
        ' texts are set; the controls' values are left untouched.
        toolTip1.SetToolTip(i2cEnableButton, "Activate/deactivate the special function ""I²C Read Tester""")
        ' The 8-bit form is the 7-bit address shifted left by one. For example, 7-bit 0x50 shows
        ' as 8-bit 0xA0, which is why this selector steps by 2.
        toolTip1.SetToolTip(i2cAddSelRaw, "I²C slave address, 8-bit format (modulo 2)." + vbLf + "Following the I²C standard, last 16 (*2) addresses are reserved.")
        ' Same address as i2cAddSelRaw, but in 7-bit form, so it steps by 1. The two selectors
        ' describe one value in two notations.
        toolTip1.SetToolTip(i2cAddSelRightShifted, "I²C slave address, 7-bit format (modulo 1)." + vbLf + "Following the I²C standard, last 16 addresses are reserved.")
        ' The register or cell address is written to the slave before the read. The "2" variants
        ' of the read buttons below skip this write.
        toolTip1.SetToolTip(i2cRegAdd, "Register or cell address first written to slave before read.")
        toolTip1.SetToolTip(i2cNumBytes, "For multibyte read: Number of bytes to be read from slave.")
        ' The single-byte read with a register address first. Its counterpart i2cButtonReadByte2
        ' reads without that address write.
        toolTip1.SetToolTip(i2cButtonReadByte, "Read a single byte addressed by ""Reg/Cell Address"". " +
                                                "Slave may send more than 1 byte if its default requires.")
        toolTip1.SetToolTip(i2cButtonReadByte2, "Read a single byte w/o addressing of a reg/cell. " +
                                                "Slave may send more than 1 byte if its default requires.")
        ' The multibyte pair mirrors the single-byte pair: read i2cNumBytes bytes either starting
        ' at i2cRegAdd or wherever the slave currently points.
        toolTip1.SetToolTip(i2cButtonReadMultiByte, "Read ""#Bytes"" (multibyte read) starting at reg/cell addressed by ""Reg/Cell Address""")
        toolTip1.SetToolTip(i2cButtonReadMultiByte2, "Read ""#Bytes"" (multibyte read) w/o addressing (write) a reg/cell at first.")
        ' At about 0.2 s between repetitions, the loop performs roughly five actions per second.
        toolTip1.SetToolTip(i2cLoopButton, "Repeat the commanded action endless in a loop (about 0.2s between).")
        ' i2cGo either runs the chosen action once or starts the loop when i2cLoopButton is
        ' active, as the text says.
        toolTip1.SetToolTip(i2cGo, "Execute the adjusted action one time or start the loop if activated.")

        ' The text tells the user that with the button active the RPM value is doubled. For
        ' example, a value of 1500 reaches the display as 3000.
        toolTip1.SetToolTip(T18MZbutton,
            "T18MZ Firmware-Fehler: ""RPM"" in ""[Roxxy]ESC"" ""poles=2"" dividiert durch zwei statt durch 1." + vbLf +
            "Aktivieren Sie den Knopf, damit S32 den Wert mit zwei multipliziert.")
        ' Per these texts, manual slot assignment and FUT10button go together: manual assignment
        ' also turns on the 10-sensor set, because the 6-sensor set cannot be activated by hand.
        toolTip1.SetToolTip(SBUSmanAssign,
            "Wenn Sie wollen (oder das Equipment erfordert es), um die Zeitschlitze manuell zuzuweisen: Aktivieren." + vbLf +
            "Da man im Sender einen Sensor ""[Roxxy]ESC"" nicht manuell aktivieren kann, ==> wurde zusätzlich ""no ESC"" aktiviert!" + vbLf +
            "Nützlich, wenn der Sender eine T10J ist. Das Registrierungsprotokoll dieses Senders ist ein einziger ""Bug"".")
        ' Only the first slot is chosen by the user. The remaining sensors follow in ascending
        ' order, so this single value fixes the whole slot layout.
        toolTip1.SetToolTip(SBUSmanESC1,
            "Wählen Sie den ersten Zeitschlitz des ersten Sensors CURR#1 (10 Sensoren) (bzw. ESC#1 (6 Sensoren) - nicht angeboten)." + vbLf +
            "Alle weiteren Sensoren werden in aufsteigender Reihenfolge zugewiesen unter Beachtung der Erfordernisse des S.Bus2 Protokolls.")
        ' The sensor count moves from 6 to 10 with this button. The text warns that after such a
        ' change, registration or the slot settings on the transmitter must be redone.
        toolTip1.SetToolTip(FUT10button, "Aktivieren heißt: Ich verwende nicht den Sensor ""[Roxxy]ESC"" sondern CURR+SBS01(RPM)+TEMP für jeden ""ESC""." + vbLf +
            "Das muss getan werden, wenn man Zeitschlitze manuell zuweist, weil ""ESC"" nicht per Hand aktiviert werden kann im Sender!" + vbLf +
            "Dieses Setup verwendet 10 statt 6 Sensoren." + vbLf +
            "Wenn Sie das Sensorpaket (6|10 Sensoren) änderten: Registrieren Sie S32 erneut am Sender" + vbLf +
            " oder setzen Sie die Zeitschlitze im Tx, wie das Terminal sie S32 zuwies!" + vbLf + vbLf +
            "Zwingend für T10J und momentan auch die T18SZ.")

        ' Short tooltips for the two mute controls. No state is read, so these texts never change.
        toolTip1.SetToolTip(Mute, "Rate mal :)")
        toolTip1.SetToolTip(MuteMusic, "Höre oder höre nicht die ""Update Musik""")

        ' Help for the remote receiver mode. SRXLrrxSysmode below applies only when the receiving
        ' device needs a specific system mode ID.
        toolTip1.SetToolTip(SRXLrrxButton, "Aktivieren, um S32 als ""Remote Receiver"" arbeiten zu lassen für Ihr FBL oder ein anderes Gerät," + vbLf +
            "wenn dieses in der Lage ist, SPEKTRUM Satellitenempfänger zu lesen.")
        toolTip1.SetToolTip(SRXLrrxSysmode, "Wählen Sie die ""System Mode ID"" gesendeter Pakete," + vbLf +
            "wenn Ihr Gerät das benötigt.")

        ' This and several other tips use vbCrLf where most use vbLf. Both produce a line break in
        ' the tooltip, so the mix has no visible effect.
        toolTip1.SetToolTip(GButilization, "PORT-NUTZUNG" + vbCrLf +
            "Einfach anschließen wie angezeigt." + vbCrLf +
            "Keinen Draht in einem Servokabel trennen, wenn nicht dazu aufgefordert." + vbCrLf +
            "S32 wird immer und nur durch eine Telemetrieverbindung mit Strom versorgt!" + vbCrLf +
            "Siehe auch: http://sensor-docs.example/s32/s32-de/supply-voltage")
        ' A fixed hint. The ESC-specific tooltips themselves are chosen further down from ESCtype.
        toolTip1.SetToolTip(ESCinfo, "Knopf drücken für Information darüber, welche Datenwerte welcher ESC/FC liefert.")
        ' Leading spaces indent the sub-items. Since tooltip text is drawn in a proportional font,
        ' the columns line up only roughly, so check the alignment on screen after any edit.
        toolTip1.SetToolTip(JETIinfo, "JETI Telemetrie Schnittstellen" + vbCrLf + vbCrLf +
             " A) ""JETI jetibox+EX telemetry"": ""EX"" Telemetrie, enthält auch die Textbox ""JETIbox""" + vbCrLf +
             "       Anwendung: Alle Empfänger vor REX. JETIbox und Profibox direkt durch Servokabel." + vbCrLf +
             "            Hinweis:    Ein REX Port kann eingestellt werden als -->""jetibox"" oder ""EXbus""" + vbCrLf +
             "                                  Rsat Empfänger unterstützen nur jetibox+EX" + vbCrLf +
             "       a) ""JETI EX (SKYTRACTOR)"": Speziell. Für Setups mit mehr als einem S32." + vbCrLf + vbCrLf +
             " B) ""JETI EXbus"": jetibox+EX, transportiert durch EXbus Protokoll" + vbCrLf +
             "      Anwendung: REX Empfänger und Geräte, die EXbus unterstützen" + vbCrLf +
             "            Hinweis:   Ein REX Port kann eingestellt werden als ""jetibox"" oder -->""EXbus""" + vbCrLf +
             "                                 Rsat Empfänger sprechen kein EXbus!" + vbCrLf +
             "      b) ""JETI EXbus (SKYTRACTOR)"": Speziell. Für Setups mit mehr als einem S32.")
        ' Label13's tip lists data bus devices. DataBusDevices and CVSandBID further down carry
        ' the related warnings.
        toolTip1.SetToolTip(Label13, "CVS16 ist hier! :)" + vbLf + "..ebenso HV²BEC, BID, eben alle Geräte mit Datenbus-Anschluß")
        ' Fixed hint texts for ExtraHint and musicfox. They depend on no form state.
        toolTip1.SetToolTip(ExtraHint, "RTFM  der Geräte, die S32 verbindet ;)")
        toolTip1.SetToolTip(musicfox, "MUSICFOX.COM")
        ' Same text as the Telemetry tip set when TELtype is 2 and SkyT is true. The two copies
        ' have to be kept identical by hand.
        toolTip1.SetToolTip(SkyTdisplay, "JETI EX für große Helikopter mit mehreren ESCs, ein S32 pro ESC. " +
                "Reduzierte Anzahl von Displays wegen des JETI Limits von max. 32." + vbLf +
                "http://heli-blog.example/index.php/2016/06/02/update-skytractor")
        ' The button gets the first sentence of the JETIaltAddr tip. The selector's tip adds the
        ' address range and the warning about duplicates.
        toolTip1.SetToolTip(JETIaltAddrButton, "Wenn Sie mehr als einen S32 an einem Empfänger oder einer JETIbox via Expander einsetzen wollen, oder an verschiedenen Ports eines REX Empfängers," + vbLf +
                                           "dann müssen sie unterschiedliche Sensor IDs verwenden.")
        ' The text gives the last octet a range of 21 to 254, which is 254 − 21 + 1 = 234 possible
        ' values. Each additional device needs its own value from that range.
        toolTip1.SetToolTip(JETIaltAddr, "Wenn Sie mehr als einen S32 an einem Empfänger oder einer JETIbox via Expander einsetzen wollen, oder an verschiedenen Ports eines REX Empfängers," + vbLf +
                                        "dann müssen sie unterschiedliche Sensor IDs verwenden. Wählen Sie eine Adresse (letztes Oktet der 4-Byte Sensor Adresse 0xA402{02|03}<21..254>)." + vbLf +
                                        "Stellen Sie sicher, dass sie nicht dieselbe Adresse für S32 #2 bis ... verwenden.")

        ' The time zone offset spans −12 to +12 hours. DST is a separate on/off button, not part
        ' of this offset.
        toolTip1.SetToolTip(TZbox, "Zeitzone relativ zu GMT (UTC): +0..12 Stunden östlich oder -0..12 Stunden westlich von Greenwich")
        toolTip1.SetToolTip(DSTbutton, "Daylight Saving Time (Sommerzeit)")
        ' Declination is split into whole degrees here and arcminutes in MagDminutes. For example,
        ' 2 and 30 together mean 2.5 degrees.
        toolTip1.SetToolTip(MagDdegrees, "Für den neigungskompensierten Kompass: Magnetische Deklination: Grad")
        toolTip1.SetToolTip(MagDminutes, "Für den neigungskompensierten Kompass: Magnetische Deklination: Bogenminuten")
        ' Label86 and PictureBox1 share one tip, so hovering either shows the same hint.
        toolTip1.SetToolTip(Label86, "Finden Sie die MD Ihrer Lokation durch Nutzung eines NOAA Magnetic Field Calculators")
        toolTip1.SetToolTip(PictureBox1, "Finden Sie die MD Ihrer Lokation durch Nutzung eines NOAA Magnetic Field Calculators")
        ' nazaLubec and nazaLubec01 get identical tips, as do nazaTimerHH and nazaTimerMM below.
        ' Each pair is explained as one setting.
        toolTip1.SetToolTip(nazaLubec, "NAZA PMU Ubec Alarmschwelle")
        toolTip1.SetToolTip(nazaLubec01, "NAZA PMU Ubec Alarmschwelle")
        toolTip1.SetToolTip(nazaLdistance, "(GPS-basiert) Warnschwelle für maximale Entfernung")
        toolTip1.SetToolTip(nazaLalt, "(auf barometrischem Druck basierend) Warnschwelle für maximale Höhe")
        ' The timer pair stands in for current-based capacity alarms. Hours and minutes are
        ' explained as separate parts of one duration.
        toolTip1.SetToolTip(nazaTimerHH, "Wir haben keine Messung des elektrischen Stromes: Verwenden Sie den Timer stattdessen: Stunden")
        toolTip1.SetToolTip(nazaTimerMM, "Wir haben keine Messung des elektrischen Stromes: Verwenden Sie den Timer stattdessen: Minuten")
        ' nazaCVSbutton switches on the cell monitor, and nazaCVSconfig is its configuration
        ' entry, so the two tips belong together.
        toolTip1.SetToolTip(nazaCVSbutton, "Aktivieren, um den CVS 16S Zellenspannungsmonitor / 16pin Voltmeter 0..73V zu verwenden")
        toolTip1.SetToolTip(nazaCVSconfig, "Klicken, um CVS16 zu konfigurieren")

        '_______________________ the CC-specific items
        If CC100Hzon Then bCC100Hz.Text = "Gasimpulsfrequenz = 100Hz" Else bCC100Hz.Text = "Gasimpulsfrequenz = 50Hz"
        ' The caption just above is picked from CC100Hzon when makeDE runs, while this tip is
        ' fixed. Per the text, 50 Hz gives an update every 240 ms, which is 12 periods of 20 ms;
        ' 100 Hz gives an update every 120 ms, which is 12 periods of 10 ms.
        toolTip1.SetToolTip(bCC100Hz, "Gasimpulsfrequenz S32->CC" + vbLf +
                      "Wählen Sie 50 oder 100Hz" + vbLf +
                      "S32 misst die Gasimpulslänge von der Quelle (Rx/FBL)" + vbLf +
                      "und generiert selbst einen frequenz-/phasen-stabilen Impuls für den CC." + vbLf +
                      "50Hz:  Standardimpulsfrequenz. Datenupdaterate: alle 240ms" + vbLf +
                      "100Hz: Könnte Probleme mit einigen CC Firmwares machen. Datenupdaterate: alle 120ms")
        ' The ESC tip is decided by a chain of separate Ifs rather than ElseIf, so when several
        ' match, the last one executed wins. ESCtype 11 is set here and is excluded from the
        ' catch-all below, so it keeps this text.
        If ESCtype = 11 Then toolTip1.SetToolTip(ESC, "DJI NAZA-M V2 und kompatible Geräte. S32 fungiert als Spion auf dem NAZA CANbus" + vbLf +
            "Logging: Eine andere Gerätebeschreibungsdatei für LogView ist zu verwenden!")

        ' ESCtype 2 is split further by KTtype. Only KTtype 0 to 4 have a text; any other value
        ' leaves ESC without a tooltip, because the catch-all below excludes ESCtype 2.
        If ESCtype = 2 Then
            Select Case KTtype
                ' Case 0 requires firmware 4.10 and adds the power-up note. Case 2 requires 4.11
                ' and uses the TelMe protocol instead.
                Case 0
                    toolTip1.SetToolTip(ESC, "Kontronik KOSMIK:" + vbLf +
                           "S32 muss vor dem Starten des ESC an diesen angeschlossen sein! (Powerup)" + vbLf +
                           "ESC Firmware muss 4.10 oder höher sein" + vbLf +
                           "ESC Setup: Pole=2 Untersetzung=1:1")
                ' Case 1 asks for firmware 1.11 and uses TelMe. ESCtype 3 further down asks for
                ' 1.10 and carries the power-up note instead.
                Case 1
                    toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro (KT): ""Kontronik TelMe"" ESC Datenprotokoll" + vbLf +
                           "ESC Firmware muss 1.11 oder höher sein" + vbLf +
                           "ESC Setup: Pole=2 Untersetzung=1:1")
                Case 2
                    toolTip1.SetToolTip(ESC, "Kontronik KOSMIK (KT): ""Kontronik TelMe"" ESC Datenprotokoll" + vbLf +
                            "ESC Firmware muss 4.11 oder höher sein" + vbLf +
                            "ESC Setup: Pole=2 Untersetzung=1:1")
                Case 3
                    ' Cases 3 and 4 state no firmware minimum; they give only the protocol and the
                    ' pole and ratio setup.
                    toolTip1.SetToolTip(ESC, "Kontronik KOLIBRI: ""Kontronik TelMe"" ESC Datenprotokoll" + vbLf +
                            "ESC Setup: Pole=2 Untersetzung=1:1")
                Case 4
                    toolTip1.SetToolTip(ESC, "Kontronik KONTROL-X: ""Kontronik TelMe"" ESC Datenprotokoll" + vbLf +
                            "ESC Setup: Pole=2 Untersetzung=1:1")

            End Select
        End If
        ' Mirrors KTtype case 0 in structure: the power-up note, a firmware minimum and the
        ' pole/ratio setup.
        If ESCtype = 3 Then toolTip1.SetToolTip(ESC, "Kontronik JIVE Pro:" + vbLf +
                           "S32 muss vor dem Starten des ESC an diesen angeschlossen sein! (Powerup)" + vbLf +
                           "ESC Firmware muss 1.10 oder höher sein" + vbLf +
                           "ESC Setup: Pole=2 Untersetzung=1:1")
        ' ESCtype 4's text is about wiring: throttle input and output share two pins of one port
        ' through a Y cable.
        If ESCtype = 4 Then toolTip1.SetToolTip(ESC, "Castle Creations ICE/EDGE:" + vbLf +
                           "Sie benötigen ein spezielles ""Y"" Kabel, um Gas Input vom Empfänger o.FBL" + vbLf +
                           "und Gas Output zum ESC über 2 Pins desselben Ports von S32 zu führen!")

        ' Catch-all for every ESCtype except 2, 3, 4 and 11. The And operator evaluates all four
        ' comparisons, which makes no difference here because they have no side effects.
        If ESCtype <> 2 And ESCtype <> 3 And ESCtype <> 4 And ESCtype <> 11 Then toolTip1.SetToolTip(ESC, "Wählen Sie den zu nutzenden virtuellen Sensor: ESC oder FC")

        ' Placed after the catch-all on purpose: for ESCtype 99 the line above first sets the
        ' generic text, and this line replaces it.
        If ESCtype = 99 Then toolTip1.SetToolTip(ESC, "Das ist kein ESC. Es generiert Test-Werte, die sich alle 2 Sekunden ändern.")


        ' The line continuation keeps the Else part of the same single-line If. Every TELtype
        ' other than 4 therefore gets the generic text here first.
        If TELtype = 4 Then toolTip1.SetToolTip(Telemetry, "Futaba S.Bus2:  Sie können S32 jederzeit an den Sender anschließen zum Registrieren." + vbLf +
                                "S32 erkennt das Protokoll und wechselt selbst zwischen operativem Modus und Register-Protokoll." + vbLf +
                                "Die blaue LED leuchtet, wenn sich S32 im Register Mode befindet." + vbLf +
                                "Leuchtende rote LED bedeutet, dass niemals alle 6 Sensoren registriert wurden an einem Sender." + vbLf +
                                "Man kann das Registrieren zu beliebigem Zeitpunkt abbrechen." + vbLf +
                                "Wenn Sie die Default-Reihenfolge der 6 Sensoren in S32 wünschen, löschen Sie vorher alle im Sender registrierten Sensoren." + vbLf +
                                "S32T zeigt, ob alle 6 Sensoren jemals registriert wurden, sowie, welche Slot-Zuweisung aktuell besteht." + vbLf +
                                "Registrierungsdaten sind auch im Setup gespeichert, können daher per USB oder Datei zwischen verschiedenen S32 transferiert werden." + vbLf +
                                "Display Datenzuweisung: http://sensor-docs.example/s32/s32-de/telemetrie-futaba-s-bus2") _
            Else toolTip1.SetToolTip(Telemetry, "Wählen Sie Ihre Telemetrie oder OpenFormat LiveStream")
        ' Runs after the If/Else above, so for TELtype 2 with SkyT true the generic text is
        ' replaced. With SkyT false, TELtype 2 keeps the generic text.
        If TELtype = 2 And SkyT Then toolTip1.SetToolTip(Telemetry, "JETI EX für große Helikopter mit mehreren ESCs, ein S32 pro ESC. " +
                    "Reduzierte Anzahl von Displays wegen des JETI Limits von max. 32." + vbLf +
                    "http://heli-blog.example/index.php/2016/06/02/update-skytractor")

        ' A fixed tip for the DRAG control that extends the window. No state is involved.
        toolTip1.SetToolTip(DRAG, "Knopf drücken, um die untere Kante des Hauptfensters herunterzuziehen" + vbLf + "S32 Geräteinformation and spezielle Funktionen werden erscheinen")

        ' Pinion and Maingear give the ratio as a tooth count. For example, 12 and 120 teeth give
        ' a ratio of 10.
        toolTip1.SetToolTip(Pinion, "Untersetzung anhand Getriebe: Anzahl der Zähne des Ritzels")
        toolTip1.SetToolTip(Maingear, "Untersetzung anhand Getriebe: Anzahl der Zähne des Hauptzahrads")
        ' HZR01 and HZR001 add fractional teeth for multi-stage gears, in steps of 0.1 and 0.01.
        toolTip1.SetToolTip(HZR01, "Untersetzung anhand Getriebe, mehrstufiges Getriebe: Gebrochene Anzahl der Zähne des HZR, 0,1")
        toolTip1.SetToolTip(HZR001, "Untersetzung anhand Getriebe, mehrstufiges Getriebe: Gebrochene Anzahl der Zähne des HZR, 0,01")
        ' R1, R01 and R001 hold the ratio as digits. For example, 10.25 is R1 = 10, R01 = 2 and
        ' R001 = 5.
        toolTip1.SetToolTip(R1, "Numerische Untersetzung, jeder Getriebetyp: ganzzahliger Teil")
        toolTip1.SetToolTip(R01, "Numerische Untersetzung, jeder Getriebetyp: Kommastelle 0,1")
        toolTip1.SetToolTip(R001, "Numerische Untersetzung, jeder Getriebetyp: Kommastelle 0,01")

        ' A fixed tip for UpdateAnyway. The six TestRepoButton tips below all share one identical
        ' text.
        toolTip1.SetToolTip(UpdateAnyway, "Update S32, auch wenn die vom Server angebotene Version identisch oder niedriger ist als die auf S32.")
        toolTip1.SetToolTip(TestRepoButton, "Schalte um auf eine alternative Quelle für S32-Firmwareupdates (nur für OBRANOR interne Verwendung)")
        toolTip1.SetToolTip(TestRepoButton2, "Schalte um auf eine alternative Quelle für S32-Firmwareupdates (nur für OBRANOR interne Verwendung)")
        toolTip1.SetToolTip(TestRepoButton3, "Schalte um auf eine alternative Quelle für S32-Firmwareupdates (nur für OBRANOR interne Verwendung)")
        toolTip1.SetToolTip(TestRepoButton4, "Schalte um auf eine alternative Quelle für S32-Firmwareupdates (nur für OBRANOR interne Verwendung)")
        toolTip1.SetToolTip(TestRepoButton5, "Schalte um auf eine alternative Quelle für S32-Firmwareupdates (nur für OBRANOR interne Verwendung)")
        toolTip1.SetToolTip(TestRepoButton6, "Schalte um auf eine alternative Quelle für S32-Firmwareupdates (nur für OBRANOR interne Verwendung)")

        ' Warns against using CVS16 and BID on the data bus at the same time. DataBusDevices
        ' repeats the same warning further down.
        toolTip1.SetToolTip(CVSandBID, "Zur Zeit nur für ein bisschen Herumspielen!" + vbLf +
                                        "Merke: Verbinde niemals CVS16 und BID gemeinsam zum ""databus"", wenn CVS oder BID selektiert sind im Setup von S32!" + vbLf +
                                        "Daten für den BID würden auch auf den CVS16 geschrieben werden." + vbLf +
                                        "Umgekehrt würden Daten für CVS auch Daten auf einem BID zerstören.")

        toolTip1.SetToolTip(TopLine, "aka JLog3 :)")

        ' Label31 repeats this tip. The 3.6 s scan window is why the text asks for the device to
        ' be connected before power-up.
        toolTip1.SetToolTip(RB8spek, "Wenn der TM1000 startet, muss S32 angeschlossen sein!" + vbLf +
                                    "Grund: TM1000 macht einen Sensor Scan innerhalb der ersten 3,6 Sekunden nach Powerup.")
        toolTip1.SetToolTip(Label31, "Wenn der TM1000 startet, muss S32 angeschlossen sein!" + vbLf +
                                    "Grund: TM1000 macht einen Sensor Scan innerhalb der ersten 3,6 Sekunden nach Powerup.")

        ' DIAGbutton's tip is fixed. The Displaybox tip after it is chosen from BOXtype and
        ' TELtype.
        toolTip1.SetToolTip(DIAGbutton, "Wenn aktiv, werden setup-abhängig evtl. ein paar extra JETI/HoTT Text Displays bereitgestellt für Diagnostikzwecke.")
        ' For BOXtype 3 the text depends on TELtype. Every other BOXtype gets the short selection
        ' hint in the Else branch.
        If BOXtype = 3 Then
            ' With TELtype 0 an extra first paragraph about the power wiring through the box is
            ' prepended. Everything after it is the same text as in the Else part, so edits go in
            ' both.
            If TELtype = 0 Then toolTip1.SetToolTip(Displaybox, "S32 versorgt von der Box, - durchgeschleift: Versorgungsspannung --> Box-linkerport, Box-rechterport --> S32" + vbLf + vbLf +
                "S32 arbeitet im Textmode, aber auch im binären (pseudo-grafische Displays)." + vbLf +
                "Binär: Nur als GAM/GEM!" + vbLf +
                "Das hier verwendete binäre Protokoll ist unterschiedlich zu dem, wenn S32 an HoTT Telemetrie angeschlossen ist:" + vbLf +
                "S32 ist ein ""HoTT Tx Modul"", wie er in älteren HoTT-hochgerüsteten Sendern verwendet wurde." + vbLf +
                "In dieser Beziehung ist S32 an HoTT SmartBox im Binärmode nicht dasselbe wie S32 an HoTT Telemetrie!" + vbLf + vbLf +
                " Mit anderen Worten:" + vbLf +
                "  Wenn Setup==SmartBox   /   Verbindung==HoTT Telemetrie" + vbLf +
                "     ODER" + vbLf +
                "  Setup==HoTT Telemetrie mit GAM   /   Verbindung==SmartBox" + vbLf +
                "       --> GAM/GEM arbeitet nur im Text Mode!") _
            Else toolTip1.SetToolTip(Displaybox, "S32 arbeitet im Textmode, aber auch im binären (pseudo-grafische Displays)." + vbLf +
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
            ' Any BOXtype other than 3 ends here, whatever the value of TELtype.
            toolTip1.SetToolTip(Displaybox, "Wählen Sie ihre Displaybox" + vbLf +
            "== zweite Telemetrie" + vbLf +
            "Futaba|FrSky|SPEKTRUM X-Bus  +  JETI|HoTT" + vbLf +
            "Unidisplay ist keine Telemetrie.")
        End If

        ' The tip mentions hover and click on port numbers. This method only sets the text and
        ' wires no handlers.
        toolTip1.SetToolTip(S32view, "Klick für andere Ansicht, oder klicken Sie / schweben über einer Portnummer in ""PORT-NUTZUNG""." + vbLf +
            "Dargestellt wird auch die alte Nomenklatur des JLog2.6 in ""VIEW 3""")

        ' A fixed tip for ButtonKWA46. No state is read.
        toolTip1.SetToolTip(ButtonKWA46, "Drehzahl-Bug in der ESC Firmware: Ab Version 4.6/1.6(Jpro): Aktivieren Sie ""kwa46""!")


        ' Eight labels, Label23 through Label24, share this one-line tip pointing to the port
        ' locator view.
        toolTip1.SetToolTip(Label23, "--> Port Lokator Ansicht")
        toolTip1.SetToolTip(Label22, "--> Port Lokator Ansicht")
        toolTip1.SetToolTip(Label10, "--> Port Lokator Ansicht")
        toolTip1.SetToolTip(Label9, "--> Port Lokator Ansicht")
        toolTip1.SetToolTip(Label27, "--> Port Lokator Ansicht")
        toolTip1.SetToolTip(Label26, "--> Port Lokator Ansicht")
        toolTip1.SetToolTip(Label25, "--> Port Lokator Ansicht")
        toolTip1.SetToolTip(Label24, "--> Port Lokator Ansicht")
        ' Explains the trade-off of Bwildmix: more sensors on port 3 in exchange for less regular
        ' wiring of the supply lines.
        toolTip1.SetToolTip(Bwildmix, """WildMix"": Erlaubt das Nutzen digitaler aktiver Sensoren an Port 3, auch wenn auf dessen mittlerem Pin die Versorgungsspannung einzuspeisen ist." + vbLf +
                    "Das Wiring der roten Leitungen wird etwas ""wilder"" :) ..dafür kann man mehr Sensoren anschließen")

        ' VoltSENSOR1 and VoltSENSOR2 differ only in the pin name, C1 or C2.
        toolTip1.SetToolTip(VoltSENSOR1, "Voltmeter, - wenn nicht eingestellt als ""C1"" (Pin von CVS16)")
        toolTip1.SetToolTip(VoltSENSOR2, "Voltmeter, - wenn nicht eingestellt als ""C2"" (Pin von CVS16)")

        ' By the scale in the text, pulse = (µs − 1100) / 800 × 100. For example, 1500 µs logs as
        ' 50 %, 1100 µs as 0 % and 1900 µs as 100 %.
        toolTip1.SetToolTip(CBpulse1, "Servo Pulslängenmessung" + vbLf + "Log: ""pulse"" is the relative value 0..100%: 0==1100us 100==1900us")
        toolTip1.SetToolTip(CBpulse2, "Servo Pulslängenmessung" + vbLf + "Log: ""pulse"" is the relative value 0..100%: 0==1100us 100==1900us")

        ' BRCexpert, BRCcover and BaudrateCorr share the first three lines. The last line names
        ' each control's own role: open, close, or choose the correction.
        toolTip1.SetToolTip(BRCexpert, "Der zweite Prozessor kommuniziert mit S32, er verwendet aber keinen frequenzstabilen Taktgenerator." + vbLf +
                                        "Die serielle Baudrate eines JIVE könnte daher so weit abweichen, dass S32 ihn nicht mehr versteht." + vbLf +
                                        "Korrigieren Sie in diesem Falle die Baudrate von S32 zur Anpassung. +2..3% waren i.allg. hinreichend." + vbLf +
                                        "Klicken öffnet die Abdeckung.")
        toolTip1.SetToolTip(BRCcover, "Der zweite Prozessor kommuniziert mit S32, er verwendet aber keinen frequenzstabilen Taktgenerator." + vbLf +
                                        "Die serielle Baudrate eines JIVE könnte daher so weit abweichen, dass S32 ihn nicht mehr versteht." + vbLf +
                                        "Korrigieren Sie in diesem Falle die Baudrate von S32 zur Anpassung. +2..3% waren i.allg. hinreichend." + vbLf +
                                        "Klicken auf ""cover"" schließt die Abdeckung.")
        ' The correction is a percentage of the rate. For example, +2 % turns a rate of 100000
        ' into 102000.
        toolTip1.SetToolTip(BaudrateCorr, "Der zweite Prozessor kommuniziert mit S32, er verwendet aber keinen frequenzstabilen Taktgenerator." + vbLf +
                                        "Die serielle Baudrate eines JIVE könnte daher so weit abweichen, dass S32 ihn nicht mehr versteht." + vbLf +
                                        "Korrigieren Sie in diesem Falle die Baudrate von S32 zur Anpassung. +2..3% waren i.allg. hinreichend." + vbLf +
                                        "Wählen Sie die Korrektur in +/- % der Baudrate.")

        ' GBimotshunt, Label5 and ImotCal show the same text. A + setting raises the measured
        ' current, and with it the mAh count; a − setting lowers both.
        toolTip1.SetToolTip(GBimotshunt, "Zum Korrigieren von Abweichung des mAh Verbrauchs, verglichen mit dem Lader." + vbLf +
            "+ erhöht den gelesenen Strom und somit mAh, - - verringert ihn.")
        toolTip1.SetToolTip(Label5, "Zum Korrigieren von Abweichung des mAh Verbrauchs, verglichen mit dem Lader." + vbLf +
            "+ erhöht den gelesenen Strom und somit mAh, - - verringert ihn.")
        toolTip1.SetToolTip(ImotCal, "Zum Korrigieren von Abweichung des mAh Verbrauchs, verglichen mit dem Lader." + vbLf +
            "+ erhöht den gelesenen Strom und somit mAh, - - verringert ihn.")

        ' Mopto switches the expected protocol. The text notes that the Opto variant has no Ubec
        ' and Ibec data.
        toolTip1.SetToolTip(Mopto, "MEZON OPTO Version: Verwendet ein anderes Protokoll als ein Nicht-Opto-MEZON! Bietet keine Daten für Ubec und Ibec" + vbLf +
            "Aktivieren, wenn Ihr MEZON eine Opto-Version ist.")

        ' By the text, zeroing starts about 6 to 7 s after power-up and takes 1 s, so it ends at
        ' about 7 to 8 s. The advised 10 s wait leaves a margin of at least 2 s.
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
        ' HWv460 marks the variant without a current sensor. AC3CurrentSensor does the opposite
        ' for its ESC by announcing an optional sensor.
        toolTip1.SetToolTip(HWv460, "Hobbywing v4: Die 60A Version hat keinen Stromsensor." + vbLf +
            "Aktivieren Sie, wenn Ihr HWv4 ein 60A ist.")
        toolTip1.SetToolTip(AC3CurrentSensor, "AC3Xv3: Aktivieren Sie, wenn sie den optionalen Stromsensor anschließen.")

        ' Poles gives the motor's magnetic pole count, which the text says the device uses to
        ' derive motor RPM.
        toolTip1.SetToolTip(Poles, "Anzahl der magnetischen Pole des verwendeten Brushless Motors." + vbLf +
            "..wird von S32 verwendet, um die Motordrehzahl zu bestimmen.")
        ' The gear entry computes the numeric ratio, but per the RatioNumerical text the reverse
        ' does not happen. A ratio typed in by hand leaves the gear fields as they are.
        toolTip1.SetToolTip(RatioByGear, "Klicken, um die Untersetzung als zwei- oder mehrstufiges Getriebe einzugeben." + vbLf +
            "...mehrstufig arbeitet mit gebrochenen Zähnen am HZR" + vbLf +
            "Die Untersetzung als numerisches ""Ratio"" wird automatisch aus dem Getriebe berechnet.")
        toolTip1.SetToolTip(RatioNumerical, "Klicken Sie die Abdeckung, um zur direkten, numerischen Eingabe des ""Ratio"" zu wechseln." + vbLf +
            "Das Getriebe wird nicht aus dem Ratio berechnet, natürlich. :)")

        ' Save and read act on the device over USB, while SDload and SDsave below act on a file.
        toolTip1.SetToolTip(SaveButton, "Speichert das Setup auf S32 (USB).")
        toolTip1.SetToolTip(ReadButton, "Liest oder liest wiederholt das Setup vom S32 (USB).")
        toolTip1.SetToolTip(Flash, "Brennt die angezeigte Firmware auf S32.")
        toolTip1.SetToolTip(flashedFW, "Firmware die augenblicklich auf dem S32 ist.")
        ' availableFW is the version offered on the server. UpdateAnyway above allows flashing
        ' even when that version is not newer.
        toolTip1.SetToolTip(availableFW, "Firmware, verfügbar auf dem Server im Internet." + vbLf +
            "Button drücken for sofortigen Check.")
        toolTip1.SetToolTip(ProxyDef, "Definieren Sie einen Proxy für den Internet-Zugriff, wenn benötigt..")

        toolTip1.SetToolTip(SDload, "Lädt ein Setup aus einer Datei.")
        toolTip1.SetToolTip(SDsave, "Speichert das Setup in eine Datei.")
        ' The reset flag is acted on at the next start of the device, not when this control is
        ' clicked. The text says the flag clears itself afterwards.
        toolTip1.SetToolTip(Lreset, "Setzt die laufende Logdatei-Nummer auf Null und löscht alle Log-Dateien und -Verzeichnisse." + vbLf +
            "...ausgeführt beim nächsten Start von S32. Das Reset-Flag wird danach automatisch gelöscht." + vbLf +
            "Verwandt: Verwenden Sie nicht den ""SDformatter"", jedenfalls nicht Version 4.0, um eine Karte >2G zu formatieren! Verwenden Sie die Mittel Ihres OS für SD Formatierung.")
        ' LS stops logging when no current flows. eRPMaffecting lets external RPM pulses count for
        ' this in the same way as current.
        toolTip1.SetToolTip(LS, "LogStop: Stoppt das Aufzeichnen, wenn kein Strom fließt - um das Dateisystem vor Abschaltverlust zu schützen." + vbLf +
            "Verwandt: Verwenden Sie nicht den ""SDformatter"", jedenfalls nicht Version 4.0, um eine Karte >2G zu formatieren! Verwenden Sie die Mittel Ihres OS für SD Formatierung.")
        toolTip1.SetToolTip(eRPMaffecting, "Impulse von einem externen RPM-Sensor wirken auf L/S wie es der Strom tut.")

        ' stepbystep and showall toggle between two presentation modes. Their tips are fixed
        ' texts.
        toolTip1.SetToolTip(stepbystep, "Arbeite Abschnitt für Abschnitt und erhalte weitere Informationen.")
        toolTip1.SetToolTip(showall, "Schalte zurück zur Gesamtdarstellung.")

        ' The T1 to T3 assignment follows the order of the bus scan, not the wiring. The user has
        ' to find out once which physical sensor is which.
        toolTip1.SetToolTip(tempSENSORs, "Externe Temperatursensoren:" + vbLf +
            "Digitale Sensoren (DS18B20) müssen angeschlossen sein, bevor S32 startet." + vbLf +
            "Das Zuordnen der Sensoren zu T1 bis T3 geschieht auf Basis von eindeutigen " +
            "Device Codes (gelasert 64bit), die während des initialen, ordnenden Scans " +
            "des Dallas 1-Wire Busses gefunden werden." + vbLf +
            "Sie müssen einmal selbst herausfinden, wer wer ist." + vbLf +
            "Wenn ""analog/PT"" selektiert: PTC PT1000: Nur an Port 1/sig oder Port 3 unterstützt. Sonst wird ein ""analog-active"" Sensor TC1046 verwendet.")
        ' The number is pulses per revolution. Per the text, once it is above zero, a click opens
        ' the alarm threshold popup.
        toolTip1.SetToolTip(rpmSENSOR, "Externer Drehzahlsensor (irgendeiner). Die Zahl ist die Anzahl von Impulsen pro Umdrehung." + vbLf +
            "Erhöhen Sie über Null oder (wenn bereits >0) klicken Sie in die Box für ein Popup zum Definieren der Alarmschwellen.")

        ' ItsAmotor enables eRPMpoles next to it. The pole count then applies to the external
        ' sensor, which the text says is then treated as a motor sensor.
        toolTip1.SetToolTip(ItsAmotor, "Ist ein Motor: Klicken, um das Element rechts daneben zu aktivieren." + vbLf +
            "Beeinflusst auch das Timeout-Verhalten des S32, wenn keine Impulse mehr einlaufen.")
        toolTip1.SetToolTip(eRPMpoles, "Es ist ein Sensor für einen Brushless Motor. Wählen Sie die Polzahl des Motors.")

        ' Repeats the warning from the CVSandBID tip: selecting BID while CVS16 is connected risks
        ' its calibration data.
        toolTip1.SetToolTip(DataBusDevices, "Geräte, die am Datenbus angeschlossen sind." + vbLf +
            "Nicht CVS16 anschließen, wenn BID selektiert ist! (Kalibrierungsdaten würden zerstört werden)")

        ' Both speed sources can run at the same time. Telemetry shows the higher of the two
        ' speeds, and logging keeps both.
        toolTip1.SetToolTip(SpeedSensor, "Speed Sensor: Pitot (SM#2560/2565) oder GPS (SM GPS-Logger) oder beide parallel." + vbLf +
            "Speed wird zweimal geloggt (+ALT vom GPS), wenn beide angeschlossen sind." + vbLf +
            "Telemetrie zeigt immer die höhere Geschwindigkeit von beiden." + vbLf +
            "Pitot muss bei S32's Starten angeschlossen sein! (Nullen)" + vbLf +
            "Konfiguration des GPS Loggers: Multiplex Telemetrie, Adressierung: Speed=3, ALT=4")
        toolTip1.SetToolTip(PitotCalibrator,
            """Kalibriere"" den SM#2560/2565: Der Differenzdrucksensor hat ein analoges Interface..")

        toolTip1.SetToolTip(NumberOfAlarmlines, "Ein oder zwei Alarmleitungen: Die zweite ist nur für mAh-Alarme. (Separieren)" + vbLf +
            "Leitung 2 ist fix vom Typ ""switch""" + vbLf +
            "Beide Leitungen sind fix gebunden an Port 1")
        toolTip1.SetToolTip(FirstAlineType,
            "Wähle das Schaltschema vom Alarmleitung #1." + vbLf +
            "Hinweis: ""flash"" erlaubt das Betreiben von LED's mit Überstrom")

        ' capwarnena decides the meaning of CapaLimit. When it is off, the value is the alarm
        ' threshold; when it is on, the value is the nominal 100 % capacity. Either way, the
        ' number is multiplied by 100 mAh, so 40 means 4000 mAh.
        If Not capwarnena Then toolTip1.SetToolTip(CapaLimit,
                                        "Alarmschwelle: mAh: Zahl * 100mAh" + vbLf +
                                        "80% der nominalen Kapazität ist Best Practice") _
                        Else toolTip1.SetToolTip(CapaLimit, "Nominale volle Kapazität (100%): Zahl * 100mAh")
        ' With pre-warning on, a CapaLimit of 40 (4000 mAh nominal) warns at 60 %, which is 2400
        ' mAh, and gives the final alarm at 80 %, which is 3200 mAh.
        toolTip1.SetToolTip(mAhPreWarnButton, "Bekomme eine Kapazitätswarnung bereits bei 60%. Finalen Alarm bei 80%." + vbLf +
            "Setze die nominale (100%) Kapazität.")
        ' VolLimit0 and VolLimit1 share one tip. CellVolt1 and CellVolt01 below do the same.
        toolTip1.SetToolTip(VolLimit0,
                                    "Alarmschwelle: Ubat: Batteriespannungsalarm")
        toolTip1.SetToolTip(VolLimit1,
                                    "Alarmschwelle: Ubat: Batteriespannungsalarm")
        toolTip1.SetToolTip(tempPAlimit,
                                    "Alarmschwelle: tFET: FET-Temperaturalarm" +
                                    ", wenn der Wert überschritten wird.")
        ' The Ubec dip alarm compares against the voltage stored at startup. For example, with 6.0
        ' V at startup, a dip to 5.5 V or lower that lasts long enough triggers it.
        toolTip1.SetToolTip(UBECdipCB,
                                    "Alarmschwelle: Ubec Dip: S32 merkt sich die BEC-Spannung beim Startup." + vbLf +
                                    "Alarm, wenn Ubec >=0.5V darunter fällt für eine signifikant ""lange"" Zeitspanne.")
        toolTip1.SetToolTip(ImotMaxVal,
            "Alarmschwelle: Imot: Alarm, wenn der Wert überschritten wird.")
        toolTip1.SetToolTip(CellVolt1,
                                    "Alarmschwelle: mit CVS16: Minimale Zellenspannung.")
        toolTip1.SetToolTip(CellVolt01,
                                    "Alarmschwelle: mit CVS16: Minimale Zellenspannung.")
        toolTip1.SetToolTip(HVBECtemp,
                                    "Alarmschwelle: HV2BEC: Temperatur")

        ' Each voltage and temperature sensor follows the same pattern: a select control for the
        ' value, plus gt and lt controls that choose whether the alarm fires above or below it.
        toolTip1.SetToolTip(V1select, "Alarmschwelle: Spannungssensor #1")
        toolTip1.SetToolTip(V01select, "Alarmschwelle: Spannungssensor #1")
        toolTip1.SetToolTip(V1gt, "Alarmschwellen-Definition: Spannungssensor #1: Alarm, wenn die Spannung höher ist als")
        toolTip1.SetToolTip(V1lt, "Alarmschwellen-Definition: Spannungssensor #1: Alarm, wenn die Spannung geringer ist als")
        toolTip1.SetToolTip(V2select, "Alarmschwelle: Spannungssensor #2")
        toolTip1.SetToolTip(V02select, "Alarmschwelle: Spannungssensor #2")
        toolTip1.SetToolTip(V2gt, "Alarmschwellen-Definition: Spannungssensor #2: Alarm, wenn die Spannung höher ist als")
        toolTip1.SetToolTip(V2lt, "Alarmschwellen-Definition: Spannungssensor #2: Alarm, wenn die Spannung geringer ist als")
        toolTip1.SetToolTip(T1select, "Alarmschwelle: externe Temperatur #1")
        toolTip1.SetToolTip(T1gt, "Alarmschwellen-Definition: Temperatur #1: Alarm, wenn die Temperatur höher ist als")
        toolTip1.SetToolTip(T1lt, "Alarmschwellen-Definition: Temperatur #1: Alarm, wenn die Temperatur geringer ist als")
        toolTip1.SetToolTip(T2select, "Alarmschwelle: externe Temperatur #2")
        toolTip1.SetToolTip(T2gt, "Alarmschwellen-Definition: Temperatur #2: Alarm, wenn die Temperatur höher ist als")
        toolTip1.SetToolTip(T2lt, "Alarmschwellen-Definition: Temperatur #2: Alarm, wenn die Temperatur geringer ist als")
        toolTip1.SetToolTip(T3select, "Alarmschwelle: externe Temperatur #3")
        toolTip1.SetToolTip(T3gt, "Alarmschwellen-Definition: Temperatur #3: Alarm, wenn die Temperatur höher ist als")
        toolTip1.SetToolTip(T3lt, "Alarmschwellen-Definition: Temperatur #3: Alarm, wenn die Temperatur geringer ist als")

        ' The minimum-speed alarm only becomes armed once the speed has gone above MinSpeed, per
        ' the text.
        toolTip1.SetToolTip(MinSpeedSelect, "Alarmschwelle: Minimalgeschwindigkeit: Alarm, wenn die Geschwindigkeit unterschritten wird" + vbLf +
            "Vorher muss MinSpeed überschritten worden sein.")
        toolTip1.SetToolTip(MaxSpeedSelect, "Alarmschwelle: Maximalgeschwindigkeit: Alarm, wenn die Geschwindigkeit überschritten wird")

        toolTip1.SetToolTip(ClearAlarms, "Lösche alle Alarmschwellen, setze sie auf ihr spezifisches ""Null"".")

        ' Ten FUTs buttons, one per sensor number 1 to 10, show whether that sensor was ever
        ' registered or assigned.
        toolTip1.SetToolTip(FUTs1Button, "Zeigt, ob S32's Futaba Sensor #1 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs2Button, "Zeigt, ob S32's Futaba Sensor #2 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs3Button, "Zeigt, ob S32's Futaba Sensor #3 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs4Button, "Zeigt, ob S32's Futaba Sensor #4 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs5Button, "Zeigt, ob S32's Futaba Sensor #5 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs6Button, "Zeigt, ob S32's Futaba Sensor #6 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs7Button, "Zeigt, ob S32's Futaba Sensor #7 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs8Button, "Zeigt, ob S32's Futaba Sensor #8 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs9Button, "Zeigt, ob S32's Futaba Sensor #9 jemals irgendwann registriert oder manuell zugewiesen wurde.")
        toolTip1.SetToolTip(FUTs10Button, "Zeigt, ob S32's Futaba Sensor #10 jemals irgendwann registriert oder manuell zugewiesen wurde.")

        ' S1ss through S10ss hold the slot number of the matching sensor, paired one-to-one with
        ' the FUTs buttons above.
        toolTip1.SetToolTip(S1ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #1 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S2ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #2 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S3ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #3 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S4ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #4 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S5ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #5 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S6ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #6 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S7ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #7 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S8ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #8 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S9ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #9 registriert ist oder manuell eingestellt wurde.")
        toolTip1.SetToolTip(S10ss, "Die Zeitschlitz-Slot-Nummer, auf die S32's Futaba Sensor #10 registriert ist oder manuell eingestellt wurde.")


        ' The four sensor-type tips for hottESC through hottVARIO all end with the same warning
        ' about duplicate sensor types on the bus.
        toolTip1.SetToolTip(hottESC, "Aktiviert, wenn S32 ein HoTT Sensor ""ESC"" ist. S32 kann jeder Typ HoTT Sensor parallel sein." + vbLf +
                                        "Wählen Sie nur Sensortypen, für die Sie keine anderen Geräte desselben Typ auf dem HoTT 1-Wire Bus haben!")

        toolTip1.SetToolTip(hottGAM, "Aktiviert, wenn S32 ein HoTT Sensor ""GAM"" (==""GEM"") ist. S32 kann jeder Typ HoTT Sensor parallel sein." + vbLf +
                                        "Wählen Sie nur Sensortypen, für die Sie keine anderen Geräte desselben Typ auf dem HoTT 1-Wire Bus haben!")

        toolTip1.SetToolTip(hottEAM, "Aktiviert, wenn S32 ein HoTT Sensor ""EAM"" ist. S32 kann jeder Typ HoTT Sensor parallel sein." + vbLf +
                                        "Wählen Sie nur Sensortypen, für die Sie keine anderen Geräte desselben Typ auf dem HoTT 1-Wire Bus haben!")

        toolTip1.SetToolTip(hottVARIO, "Aktiviert, wenn S32 ein HoTT Sensor ""VARIO"" ist. S32 kann jeder Typ HoTT Sensor parallel sein." + vbLf +
                                        "Nicht einschalten, wenn Sie ein echtes Varion auf dem Bus haben." + vbLf +
                                        "Wählen Sie nur Sensortypen, für die Sie keine anderen Geräte desselben Typ auf dem HoTT 1-Wire Bus haben!")

        ' The GPS variant adds a note that only the altitude value is available as GPS data.
        toolTip1.SetToolTip(hottGPS, "Aktiviert, wenn S32 ein HoTT Sensor ""GPS"" ist. S32 kann jeder Typ HoTT Sensor parallel sein." + vbLf +
                                        "Wir haben keine GPS-Daten, bis auf ""Höhe""." + vbLf +
                                        "Wählen Sie nur Sensortypen, für die Sie keine anderen Geräte desselben Typ auf dem HoTT 1-Wire Bus haben!")

        ' JETIEXconf and JETIexTextBox carry the same text word for word, so both have to be
        ' edited together.
        toolTip1.SetToolTip(JETIEXconf, "Wähle die JETI EX ""Sensor"" Display-Zusammenstellung." + vbLf +
    "Wenn als Telemetrie genutzt (nicht ""displaybox""), kein EXbus, ein Expander verwendet wird:" + vbLf +
    "Nehmen Sie ""3"", wenn Sie weitere datenreiche Geräte hinter dem Expander haben!" + vbLf +
    "Nicht erforderlich, wenn Ihr Expander der in einem REX Empfänger befindliche ist. (Port ""Ext"" oder E1/E2 als ""jetibox"")" + vbLf +
    "-------------------------" + vbLf +
    "Die meisten Displays werden dynamisch definiert auf Basis des ESC-Typs, seiner Firmware Version, basierend auf anderen Sensoren im Setup!")
        toolTip1.SetToolTip(JETIexTextBox, "Wähle die JETI EX ""Sensor"" Display-Zusammenstellung." + vbLf +
    "Wenn als Telemetrie genutzt (nicht ""displaybox""), kein EXbus, ein Expander verwendet wird:" + vbLf +
    "Nehmen Sie ""3"", wenn Sie weitere datenreiche Geräte hinter dem Expander haben!" + vbLf +
    "Nicht erforderlich, wenn Ihr Expander der in einem REX Empfänger befindliche ist. (Port ""Ext"" oder E1/E2 als ""jetibox"")" + vbLf +
    "-------------------------" + vbLf +
    "Die meisten Displays werden dynamisch definiert auf Basis des ESC-Typs, seiner Firmware Version, basierend auf anderen Sensoren im Setup!")


        ' Lists maximum speeds for each sensor variant and supply voltage, with the solder bridge
        ' open or closed. These are informational only and nothing here uses them.
        toolTip1.SetToolTip(SBbutton, "Pitot SM#2560/2565: Es gibt eine Lötbrücke am Sensor (nur mit 5,0V Sensorspannung zu verwenden):" + vbLf +
                "max speed:" + vbLf + " open: 2560: 2,9V: 252, 3,15V: 388  2565: 2,9V: 789, 3,15V: 868 km/h" + vbLf + " closed: 2560:5,0V: 460  2565:5,0V: 1026 km/h")

        ' Nine of the MPX tips (ubat, imot, ubec, capa, tpa, t1, t2, t3 and t4) add that an alarm
        ' can be sent to the address. The other seven (ibec, erpm, rpmM, rpmu, THR, PWM and t5) do
        ' not.
        toolTip1.SetToolTip(MPXubat, "Datum, das an eine Multiplex Sensoradresse gesendet wird: Batteriespannung" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        toolTip1.SetToolTip(MPXimot, "Datum, das an eine Multiplex Sensoradresse gesendet wird: Battrie-/Motorstrom" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        toolTip1.SetToolTip(MPXubec, "Datum, das an eine Multiplex Sensoradresse gesendet wird: BEC-Spannung" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        ' MPXibec is one of the values without the alarm sentence.
        toolTip1.SetToolTip(MPXibec, "Datum, das an eine Multiplex Sensoradresse gesendet wird: BEC-Ausgangsstrom")
        toolTip1.SetToolTip(MPXcapa, "Datum, das an eine Multiplex Sensoradresse gesendet wird: mAh Verbrauch" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        toolTip1.SetToolTip(MPXtpa, "Datum, das an eine Multiplex Sensoradresse gesendet wird: FET-Temperatur" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        toolTip1.SetToolTip(MPXerpm, "Datum, das an eine Multiplex Sensoradresse gesendet wird: externe Drehzahl")
        toolTip1.SetToolTip(MPXrpmM, "Datum, das an eine Multiplex Sensoradresse gesendet wird: Motor-Drehzahl")
        ' MPXrpmu is the rotor speed, which is motor speed divided by the configured ratio.
        toolTip1.SetToolTip(MPXrpmu, "Datum, das an eine Multiplex Sensoradresse gesendet wird: Rotor-Drehzahl (universell: mit Untersetzung (Ratio))")
        toolTip1.SetToolTip(MPXTHR, "Datum, das an eine Multiplex Sensoradresse gesendet wird: Gasimpuls (0..100%)")
        toolTip1.SetToolTip(MPXPWM, "Datum, das an eine Multiplex Sensoradresse gesendet wird: PWM (0..100%)")
        toolTip1.SetToolTip(MPXt1, "Datum, das an eine Multiplex Sensoradresse gesendet wird: externe Temperatur #1" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        toolTip1.SetToolTip(MPXt2, "Datum, das an eine Multiplex Sensoradresse gesendet wird: externe Temperatur #2" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        ' MPXt3 can carry one of three different values, depending on the setup.
        toolTip1.SetToolTip(MPXt3, "Datum, das an eine Multiplex Sensoradresse gesendet wird: Geschwindigkeit oder HV2BEC-Temp oder externe Temperatur #3" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        toolTip1.SetToolTip(MPXt4, "Datum, das an eine Multiplex Sensoradresse gesendet wird: LCV (Lowest Cell Voltage)" + vbLf +
                                       "Ein Alarm kann dorthin gesendet werden.")
        toolTip1.SetToolTip(MPXt5, "Datum, das an eine Multiplex Sensoradresse gesendet wird: LCN (Nummer der Zelle mit LCV) oder Power")

        ' GBsetup and SnameTextbox share the 8-character limit text. This method only states the
        ' limit and sets no MaxLength.
        toolTip1.SetToolTip(GBsetup, "Geben Sie Ihrem Setup einen Namen (max. 8 Zeichen)")
        toolTip1.SetToolTip(SnameTextbox, "Geben Sie Ihrem Setup einen Namen (max. 8 Zeichen)")
        toolTip1.SetToolTip(ZERObutton, "Leeres Setup")

        ' Three configuration entries (CVS16, BID and RPM alarm thresholds), each with its own
        ' short click hint.
        toolTip1.SetToolTip(CVSconfig, "Klick zum Konfigurieren von CVS16")
        toolTip1.SetToolTip(BIDconfig, "Klick zum Konfigurieren eines BID")
        toolTip1.SetToolTip(RPMconfig, "Klick zum Konfigurieren von RPM Alarmschwellen")

        ' Label60 adds a second line to the old-name note. Label97, Label96 and Label61 get only
        ' the first line.
        toolTip1.SetToolTip(Label60,
            "Alte JLog Nomenklatur" + vbLf +
            "Mit S32 wird fast jeder ESC an diesen Port angeschlossen")
        toolTip1.SetToolTip(Label97, "Alte JLog Nomenklatur")
        toolTip1.SetToolTip(Label96, "Alte JLog Nomenklatur")
        toolTip1.SetToolTip(Label61, "Alte JLog Nomenklatur")

        toolTip1.SetToolTip(R2web, "Chapter eleven ...")
        ' S32web and S32webArrow share one tip, so the arrow and the label show the same hint.
        toolTip1.SetToolTip(S32web, "http://sensor-docs.example -->ergänzende Informationen")
        toolTip1.SetToolTip(S32webArrow, "http://sensor-docs.example -->ergänzende Informationen")

    End Sub

End Class
