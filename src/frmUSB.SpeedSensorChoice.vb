Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Math

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    '###########################################################################
    '######     Set type of sensor           ###################################
    '##################################################################################################################
    Private Sub SpeedSensor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SpeedSensor.SelectedIndexChanged
        ' oldGBC0conf holds confblock(3) with the bits this method owns cleared. It is reused for
        ' both masking steps below, so it must be recomputed before each one and never carried
        ' from the first to the second.
        Dim oldSCconf, oldGBC0conf As UInt16

        ' Matching is on the displayed text of the list entry. An entry whose text is renamed or
        ' misspelt here falls to Case Else, which switches every speed source off. An empty
        ' selection also ends up in Case Else.
        Select Case SpeedSensor.Text
            ' The first six cases are pitot-only: GPS is 0 and oldSCconf is 1. The P0 entries use
            ' pitot1, pitot13 and pitot15, and the P1 entries use pitot2, pitot23 and pitot25.
            ' Further down, that choice decides bits 12, 13 and 2 of confblock(3).
            Case "Pitot0" '25 m/s; 90 kmh; 56 mph
                ' With confblock(3) at &H0000 before this entry is chosen, pitot1 leads to &H0000
                ' + &H1000 = &H1000 below. Because GPS is 0, the final And &H3FFF leaves &H1000 as
                ' it is.
                Pitot = pitot1
                ' Setting GPS to 0 makes the GPS = 0 block below run, and that block removes bits
                ' 14 and 15 after the pitot bits are written. Starting from &HC000, this entry
                ' gives &HD000 after the addition and &H1000 after that block.
                GPS = 0
                ' Each branch that puts a pitot constant into Pitot shows this group, and only the
                ' GPS, "none" and Case Else branches hide it. Its visibility therefore follows
                ' whether a pitot is in use, whatever the previous selection was.
                GBPitotCal.Visible = True
                ' A pitot entry's text is neither "none" nor empty, so the NAZA block below never
                ' changes GBspeedalarms for it, and this True is the final value.
                GBspeedalarms.Visible = True
                ' All six pitot-only entries store the same 1 here. What tells them apart later is
                ' the Pitot constant alone.
                oldSCconf = 1 '1 = pitot
                ' Any language value other than exactly "EN" gets the German text, so a new
                ' language code needs its own branch here.
                If language = "EN" Then
                    ' The pieces are joined with vbLf, a lone line-feed character, not vbCrLf. A
                    ' doubled quote inside the literal gives one quotation mark, so the last line
                    ' shows GPS+pitot in quotes.
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 for airspeed (older one):" & vbLf &
                               "   === Vs ~= 2.9 volts" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5010DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage to the sensor than about 2.9V only." & vbLf &
                               "Therefore the measuring range undergoes an additional limition." & vbLf &
                               "The maximum measurable speed is about 360 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS."
                Else
                    ' The German text mirrors the English one line for line. A change to a voltage
                    ' or speed figure has to be made in both branches, and again in the matching
                    ' "+GPS" case.
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 für Luftgeschwindigkeit (älterer):" & vbLf &
                               "   === Vs ~= 2,9V" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5010DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen, nur mit etwa 2,9V." & vbLf &
                               "Deshalb erfährt der Meßbereich eine extra Beschränkung." & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 360 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren."
                End If
                ' extMBstr is assigned before MBhandling runs in every branch, so any use of it
                ' there sees the text for the current choice.
                MBhandling()
            ' The figures in the case comment convert into one another: 31.25 m/s times 3.6 is
            ' 112.5 km/h, and 112.5 divided by about 1.609 is roughly 70 mph.
            Case "P0-3" '31.25 m/s; 112.5 kmh; 70 mph
                ' pitot13 selects &H2000 below, which is bit 13 alone. Coming from Pitot0 with
                ' &H1000 stored, the mask turns &H1000 into &H0000 and the result is &H2000, so
                ' the old bit 12 is not kept.
                Pitot = pitot13
                ' As in every pitot-only branch, GPS is set to 0 even when a combined entry was
                ' chosen before. A change from P0-3+GPS to P0-3 therefore drops bits 14 and 15.
                GPS = 0
                ' Visibility is assigned outright on each call, not toggled, so the calibration
                ' group's state depends only on the entry chosen now.
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 1 '1 = pitot
                ' Each branch carries its own copy of both texts, so this test and its two
                ' literals appear once per entry in this method.
                If language = "EN" Then
                    ' The second line puts the supply voltage between === markers and names port
                    ' 4. That line is where this entry's text differs from the Pitot0 text.
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 for airspeed (older one):" & vbLf &
                               "   === Vs = 3.15 volts from port 4 middle pin ===" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX15010DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage but 3.3 V from port 4 (3.15 V in reality)." & vbLf &
                               "Therefore the measuring range undergoes an additional limition." & vbLf &
                               "The maximum measurable speed is about 375 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS."
                Else
                    ' The literal holds ä, ü and ß, so the source file has to stay in an encoding
                    ' that keeps those characters. Otherwise the German text shows broken letters.
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 für Luftgeschwindigkeit (älterer):" & vbLf &
                               "   === Vs = 3,15V von Port 4 mittlerer Pin ===" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5010DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen, aber mit 3,3V von Port 4 (3,15V in Realität)." & vbLf &
                               "Deshalb erfährt der Meßbereich eine extra Beschränkung." & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 375 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren."
                End If
                ' MBhandling runs before the NAZA block, SPEEDactive and confblock(3) are updated.
                ' At this point those still hold the values left by the previous selection.
                MBhandling()
            ' Like P0-3 and P1-3, this entry selects a different Pitot constant from the plain
            ' entry of the same sensor. That constant changes the value written to bits 12 and 13,
            ' not only the help text.
            Case "P0-5" '55 m/s; 200 kmh; 123 mph
                ' pitot15 selects &H3000, which is bits 12 and 13 together. The case comment's 55
                ' m/s times 3.6 is 198 km/h, rounded there to 200.
                Pitot = pitot15
                ' With GPS at 0 and pitot15, starting from &HFFFF the mask gives &HCFFB, the
                ' addition gives &HFFFB, and the final And &H3FFF gives &H3FFB.
                GPS = 0
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 1 '1 = pitot
                ' In the three "-5" entries the text has a jumper instruction where the other
                ' entries have the range-limit line. The "+GPS" copies of these texts carry the
                ' same line and must stay in step.
                If language = "EN" Then
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 for airspeed (older one):" & vbLf &
                               "   === Vs = 5.0 volts from an external LDO (linear voltage regulator) ===" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5010DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage. We use an external LDO for that." & vbLf &
                               "You need to set the jumper for activation of the voltage divider on the sensor PCB!" & vbLf &
                               "The maximum measurable speed is about 460 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 für Luftgeschwindigkeit (älterer):" & vbLf &
                               "   === Vs = 5,0V von externem LDO (linearer Spannungsregler) ===" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5010DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen. Wir verwenden einen externen LDO dafür." & vbLf &
                               "Sie müssen die Brücke auf der Platine setzen, um den Spannungsteiler zu aktivieren!" & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 460 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren."
                End If
                ' As in the other branches, MBhandling is called once, after extMBstr, Pitot, GPS
                ' and both group visibilities have been set for this entry.
                MBhandling()
            ' The P1 entries differ from their P0 counterparts by the Pitot constant. Further
            ' down, that constant adds 4 to the written value, which sets bit 2 of confblock(3).
            Case "Pitot1" '39 m/s; 140 kmh; 87 mph
                ' pitot2 selects &H1004, which is bit 12 plus bit 2. The case comment's 39 m/s
                ' times 3.6 is 140.4 km/h. Coming from P0-5 with &H3000 stored, the mask gives
                ' &H0000 and the result is &H1004.
                Pitot = pitot2
                ' With GPS at 0 the final And &H3FFF still runs, but &H1004 has no bit 14 or 15
                ' set, so the stored value stays &H1004 when starting from zero.
                GPS = 0
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 1 '1 = pitot
                If language = "EN" Then
                    ' The P1 texts name a different sensor part and give higher maximum speeds
                    ' than the matching P0 texts, for example 800 against 360 kph for the supply
                    ' of about 2.9 V.
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 for airspeed (new one):" & vbLf &
                               "   === Vs ~= 2.9 volts" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5050DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage to the sensor than about 2.9V only." & vbLf &
                               "Therefore the measuring range undergoes an additional limition." & vbLf &
                               "The maximum measurable speed is about 800 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 für Luftgeschwindigkeit (neuer):" & vbLf &
                               "   === Vs ~= 2,9V" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5050DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen, nur mit etwa 2,9V." & vbLf &
                               "Deshalb erfährt der Meßbereich eine extra Beschränkung." & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 800 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren."
                End If
                MBhandling()
            ' The case comment's figures follow from 78 m/s: times 3.6 is 280.8 km/h, and divided
            ' by about 1.609 that is roughly 174 mph.
            Case "P1-3" '78 m/s; 280 kmh; 174 mph
                ' Coming from P1 with &H1004 stored, &H1004 And &HCFFB is &H0000 because bit 2
                ' falls under the mask too. Adding &H2004 then gives &H2004, so bit 2 is written
                ' again on each call, not carried over.
                Pitot = pitot23
                GPS = 0
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 1 '1 = pitot
                If language = "EN" Then
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 for airspeed (new one):" & vbLf &
                               "   === Vs = 3.15 volts from port 4 middle pin ===" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5050DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage to the sensor but 3.3 V from port 4 (3.15 V in reality)." & vbLf &
                               "Therefore the measuring range undergoes an additional limition." & vbLf &
                               "The maximum measurable speed is about 840 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 für Luftgeschwindigkeit (neuer):" & vbLf &
                               "   === Vs = 3,15V von Port 4 mittlerer Pin ===" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5050DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen, , aber mit 3,3V von Port 4 (3,15V in Realität)." & vbLf &
                               "Deshalb erfährt der Meßbereich eine extra Beschränkung." & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 840 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren."
                End If
                MBhandling()
            ' 111 m/s times 3.6 is 399.6 km/h, which the case comment rounds to 400.
            Case "P1-5" '111 m/s; 400 kmh; 250 mph
                ' pitot25 adds &H3004, the largest addend. The largest masked value is &HCFFB, and
                ' &HCFFB + &H3004 = &HFFFF, so the sum fits in 16 bits for every stored value.
                Pitot = pitot25
                GPS = 0
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 1 '1 = pitot
                If language = "EN" Then
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 for airspeed (new one):" & vbLf &
                               "   === Vs = 5.0 volts from an external LDO (linear voltage regulator) ===" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5050DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage. We use an external LDO for that." & vbLf &
                               "You need to set the jumper for activation of the voltage divider on the sensor PCB!" & vbLf &
                               "The maximum measurable speed is about 1030 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 für Luftgeschwindigkeit (neuer):" & vbLf &
                               "   === Vs = 5,0V von externem LDO (linearer Spannungsregler) ===" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5050DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen. Wir verwenden einen externen LDO dafür." & vbLf &
                               "Sie müssen die Brücke auf der Platine setzen, um den Spannungsteiler zu aktivieren!" & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 1030 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren."
                End If
                MBhandling()
            ' The "+GPS" cases set both Pitot and GPS and use oldSCconf 3. Their help text is the
            ' pitot text with the GPS text appended after a dashed separator, so edits to either
            ' part have to be copied here.
            Case "P0+GPS" '25 m/s; 90 kmh; 56 mph
                ' pitot1 gives the same bits 12, 13 and 2 as Pitot0. In confblock(3) the two
                ' entries differ only in whether bits 14 and 15 are cleared.
                Pitot = pitot1
                ' This method only tests GPS against 0, for SPEEDactive and for the bit 14/15
                ' step, so here any nonzero value would act the same as 99.
                GPS = 99
                ' The combined entries show both groups, as the pitot-only entries do. Only the
                ' "GPS" entry keeps the alarm group while hiding the calibration group.
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                ' The value 3 is 1 + 2, the pitot-only value plus the GPS-only value. All six
                ' combined entries share it.
                oldSCconf = 3 '3 = GPS-pitot
                ' The language test does not depend on the sensor choice. Both texts for this
                ' entry are complete copies and are not built from the pitot-only literals at run
                ' time.
                If language = "EN" Then
                    ' The text runs as the pitot text up to the calibration hint, then vbLf, six
                    ' spaces and a dashed separator. The & _ ending that line is an explicit
                    ' continuation, while the other lines continue through a trailing &.
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 for airspeed (older one):" & vbLf &
                               "   === Vs ~= 2.9 volts" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5010DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage to the sensor than about 2.9V only." & vbLf &
                               "Therefore the measuring range undergoes an additional limition." & vbLf &
                               "The maximum measurable speed is about 360 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" for groundspeed:" & vbLf &
                               "The device determines the ""3D speed"" by additional use of the altitude change rate (barometric pressure sensor)." & vbLf &
                               "Only effective restriction is the maximum acceleration of 3G due to a limited number of channels as usual in consumer devices." & vbLf &
                               "The ""COCOM limit"" is anyway 4G." & vbLf &
                               "Other COCOM limits: 515m/s at altitudes above 18,000m :)" & vbLf & vbLf &
                               "GPS is more accurate, more reliable, less tricky in setup, no calibration required, - as long as you do not exceed 3G."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 für Luftgeschwindigkeit (älterer):" & vbLf &
                               "   === Vs ~= 2,9V" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5010DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen, nur mit etwa 2,9V." & vbLf &
                               "Deshalb erfährt der Meßbereich eine extra Beschränkung." & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 360 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" für Bodengeschwindigkeit:" & vbLf &
                               "Das Gerät bestimmt die ""3D-Geschwindigkeit"" durch zusätzliches Nutzen der Höhenänderungsrate (barometrischer Drucksensor)." & vbLf &
                               "Einzig wirksame Einschränkung ist die maximale Beschleunigung von 3G aufgrund limitierter Anzahl Kanäle, wie üblich in Verbrauchergeräten." & vbLf &
                               "Das ""COCOM Limit"" ist sowieso 4G." & vbLf &
                               "Andere COCOM Limits: 515m/s in Höhen über 18.000m :)" & vbLf & vbLf &
                               "GPS ist genauer, verlässlicher, weniger trickhaft im Setup, keine Kalibrierung erforderlich, - solange nicht 3G überschritten werden."
                End If
                MBhandling()
            ' Starting from &HC000, the mask keeps &HC000, pitot13 adds &H2000 for &HE000, and GPS
            ' 99 skips the bits 14/15 step, so &HE000 stays. P0-3 alone would end at &H2000 from
            ' the same start.
            Case "P0-3+GPS" '31.25 m/s; 112.5 kmh; 70 mph
                Pitot = pitot13
                GPS = 99
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 3 '3 = GPS-pitot
                If language = "EN" Then
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 for airspeed (older one):" & vbLf &
                               "   === Vs = 3.15 volts from port 4 middle pin ===" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5010DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage but 3.3 V from port 4 (3.15 V in reality)." & vbLf &
                               "Therefore the measuring range undergoes an additional limition." & vbLf &
                               "The maximum measurable speed is about 375 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" for groundspeed:" & vbLf &
                               "The device determines the ""3D speed"" by additional use of the altitude change rate (barometric pressure sensor)." & vbLf &
                               "Only effective restriction is the maximum acceleration of 3G due to a limited number of channels as usual in consumer devices." & vbLf &
                               "The ""COCOM limit"" is anyway 4G." & vbLf &
                               "Other COCOM limits: 515m/s at altitudes above 18,000m :)" & vbLf & vbLf &
                               "GPS is more accurate, more reliable, less tricky in setup, no calibration required, - as long as you do not exceed 3G."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 für Luftgeschwindigkeit (älterer):" & vbLf &
                               "   === Vs = 3,15V von Port 4 mittlerer Pin ===" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5010DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen, aber mit 3,3V von Port 4 (3,15V in Realität)." & vbLf &
                               "Deshalb erfährt der Meßbereich eine extra Beschränkung." & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 375 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" für Bodengeschwindigkeit:" & vbLf &
                               "Das Gerät bestimmt die ""3D-Geschwindigkeit"" durch zusätzliches Nutzen der Höhenänderungsrate (barometrischer Drucksensor)." & vbLf &
                               "Einzig wirksame Einschränkung ist die maximale Beschleunigung von 3G aufgrund limitierter Anzahl Kanäle, wie üblich in Verbrauchergeräten." & vbLf &
                               "Das ""COCOM Limit"" ist sowieso 4G." & vbLf &
                               "Andere COCOM Limits: 515m/s in Höhen über 18.000m :)" & vbLf & vbLf &
                               "GPS ist genauer, verlässlicher, weniger trickhaft im Setup, keine Kalibrierung erforderlich, - solange nicht 3G überschritten werden."
                End If
                MBhandling()
            ' Starting from &H0000 the result is &H3000. Selecting GPS adds nothing to
            ' confblock(3) in this method, so bits 14 and 15 stay 0 here.
            Case "P0-5+GPS" '55 m/s; 200 kmh; 123 mph
                Pitot = pitot15
                GPS = 99
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 3 '3 = GPS-pitot
                If language = "EN" Then
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 for airspeed (older one):" & vbLf &
                               "   === Vs = 5.0 volts from an external LDO (linear voltage regulator) ===" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5010DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage. We use an external LDO for that." & vbLf &
                               "You need to set the jumper for activation of the voltage divider on the sensor PCB!" & vbLf &
                               "The maximum measurable speed is about 460 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" for groundspeed:" & vbLf &
                               "The device determines the ""3D speed"" by additional use of the altitude change rate (barometric pressure sensor)." & vbLf &
                               "Only effective restriction is the maximum acceleration of 3G due to a limited number of channels as usual in consumer devices." & vbLf &
                               "The ""COCOM limit"" is anyway 4G." & vbLf &
                               "Other COCOM limits: 515m/s at altitudes above 18,000m :)" & vbLf & vbLf &
                               "GPS is more accurate, more reliable, less tricky in setup, no calibration required, - as long as you do not exceed 3G."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2560 für Luftgeschwindigkeit (älterer):" & vbLf &
                               "   === Vs = 5,0V von externem LDO (linearer Spannungsregler) ===" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5010DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen. Wir verwenden einen externen LDO dafür." & vbLf &
                               "Sie müssen die Brücke auf der Platine setzen, um den Spannungsteiler zu aktivieren!" & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 460 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" für Bodengeschwindigkeit:" & vbLf &
                               "Das Gerät bestimmt die ""3D-Geschwindigkeit"" durch zusätzliches Nutzen der Höhenänderungsrate (barometrischer Drucksensor)." & vbLf &
                               "Einzig wirksame Einschränkung ist die maximale Beschleunigung von 3G aufgrund limitierter Anzahl Kanäle, wie üblich in Verbrauchergeräten." & vbLf &
                               "Das ""COCOM Limit"" ist sowieso 4G." & vbLf &
                               "Andere COCOM Limits: 515m/s in Höhen über 18.000m :)" & vbLf & vbLf &
                               "GPS ist genauer, verlässlicher, weniger trickhaft im Setup, keine Kalibrierung erforderlich, - solange nicht 3G überschritten werden."
                End If
                MBhandling()
            ' Starting from &HFFFF, this entry gives &HCFFB + &H1004 = &HDFFF and keeps it because
            ' GPS is nonzero. Pitot1 alone would go on to &H1FFF.
            Case "P1+GPS" '39 m/s; 140 kmh; 87 mph
                Pitot = pitot2
                ' Because GPS is nonzero, SPEEDactive below comes out True whatever Pitot holds.
                GPS = 99
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 3 '3 = GPS-pitot
                If language = "EN" Then
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 for airspeed (new one):" & vbLf &
                               "   === Vs ~= 2.9 volts" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5050DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage to the sensor than about 2.9V only." & vbLf &
                               "Therefore the measuring range undergoes an additional limition." & vbLf &
                               "The maximum measurable speed is about 800 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" for groundspeed:" & vbLf &
                               "The device determines the ""3D speed"" by additional use of the altitude change rate (barometric pressure sensor)." & vbLf &
                               "Only effective restriction is the maximum acceleration of 3G due to a limited number of channels as usual in consumer devices." & vbLf &
                               "The ""COCOM limit"" is anyway 4G." & vbLf &
                               "Other COCOM limits: 515m/s at altitudes above 18,000m :)" & vbLf & vbLf &
                               "GPS is more accurate, more reliable, less tricky in setup, no calibration required, - as long as you do not exceed 3G."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 für Luftgeschwindigkeit (neuer):" & vbLf &
                               "   === Vs ~= 2,9V" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5050DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen, nur mit etwa 2,9V." & vbLf &
                               "Deshalb erfährt der Meßbereich eine extra Beschränkung." & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 800 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" für Bodengeschwindigkeit:" & vbLf &
                               "Das Gerät bestimmt die ""3D-Geschwindigkeit"" durch zusätzliches Nutzen der Höhenänderungsrate (barometrischer Drucksensor)." & vbLf &
                               "Einzig wirksame Einschränkung ist die maximale Beschleunigung von 3G aufgrund limitierter Anzahl Kanäle, wie üblich in Verbrauchergeräten." & vbLf &
                               "Das ""COCOM Limit"" ist sowieso 4G." & vbLf &
                               "Andere COCOM Limits: 515m/s in Höhen über 18.000m :)" & vbLf & vbLf &
                               "GPS ist genauer, verlässlicher, weniger trickhaft im Setup, keine Kalibrierung erforderlich, - solange nicht 3G überschritten werden."
                End If
                MBhandling()
            ' Starting from &H4000, the mask keeps bit 14, pitot23 adds &H2004 for &H6004, and
            ' that value is stored unchanged.
            Case "P1-3+GPS" '78 m/s; 280 kmh; 174 mph
                Pitot = pitot23
                GPS = 99
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 3 '3 = GPS-pitot
                If language = "EN" Then
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 for airspeed (new one):" & vbLf &
                               "   === Vs = 3.15 volts from port 4 middle pin ===" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5050DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage to the sensor but 3.3 V from port 4(3.15 V in reality)." & vbLf &
                               "Therefore the measuring range undergoes an additional limition." & vbLf &
                               "The maximum measurable speed is about 840 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" for groundspeed:" & vbLf &
                               "The device determines the ""3D speed"" by additional use of the altitude change rate (barometric pressure sensor)." & vbLf &
                               "Only effective restriction is the maximum acceleration of 3G due to a limited number of channels as usual in consumer devices." & vbLf &
                               "The ""COCOM limit"" is anyway 4G." & vbLf &
                               "Other COCOM limits: 515m/s at altitudes above 18,000m :)" & vbLf & vbLf &
                               "GPS is more accurate, more reliable, less tricky in setup, no calibration required, - as long as you do not exceed 3G."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 für Luftgeschwindigkeit (neuer):" & vbLf &
                               "   === Vs = 3,15V von Port 4 mittlerer Pin ===" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5050DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen, , aber mit 3,3V von Port 4 (3,15V in Realität)." & vbLf &
                               "Deshalb erfährt der Meßbereich eine extra Beschränkung." & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 840 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" für Bodengeschwindigkeit:" & vbLf &
                               "Das Gerät bestimmt die ""3D-Geschwindigkeit"" durch zusätzliches Nutzen der Höhenänderungsrate (barometrischer Drucksensor)." & vbLf &
                               "Einzig wirksame Einschränkung ist die maximale Beschleunigung von 3G aufgrund limitierter Anzahl Kanäle, wie üblich in Verbrauchergeräten." & vbLf &
                               "Das ""COCOM Limit"" ist sowieso 4G." & vbLf &
                               "Andere COCOM Limits: 515m/s in Höhen über 18.000m :)" & vbLf & vbLf &
                               "GPS ist genauer, verlässlicher, weniger trickhaft im Setup, keine Kalibrierung erforderlich, - solange nicht 3G überschritten werden."
                End If
                MBhandling()
            ' Starting from &H8000, the mask keeps bit 15 and pitot25 adds &H3004, which gives
            ' &HB004.
            Case "P1-5+GPS" '111 m/s; 400 kmh; 250 mph
                Pitot = pitot25
                GPS = 99
                GBPitotCal.Visible = True
                GBspeedalarms.Visible = True
                oldSCconf = 3 '3 = GPS-pitot
                If language = "EN" Then
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 for airspeed (new one):" & vbLf &
                               "   === Vs = 5.0 volts from an external LDO (linear voltage regulator) ===" & vbLf &
                               "This is a differential pressure sensor behind a Prandtl probe." & vbLf &
                               "The sensor itself has a temperature compensation but it (and S32 as well) does not measure the air temperature." & vbLf &
                               "Air temperature affects air density, thus the speed result." & vbLf &
                               "Specifications of the pressure sensor (NXP MPX5050DP) are for a supply voltage of 5 volts." & vbLf &
                               "S32 cannot provide this voltage. We use an external LDO for that." & vbLf &
                               "You need to set the jumper for activation of the voltage divider on the sensor PCB!" & vbLf &
                               "The maximum measurable speed is about 1030 kph." & vbLf & vbLf &
                               " >>> Use ""GPS+pitot"" to calibrate the pitot using GPS." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" for groundspeed:" & vbLf &
                               "The device determines the ""3D speed"" by additional use of the altitude change rate (barometric pressure sensor)." & vbLf &
                               "Only effective restriction is the maximum acceleration of 3G due to a limited number of channels as usual in consumer devices." & vbLf &
                               "The ""COCOM limit"" is anyway 4G." & vbLf &
                               "Other COCOM limits: 515m/s at altitudes above 18,000m :)" & vbLf & vbLf &
                               "GPS is more accurate, more reliable, less tricky in setup, no calibration required, - as long as you do not exceed 3G."
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) #2565 für Luftgeschwindigkeit (neuer):" & vbLf &
                               "   === Vs = 5,0V von externem LDO (linearer Spannungsregler) ===" & vbLf &
                               "Das ist ein Differenzdrucksensor hinter einer Prandtl Sonde." & vbLf &
                               "Der Sensor selbst hat eine Temperaturkompensation, aber er (wie auch S32 nicht) misst nicht die Lufttemperatur." & vbLf &
                               "Lufttemperatur beeinflußt Luftdichte, somit das Geschwindigkeitsergebnis." & vbLf &
                               "Spezifikationen des Drucksensors (NXP MPX5050DP) sind für 5V Betriebsspannung." & vbLf &
                               "S32 kann den Sensor mit dieser Spannung nicht versorgen. Wir verwenden einen externen LDO dafür." & vbLf &
                               "Sie müssen die Brücke auf der Platine setzen, um den Spannungsteiler zu aktivieren!" & vbLf &
                               "Die maximal meßbare Geschwindigkeit beträgt etwa 1030 km/h." & vbLf & vbLf &
                               " >>> Verwenden Sie ""GPS+pitot"", um den Pitot anhand des GPS zu kalibrieren." & vbLf & "      " & _
                               "-----------------------------------------------------------------------------" & vbLf &
                               "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" für Bodengeschwindigkeit:" & vbLf &
                               "Das Gerät bestimmt die ""3D-Geschwindigkeit"" durch zusätzliches Nutzen der Höhenänderungsrate (barometrischer Drucksensor)." & vbLf &
                               "Einzig wirksame Einschränkung ist die maximale Beschleunigung von 3G aufgrund limitierter Anzahl Kanäle, wie üblich in Verbrauchergeräten." & vbLf &
                               "Das ""COCOM Limit"" ist sowieso 4G." & vbLf &
                               "Andere COCOM Limits: 515m/s in Höhen über 18.000m :)" & vbLf & vbLf &
                               "GPS ist genauer, verlässlicher, weniger trickhaft im Setup, keine Kalibrierung erforderlich, - solange nicht 3G überschritten werden."
                End If
                MBhandling()
            ' GPS-only keeps the speed alarms but hides the pitot calibration group, since no
            ' pitot is selected.
            Case "GPS"
                ' With Pitot at 0, the Select on Pitot further down takes its Case Else, so bits
                ' 12, 13 and 2 end up cleared.
                Pitot = 0
                ' With Pitot at 0 and GPS at 99, starting from &HF004 the mask leaves &HC000, Case
                ' Else writes it unchanged, and the GPS test skips the clearing, so only bits 14
                ' and 15 remain.
                GPS = 99
                ' Hiding the calibration group here is what removes it again when the user
                ' switches from a pitot entry to GPS.
                GBPitotCal.Visible = False
                ' Under useNAZA the text "GPS" is neither "none" nor empty, so this True stands.
                ' With ESCtype 11, Label90, MinSpeedSelect and Label94 are also shown.
                GBspeedalarms.Visible = True
                ' The value 2 is the GPS-only value, the second of the two parts that add up to 3
                ' in the combined entries.
                oldSCconf = 2 '2 = GPS
                If language = "EN" Then
                    ' The GPS-only text stops before the comparison line that ends the combined
                    ' texts.
                    extMBstr = "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" for groundspeed:" & vbLf &
                               "The device determines the ""3D speed"" by additional use of the altitude change rate (barometric pressure sensor)." & vbLf &
                               "Only effective restriction is the maximum acceleration of 3G due to a limited number of channels as usual in consumer devices." & vbLf &
                               "The ""COCOM limit"" is anyway 4G." & vbLf &
                               "Other COCOM limits: 515m/s at altitudes above 18,000m :)"
                Else
                    extMBstr = "SM Modellbau (Klaus Brenner) ""GPS-Logger"", ""GPS-Logger 2"" für Bodengeschwindigkeit:" & vbLf &
                               "Das Gerät bestimmt die ""3D-Geschwindigkeit"" durch zusätzliches Nutzen der Höhenänderungsrate (barometrischer Drucksensor)." & vbLf &
                               "Einzig wirksame Einschränkung ist die maximale Beschleunigung von 3G aufgrund limitierter Anzahl Kanäle, wie üblich in Verbrauchergeräten." & vbLf &
                               "Das ""COCOM Limit"" ist sowieso 4G." & vbLf &
                               "Andere COCOM Limits: 515m/s in Höhen über 18.000m :)"
                End If
                ' This call runs even though no pitot is in use. Every entry with a speed source
                ' reaches MBhandling, and only "none" and Case Else skip it.
                MBhandling()
            ' The "none" and Case Else branches do not assign extMBstr and do not call MBhandling,
            ' so extMBstr keeps whatever text the previous selection left in it.
            Case "none"
                ' With Pitot and GPS both 0, SPEEDactive below becomes False. Starting from
                ' &HF004, the mask gives &HC000, Case Else keeps it, and the GPS = 0 step clears
                ' bits 14 and 15, leaving &H0000.
                Pitot = 0
                GPS = 0
                ' Both groups are hidden here, while the "GPS" entry keeps the alarm group.
                GBPitotCal.Visible = False
                ' With useNAZA and ESCtype 11, the NAZA block sets GBspeedalarms back to True for
                ' this same text. This False therefore holds only outside that combination.
                GBspeedalarms.Visible = False
                ' The value 0 marks no source, neither the pitot value 1 nor the GPS value 2.
                oldSCconf = 0 '0 = nothing
            ' This also catches an empty selection and any entry text not listed above, and treats
            ' it exactly like "none".
            Case Else
                ' These assignments match the "none" branch one for one, so an edit to either
                ' branch has to be made in both to keep them equal.
                Pitot = 0
                GPS = 0
                ' The NAZA block tests the text, not Pitot or GPS. An unlisted non-empty text
                ' therefore hides GBspeedalarms here, and with ESCtype 11 it is not shown again.
                ' Label90, MinSpeedSelect and Label94 are then shown, as for a real sensor.
                GBPitotCal.Visible = False
                GBspeedalarms.Visible = False
                oldSCconf = 0 '0 = nothing
        End Select

        ' This block runs after the Select, so it overrides the GBspeedalarms visibility just set
        ' there. Moving it above the Select would let the per-sensor settings win instead.
        If useNAZA Then
            ' With ESCtype 11, NAZAsetup is shown in place of JETIEXconf.
            If ESCtype = 11 Then
                ' This method only ever sets JETIEXconf invisible and never sets it visible again,
                ' so a later change of ESCtype away from 11 does not bring it back here.
                JETIEXconf.Visible = False
                ' NAZAsetup is shown on each call that reaches this branch, whatever the speed
                ' entry. When useNAZA is False the whole block is skipped, and NAZAsetup,
                ' JETIEXconf, Label90, MinSpeedSelect and Label94 keep the visibility they had.
                NAZAsetup.Visible = True
                ' An empty selection is treated like "none" here, matching what Case Else did
                ' above.
                If SpeedSensor.Text = "none" Or SpeedSensor.Text = "" Then
                    ' This makes the alarm group visible even though the "none" branch just hid
                    ' it. Only the min-speed label and selector inside the NAZA setup stay hidden.
                    GBspeedalarms.Visible = True
                    ' Label90, MinSpeedSelect and Label94 are set together in each of the three
                    ' places in this block, so within this method they share one visibility state.
                    Label90.Visible = False
                    MinSpeedSelect.Visible = False
                    Label94.Visible = False
                Else
                    ' With a speed source selected, the min-speed label and selector are shown
                    ' again. This undoes an earlier hide from a "none" selection.
                    Label90.Visible = True
                    MinSpeedSelect.Visible = True
                    Label94.Visible = True
                End If
            Else
                ' For any ESCtype other than 11, the NAZA setup is hidden. The labels change only
                ' when no speed source is selected. Otherwise they keep the visibility they had
                ' before.
                NAZAsetup.Visible = False
                ' VB's Or evaluates both comparisons, unlike OrElse. Both sides are plain property
                ' reads here, so the result is the same, and the same holds for the identical test
                ' in the ESCtype 11 branch.
                If SpeedSensor.Text = "none" Or SpeedSensor.Text = "" Then
                    ' This repeats the hide from the "none" branch. At the same time it shows the
                    ' min-speed label and selector, the opposite of the ESCtype 11 branch.
                    GBspeedalarms.Visible = False
                    ' In this branch the labels become visible when no source is chosen and are
                    ' left alone when one is. After a later pitot entry they therefore still show.
                    Label90.Visible = True
                    MinSpeedSelect.Visible = True
                    Label94.Visible = True
                End If
            End If
        End If

        ' SPEEDactive is true when either source is selected, and true for the combined modes as
        ' well.
        If Pitot <> 0 Or GPS <> 0 Then
            ' SPEEDactive depends on Pitot and GPS only. "GPS" gives 0 and 99, so True. "none" and
            ' Case Else give 0 and 0, so False. It is set after MBhandling has already run.
            SPEEDactive = True
        Else : SPEEDactive = False
        End If

        ' &HCFFB clears bits 12, 13 and 2 and keeps every other bit. For example, &HFFFF becomes
        ' &HCFFB. Clearing first is what lets the additions below behave like a bitwise Or.
        ' Without the mask, a stored &H3000 plus &H1000 would carry into bit 14 and give &H4000.
        oldGBC0conf = confblock(3) And &HCFFB

        ' Bits 12 and 13 hold 1, 2 or 3. In the help texts these go with the about 2.9 V supply,
        ' the 3.15 V port 4 supply and the 5.0 V external supply. Bit 2 is set only for the P1
        ' sensors.
        Select Case Pitot
            ' Each Case compares against the same constants assigned in the Select above. If two
            ' of them held equal values, the first matching Case in this order would decide the
            ' bits.
            Case pitot1
                ' For example, confblock(3) = &HFFFF with P0 gives &HCFFB + &H1000 = &HDFFB.
                confblock(3) = oldGBC0conf + &H1000
            ' pitot13 sets bit 13 alone. Starting from &H0000, the result is &H2000.
            Case pitot13
                confblock(3) = oldGBC0conf + &H2000
            ' pitot15 sets bits 12 and 13 together, which is &H3000. Starting from &H1004, the
            ' mask yields &H0000 and the result is &H3000, so bit 2 is dropped.
            Case pitot15
                confblock(3) = oldGBC0conf + &H3000
            Case pitot2
                ' For example, confblock(3) = &HFFFF with P1-3 gives &HCFFB + &H2004 = &HEFFF. The
                ' extra 4 is bit 2, which marks the P1 family.
                confblock(3) = oldGBC0conf + &H1004
            ' &H2004 is bit 13 plus bit 2, the P1 counterpart of the &H2000 written for pitot13.
            Case pitot23
                confblock(3) = oldGBC0conf + &H2004
            ' Starting from &HCFFB, this addition reaches &HFFFF, the top of the 16-bit range,
            ' without carrying past it.
            Case pitot25
                confblock(3) = oldGBC0conf + &H3004
            ' Any Pitot value not listed leaves bits 12, 13 and 2 cleared, so switching from a
            ' pitot to GPS or "none" removes the old pitot setting.
            Case Else
                ' Starting from &H3004 with "none" or GPS, the mask gives &H0000 and that value is
                ' written as it is.
                confblock(3) = oldGBC0conf
        End Select

        ' Bits 14 and 15 are cleared only when no GPS is selected. With GPS selected, this method
        ' leaves them exactly as they were and does not set them.
        If GPS = 0 Then
            ' The mask is applied to the value just written, so the pitot bits set above survive.
            ' For example, P1-3 alone turns &HEFFF into &H2FFF, while P1-3+GPS keeps &HEFFF.
            oldGBC0conf = confblock(3) And &H3FFF
            ' Together the two masks clear bits 2, 12, 13, 14 and 15 before the pitot bits are put
            ' back. With "none" starting from &HFFFF, And &HCFFB gives &HCFFB, Case Else keeps it,
            ' and And &H3FFF gives &H0FFB, so every other bit is preserved.
            confblock(3) = oldGBC0conf
        End If

        ' CheckPins runs last. By then Pitot, GPS, SPEEDactive and confblock(3) all hold the new
        ' selection.
        CheckPins()
    End Sub

End Class
