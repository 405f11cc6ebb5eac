' GetConfig turns the configuration words in confblock into form state. It decodes bit fields and
' bytes into module-level flags and values, and into control text, colours, visibility and numeric
' values. Some out-of-range words are replaced with defaults and written back into confblock.
' Sections that depend on each other run in a set order: the confblock(122) flags come before the
' telemetry names, C200 comes before the ESC type, the CVS flags come before the voltage relabels,
' and the useNAZA override comes near the end. At the end it runs the update checks and then
' either calls reload again while DoAgain is positive or commits the Bv4A result and calls
' CheckPins.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class frmUSB
    Inherits Form


    ''' <summary>
    ''' Reads only confblock and form-level flags such as FromReload, WildMix, useNAZA, language,
    ''' CVSandBIDtest, IPonly and DoAgain. Its writes feed other handlers through shared fields, so
    ''' confblock must already hold a full block when this runs.
    ''' </summary>
    Private Sub GetConfig()

        ' FromReload is cleared first, so the double click below happens once per reload. When
        ' WildMix is set, Bwildmix raises its Click handler twice in a row.
        If FromReload Then
            FromReload = False
            If WildMix Then
                Bwildmix.PerformClick()
                Bwildmix.PerformClick()
            End If
        End If
        ' Set before any decoding, so the flag is true even for a pass that later calls reload.
        getconfigEverCalled = True

        'VVVVVVVVVVVVVVVVV version from GUI cfg block 0 VVVVVVVVVVVVVVVVV
        JLogfwversion_major = confblock(0) >> 8
        ' Word 0 packs the firmware version as major in the high byte and minor in the low byte.
        ' For example, 0x0213 gives major 2 and minor 19, shown as "2.19".
        JLogfwversion_minor = confblock(0) And &HFF
        FWversion = JLogfwversion_major.ToString + "." + JLogfwversion_minor.ToString

        'display S32 firmware version
        If JLogfwversion_major > &HFF Or JLogfwversion_minor > &HFF Then
            ' A component above 255 shows dashes on both controls instead of the version string;
            ' FWversion itself still holds the numeric text.
            flashedFW.Text = "-----"
            APPversionButton.Text = "-----"
        Else
            flashedFW.Text = FWversion
            APPversionButton.Text = FWversion
        End If

        flashedFW.Enabled = True
        ' The available-firmware label is reset to dashes on every pass; the update checks at the
        ' end of this method run after it.
        availableFW.Text = "-----"

        'wildmix button
        If (confblock(122) And &H1) Then
            ' Bit 0 of confblock(122) can only switch wildmix on by clicking when WildMix is off.
            ' A clear bit never clicks, so an already active WildMix stays on.
            If WildMix = False Then Bwildmix.PerformClick()
        End If


        'VVVVVVVVVVVVVV  confblock(120),confblock(121) => R2SN & R2SNbutton VVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        R2SN = confblock(120) * 65536 + confblock(121)
        ' confblock(120) is the high part and confblock(121) the low part. "X6" formats as at
        ' least six uppercase hex digits. For example, 0x0001 and 0x2345 give R2SN 0x12345, shown
        ' as "R2012345".
        R2SNbutton.Text = "R2" + R2SN.ToString("X6")

        'VVVVVVVVVVVVVVVVVV  confblock(119) => S32hwVersionStr & HWversionButton  VVVVVVVVVVVVVVVVVV
        S32hwVersion = confblock(119) And 3
        ' Only bits 0-1 of confblock(119) are used here, and the mapping runs backwards: 3 shows
        ' the lowest string and 0 the highest.
        Select Case S32hwVersion
            Case 3
                S32hwVersionStr = "3.0.4"
            Case 2
                S32hwVersionStr = "3.0.5"
            Case 1
                S32hwVersionStr = "3.0.6"
            Case 0
                S32hwVersionStr = "3.0.7"
        End Select
        HWversionButton.Text = S32hwVersionStr
        Dim k As UInt16

        'VVVVVVVVVVVVV  confblock(119) => BLversionStr & BLversionButton  VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        k = confblock(119) And 65532
        ' k drops bits 0-1, which are the hardware code used above. Bits 2-7 shifted right by 2
        ' form the first number, and the high byte forms the second. For example, 0x0309 gives
        ' hardware code 1 and k = 0x0308, so the text is "2.3".
        BLversionStr = ((k And &HFF) >> 2).ToString + "." + ((k And &HFF00) >> 8).ToString
        BLversionButton.Text = BLversionStr

        'VVVVVVVVVVVVVVVVVVVVVVV confblock(5) => Mpoles  VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        Mpoles = confblock(5)
        ' The pole count is forced to an even value from 2 to 64: zero becomes 2, while anything
        ' above 64 or odd falls back to 6.
        If Mpoles = 0 Then Mpoles = 2
        If Mpoles > 64 Then Mpoles = 6
        ' Int(x / 2) * 2 rounds down to even, so for an odd count it is smaller. For example, 7
        ' gives Int(3.5) * 2 = 6, which is less than 7, so Mpoles becomes 6.
        If Int(Mpoles / 2) * 2 < Mpoles Then Mpoles = 6
        Poles.Text = Mpoles.ToString
        PoleDis.Text = Mpoles.ToString


        'VVVVVVVVVVVVVVVVVVVV confblock(6),confblock(7) => ratio  VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        ratiotype = confblock(6)
        ' Raw copies of confblock(6) and confblock(7) are kept because ratiotype and ratio are
        ' overwritten in the numeric branch below.
        Dim Xratiotype As UInt16
        Xratiotype = ratiotype
        ratio = confblock(7)
        Dim Xratio As UInt16
        Xratio = ratio
        'ratiotype (0-gear , 1-number)
        If ratiotype < 2 Then 'combobox gear
            ' Types 0 and 1 show RatioNumerical and set usegear; 2 and above show RatioByGear and
            ' clear usegear.
            RatioByGear.Visible = False
            RatioNumerical.Visible = True
            usegear = True
        Else 'numerical
            RatioByGear.Visible = True
            RatioNumerical.Visible = False
            usegear = False
        End If

        '***************  creating gear string from confblock information *************************
        'pinion
        Dim gearp As UInt16 = confblock(8) And &HFF
        ' Pinion and main gear come from the low bytes of confblock(8) and confblock(9). Zero
        ' becomes 1, the pinion is capped at 30, and the main gear is raised to at least the
        ' pinion, so the ratio is never below 1.
        If gearp = 0 Then gearp = 1
        Dim gearm As UInt16 = confblock(9) And &HFF
        If gearm = 0 Then gearm = 1
        If gearp > 30 Then gearp = 30
        If gearp > gearm Then gearm = gearp
        'by main gear (on pinion =1)
        Dim gearw As Integer = confblock(9) >> 8
        ' CInt rounds to nearest, so when that rounds up the tens digit is decremented to get a
        ' floor. For example, high byte 47 gives 4.7, CInt 5, and 50 > 47, so the digits are 4 and
        ' 7.
        Dim gearh As Integer = CInt(gearw / 10)
        If 10 * gearh > gearw Then gearh = gearh - 1
        Dim gearp2 As Integer = gearw - 10 * gearh
        ' A high byte above 99 gives a digit above 9, which is replaced by 0 rather than clamped.
        If gearh > 9 Then gearh = 0
        If gearp2 > 9 Then gearp2 = 0
        Maingear.Value = gearm
        Pinion.Value = gearp
        hzr01val = gearh
        hzr001val = gearp2
        HZR01.Value = hzr01val
        HZR001.Value = hzr001val

        '*************** new ratio setup ************************
        'ratio
        If Xratiotype > 1 Then 'then it is a number
            'adapt to new that ratiotype can select freely
            ratiotype = Xratio 'the real ratiotype
            ' For numeric ratio types both ratiotype and ratio take the raw confblock(7) word,
            ' whose low byte is the integer part and whose high byte holds two decimal digits.
            ratio = Xratio 'this value determines other screens - must be the real ratio
            ' The integer part is clamped to 1..50 before it feeds R1.
            ratio0 = ratio And 255
            If ratio0 < 1 Then ratio0 = 1
            If ratio0 > 50 Then ratio0 = 50
            ' The high byte is split with the same floor technique as the gear digits. For
            ' example, 0x2F03 gives R1 = 3, R01 = 4 and R001 = 7.
            ratio1 = ratio >> 8
            'by main gear (on pinion =1)
            r1v = ratio0
            gearw = ratio1
            gearh = CInt(gearw / 10)
            If 10 * gearh > gearw Then gearh = gearh - 1
            gearp2 = gearw - 10 * gearh
            If gearh > 9 Then gearh = 0
            If gearp2 > 9 Then gearp2 = 0
            r01v = gearh
            r001v = gearp2
            R1.Value = r1v
            R01.Value = r01v
            R001.Value = r001v
        End If

        'VVVVVVVVVVVVVVVV  confblock(11) => Lstop & LS & ERA & eRPMaffecting  VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        'also confblock(92)
        LogStop = confblock(11) And &H1
        ' Bit 0 of confblock(11) sets Lstop and bit 1 sets ERA. Each flag is paired with a green
        ' or gray button colour so that the control shows the stored state.
        If LogStop Then
            Lstop = True
            LS.BackColor = Color.LawnGreen
        Else
            Lstop = False
            LS.BackColor = Color.LightGray
        End If
        If (confblock(11) And &H2) Then
            ERA = True
            eRPMaffecting.BackColor = Color.LawnGreen
        Else
            ERA = False
            eRPMaffecting.BackColor = Color.LightGray
        End If
        ' The log reset flag lives in a different word, bit 0 of confblock(92).
        If (confblock(92) And &H1) Then
            LogReset = True
            Lreset.BackColor = Color.LawnGreen
        Else
            LogReset = False
            Lreset.BackColor = Color.LightGray
        End If

        'VVVVVVVVVVVVVVVVVVVV confblock(56) => hottESC & hottGAM & hottEAM & hottVARIO & hottGPS VVVVVVVVVVVVVVVV
        TELmodifier = confblock(56)
        ' Bits 0-4 of confblock(56) each enable one of the five sensor flags, in the order ESC,
        ' GAM, EAM, VARIO, GPS.
        hottsens = TELmodifier And &H1F
        ' All five flags and buttons are reset first, so a clear bit leaves its button gray
        ' instead of keeping the state from an earlier pass.
        hESC = False : hottESC.BackColor = Color.LightGray
        hGAM = False : hottGAM.BackColor = Color.LightGray
        hEAM = False : hottEAM.BackColor = Color.LightGray
        hVARIO = False : hottVARIO.BackColor = Color.LightGray
        hGPS = False : hottGPS.BackColor = Color.LightGray
        If hottsens And 1 Then hESC = True : hottESC.BackColor = Color.LawnGreen
        If hottsens And 2 Then hGAM = True : hottGAM.BackColor = Color.LawnGreen
        If hottsens And 4 Then hEAM = True : hottEAM.BackColor = Color.LawnGreen
        If hottsens And &H8 Then hVARIO = True : hottVARIO.BackColor = Color.LawnGreen
        If hottsens And &H10 Then hGPS = True : hottGPS.BackColor = Color.LawnGreen


        '***************** JETI EX modifier vario *********************************
        jEXvar = (TELmodifier >> 6) And &HFF
        ' Bits 6 and up of confblock(56) carry the variant number; anything outside 0..3 is shown
        ' as 0.
        If jEXvar < 0 Or jEXvar > 3 Then jEXvar = 0
        JeConf = jEXvar.ToString
        JETIEXconf.Text = JeConf


        'ESCtype   confblock(12)
        ESCtype = confblock(12) >> 8
        ' The high byte is the ESC type and the low byte the telemetry type; both drive the Select
        ' blocks below, and TELtype also gates the display-box and useNAZA branches.
        TELtype = confblock(12) And 255

        ' These confblock(122) bits (2 JEXbus, 3 Diag, 4 MSBv1, 5 usePT1000, 6 SkyT) must be read
        ' before the telemetry Select, whose names depend on them.
        If confblock(122) And &H4 Then
            JEXbus = True
        Else
            JEXbus = False
        End If

        If confblock(122) And &H8 Then
            Diag = True
            DIAGbutton.BackColor = Color.LawnGreen
        Else
            Diag = False
            DIAGbutton.BackColor = diagbackcolor
        End If

        If confblock(122) And &H10 Then
            MSBv1 = True
        Else
            MSBv1 = False
        End If

        ' usePT1000 also changes the temperature type text and the T1 limit range further down.
        If confblock(122) And &H20 Then
            usePT1000 = True
        Else
            usePT1000 = False
        End If

        If confblock(122) And &H40 Then
            SkyT = True
        Else
            SkyT = False
        End If
        '**************************************************************************************
        'Multiplex.Telemetry.                =1
        'JETI.jetibox+EX                     =2
        'JETI.EXbus                          =2
        'Graupner.SJ.HoTTv4                  =3
        'Futaba.S.Bus2                       =4
        'Spektrum.X-Bus                      =5
        'SPEKTRUM.SRXL                       =14
        'Hitec.Telemetry                     =6
        'JR.DMSS                             =7
        'FrSky.S.Port                        =8
        'OpenFormat.Livestream               =9

        Select Case TELtype
            ' The telemetry names are chosen from TELtype; 0 and any unlisted code show "none".
            ' Types 1 and 2 choose between variants using MSBv1, JEXbus and SkyT.
            Case 1
                If MSBv1 = False Then Telemetry.Text = "Multiplex MSBv2" Else Telemetry.Text = "Multiplex MSBv1"
            Case 2
                If JEXbus = False Then
                    If SkyT = False Then Telemetry.Text = "JETI jetibox+EX telemetry" Else Telemetry.Text = "JETI EX (skytractor)"
                Else
                    If SkyT = False Then Telemetry.Text = "JETI EXbus" Else Telemetry.Text = "JETI EXbus (skytractor)"
                End If
            Case 3
                Telemetry.Text = "Graupner/SJ HoTTv4"
            Case 4
                Telemetry.Text = "Futaba S.Bus2"
            Case 5
                Telemetry.Text = "SPEKTRUM X-Bus"
            Case 14
                Telemetry.Text = "SPEKTRUM SRXL"
                ' Bits 0-1 of confblock(117) are masked off; bit 2 decides whether the SRXLrrx
                ' button is green and the sysmode box is shown.
                Dim XconfPgStatusX As UShort = confblock(117) And &HFFFC
                If XconfPgStatusX And &H4 Then
                    SRXLrrx = True
                    SRXLrrxButton.BackColor = Color.LawnGreen
                    SRXLrrxSysmode.Visible = True
                Else
                    SRXLrrx = False
                    SRXLrrxButton.BackColor = diagbackcolor
                    SRXLrrxSysmode.Visible = False
                End If
                ' Bits 4-5 pick the sysmode text. The value 0x30 has no case, so the box keeps
                ' whatever text it had.
                Select Case XconfPgStatusX And &H30
                    Case &H0
                        SRXLrrxSysmode.Text = "2048 DSM2"
                    Case &H10
                        SRXLrrxSysmode.Text = "2048 DSMS"
                    Case &H20
                        SRXLrrxSysmode.Text = "2048 DSMX"
                End Select
            Case 6
                Telemetry.Text = "HiTec"
            Case 7
                Telemetry.Text = "JR DMSS"
            Case 8
                Telemetry.Text = "FrSky S.Port"
            Case 9
                Telemetry.Text = "OpenFormat Livestream"
            Case 10
                Telemetry.Text = "SM Unidisplay"
            Case 0
                Telemetry.Text = "none"
            Case Else
                Telemetry.Text = "none"
        End Select

        'Display
        BOX = confblock(23) And &HFF
        ' The display box code is the low byte of confblock(23); unknown codes show "none".
        Select Case BOX
            Case 10
                Displaybox.Text = "SM Unidisplay"
            Case 2
                Displaybox.Text = "JETIbox"
            Case 3
                Displaybox.Text = "HoTT SmartBox"
                ' Box code 3 forces all five sensor flags on, overriding the bits decoded from
                ' confblock(56). It stores them through SaveHoTTsense and locks the buttons, with
                ' GAM drawn lighter and relabelled.
                hESC = True : hGAM = True : hEAM = True : hVARIO = True : hGPS = True
                SaveHoTTsense()
                hottESC.BackColor = Color.DarkGreen : hottESC.Enabled = False
                hottGAM.BackColor = Color.LawnGreen : hottGAM.Text = "GAMm" : hottGAM.Enabled = False
                hottEAM.BackColor = Color.DarkGreen : hottEAM.Enabled = False
                hottVARIO.BackColor = Color.DarkGreen : hottVARIO.Enabled = False
                hottGPS.BackColor = Color.DarkGreen : hottGPS.Enabled = False
                ' With telemetry type 4 the five locked sensor buttons are hidden; with any other
                ' type they stay visible.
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
            Case 0
                Displaybox.Text = "none"
            Case Else
                Displaybox.Text = "none"
        End Select

        ' Bits 8 and 9 of confblock(23) give BIDena and BOC; BIDena may still be cleared by the
        ' CVS check further down.
        If (confblock(23) And &H100) <> 0 Then
            BIDena = True
        Else
            BIDena = False
        End If

        If (confblock(23) And &H200) <> 0 Then
            BOC = True
        Else
            BOC = False
        End If

        'VVVVVVVVVVVVVVVV  confblock(24)   VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        'Pitot calibration
        Dim z As UInt16
        ' Bits 0-14 hold the calibration magnitude, and any value over 100 is treated as 0. Bit 15
        ' makes it negative; for example, 0x8005 shows -5 and sets PCAL to 0x8005.
        z = confblock(24) And &H7FFF
        If z > 100 Then z = 0
        If (confblock(24) And &H8000) Then
            Dim zs As Int16
            zs = z
            zs = zs * -1
            PitotCalibrator.Value = zs
            PCAL = z + &H8000
        Else
            PitotCalibrator.Value = z
        End If

        Dim LM1 As UInt16
        Dim LM2 As UInt16

        ' confblock(112) and confblock(113) are the lower and upper rpm limits.
        LM1 = confblock(112)
        LM2 = confblock(113)
        ' A lower limit that is not below a nonzero upper limit, or is above 654, is reset to 0.
        ' For example, 300 with 200 gives 0. The fix is written back into confblock.
        If (LM1 >= LM2 And LM2 > 0) Or LM1 > 654 Then
            LM1 = 0
            confblock(112) = 0
        End If
        If LM2 > 655 Then
            LM2 = 655
            confblock(113) = 655
        End If
        LerpmMin = LM1
        ' ALARMatall(16) and (17) mark whether each limit is active, which here means nonzero.
        ALARMatall(16) = 0
        If LerpmMin Then ALARMatall(16) = 1
        LerpmMax = LM2
        ALARMatall(17) = 0
        If LerpmMax Then ALARMatall(17) = 1

        'VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        PPR = confblock(25) And 255
        ' The low byte of confblock(25) is the rpm sensor pulse count and the high byte the motor
        ' pole value.
        PPRm = confblock(25) >> 8
        rpmSENSOR.Value = PPR
        ' Odd pole values above 2 are made even by subtracting 1 (7 becomes 6), and 1 becomes 0. A
        ' nonzero result ticks ItsAmotor, but a zero never unticks it.
        If PPRm > 2 Then
            If Int(PPRm / 2) * 2 < PPRm Then
                PPRm -= 1
            End If
        End If
        If PPRm = 1 Then PPRm = 0
        If PPRm > 0 Then ItsAmotor.Checked = True : eRPMpoles.Text = PPRm.ToString

        ' With no rpm sensor both limits and both alarm flags are zeroed, and the rpm config panel
        ' is hidden.
        If PPR = 0 Then LerpmMin = 0 : ALARMatall(16) = 0 : LerpmMax = 0 : ALARMatall(17) = 0
        If PPR > 0 Then RPMconfig.Visible = True Else RPMconfig.Visible = False
        ' The write-back comes after the zero-PPR reset, so confblock ends up holding the limits
        ' actually in effect.
        confblock(112) = LerpmMin
        confblock(113) = LerpmMax


        '****************** proceed with new 460 stuff **************************************
        HWv460.Visible = False
        ' HWv460 is hidden and reset before the ESC Select, so only ESC codes 13 and 15 can show
        ' it.
        HW460 = False
        HWv460.BackColor = Color.LightGray


        'VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        Select Case confblock(29) And &H7                               'VoltSENSOR1.Text
            ' Bits 0-2 of confblock(29) select voltage sensor 1 and bits 3-5 select sensor 2. Code
            ' 4 is not handled here; it is relabelled after the CVS flags are read.
            Case 0
                VoltSENSOR1.Text = "none"
            Case 1
                VoltSENSOR1.Text = "S1"
            Case 2
                VoltSENSOR1.Text = "S3"
            Case 3
                VoltSENSOR1.Text = "S20"
        End Select


        Select Case ((confblock(29) >> 3) And &H7)                      'VoltSENSOR2.Text
            Case 0
                VoltSENSOR2.Text = "none"
            Case 1
                VoltSENSOR2.Text = "S1"
            Case 2
                VoltSENSOR2.Text = "S3"
            Case 3
                VoltSENSOR2.Text = "S20"
        End Select


        'VVVVVVVVVVVVVVVVVVVVVVVVVVV c200 VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        If confblock(26) And &H1 Then
            ' C200 is decoded before the ESC Select because ESC codes 8 and 120 override it.
            C200 = True
            C200button.BackColor = Color.LawnGreen
        Else
            C200 = False
            C200button.BackColor = Color.LightGray
        End If

        'VVVVVVVVVVVVVVVVVVVVV ESCtype  confblock(12) VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        '**********************************************************************************************
        KTtype = confblock(27) And &H7
        ' KTtype, bits 0-2 of confblock(27), only matters for ESC code 2; unknown ESC codes show
        ' "none".
        Select Case ESCtype

            Case 99
                ESC.Text = "(== test values ==)"
            Case 1
                ESC.Text = "Kontronik JIVE, Heli JIVE"
            Case 2
                ' A KTtype of 5 to 7 matches no case and leaves the ESC text from before.
                Select Case KTtype
                    Case 0
                        ESC.Text = "Kontronik KOSMIK"
                    Case 1
                        ESC.Text = "Kontronik JIVE Pro (KT)"
                    Case 2
                        ESC.Text = "Kontronik KOSMIK (KT)"
                    Case 3
                        ESC.Text = "Kontronik KOLIBRI"
                    Case 4
                        ESC.Text = "Kontronik KONTROL-X"
                End Select
            Case 3
                ESC.Text = "Kontronik JIVE Pro"
            Case 40
                ESC.Text = "YGE LVT|HVT"
            Case 41
                ESC.Text = "YGE LVT|HVT +BEC"
            Case 4
                ESC.Text = "Castle Creations ICE/EDGE"
            Case 5
                ESC.Text = "Graupner/SJ BLC+T"
            Case 6
                ESC.Text = "JETI MEZON"
            Case 7
                ESC.Text = "Hobbywing Platinum v3"
            Case 8
                ' This code turns C200 on whatever confblock(26) said.
                C200 = True
                C200button.BackColor = Color.LawnGreen
                ESC.Text = "Hobbywing Platinum v3"
            Case 9
                ESC.Text = "HiFei KingKong III Pro"
            Case 10
                ESC.Text = "HERKULES III"
            Case 11
                ESC.Text = "DJI NAZA"
                ' The fixed sensor set applies only when useNAZA is on and the telemetry type is
                ' 4. It enables EAM and GPS, saves them with SaveHoTTsense and locks all five
                ' buttons.
                If useNAZA And TELtype = 4 Then
                    hESC = False
                    hGAM = False
                    hEAM = True
                    hVARIO = False
                    hGPS = True
                    SaveHoTTsense()
                    hottESC.BackColor = Color.LightGray : hottESC.Enabled = False
                    hottGAM.BackColor = Color.LightGray : hottGAM.Enabled = False
                    hottEAM.BackColor = Color.LawnGreen : hottEAM.Enabled = False
                    hottVARIO.BackColor = Color.LightGray : hottVARIO.Enabled = False
                    hottGPS.BackColor = Color.LawnGreen : hottGPS.Enabled = False
                End If

            Case 12
                ' Codes 12 and 120 show the same name and differ only in AC3CS; 120 also turns
                ' C200 off.
                AC3CS = False
                AC3CurrentSensor.BackColor = Color.LightGray
                ESC.Text = "AC-3Xv3"
            Case 120
                AC3CS = True
                AC3CurrentSensor.BackColor = Color.LawnGreen
                C200 = False
                C200button.BackColor = Color.LightGray
                ESC.Text = "AC-3Xv3"
            Case 13
                ' Codes 13 and 15 share a name. Only 15 sets HW460 and shows the button as green.
                HW460 = False
                HWv460.Visible = True
                HWv460.BackColor = Color.LightGray
                ESC.Text = "Hobbywing Platinum v4"
            Case 15
                HW460 = True
                HWv460.Visible = True
                HWv460.BackColor = Color.LawnGreen
                ESC.Text = "Hobbywing Platinum v4"
            Case 50
                ESC.Text = "Scorpion Tribunus"
            Case 60
                ESC.Text = "PixHawk PX4"
            Case 20
                ESC.Text = "C200 (current sensor standalone)"
            Case 0
                ESC.Text = "none"
            Case Else
                ESC.Text = "none"
        End Select

        'VVVVVVVVVVVVVVVVVVVVVVVVVVCONF28VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        Dim CONF28 As UInt16
        Dim q, i1, i2, i3 As UInt16
        Dim i4 As Int16
        Dim vfrac As UInt16
        ' CONF28 holds confblock(3). Its bits are: 0-1 temperature type, 2 second pitot bank, 3-4
        ' i1, 8 CVS, 9 HV BEC, 12-13 pitot variant, 14-15 GPS.
        CONF28 = confblock(3)
        ' Code 3 shows none.
        Select Case CONF28 And &H3
            Case 0
                tempSENSORs.Text = "none"
            Case 1
                ' Analog temperature gets an "/PT" suffix when usePT1000 was set from
                ' confblock(122).
                If usePT1000 = False Then
                    tempSENSORs.Text = "analog"
                Else
                    tempSENSORs.Text = "analog/PT"
                End If
            Case 2
                tempSENSORs.Text = "digital"
            Case Else
                tempSENSORs.Text = "none"
        End Select
        'tempSENSOR selected in confblock(109)
        '0=none   1-5=analog   6-10=digital
        Select Case confblock(109)
            ' confblock(109) picks the active temperature sensor; 1-5 are the analog sensors, 6-10
            ' the digital ones, and anything else gives 0.
            Case 0
                Tsensor = 0
            Case 1
                Tsensor = tempA1
            Case 2
                Tsensor = tempA2
            Case 3
                Tsensor = tempA3
            Case 4
                Tsensor = tempA4
            Case 5
                Tsensor = tempA5
            Case 6
                Tsensor = tempD1
            Case 7
                Tsensor = tempD2
            Case 8
                Tsensor = tempD3
            Case 9
                Tsensor = tempD4
            Case 10
                Tsensor = tempD5
            Case Else
                Tsensor = 0
        End Select
        ' i1 takes bits 3-4 of CONF28.
        i1 = (CONF28 >> 3) And &H3                        'confrpmSENSOR=rpm0,rpm1,rpm2,rpm3
        'RSensor=confblock(110) 0,1,2,3,4,5 (0 for none,1E,2E,3E,4E,5E)
        Select Case confblock(110)
            ' confblock(110) picks the rpm sensor: 0 gives none, 1 to 5 map to rpm1..rpm5, and any
            ' other value gives 0.
            Case 0
                Rsensor = 0
            Case 1
                Rsensor = rpm1
            Case 2
                Rsensor = rpm2
            Case 3
                Rsensor = rpm3
            Case 4
                Rsensor = rpm4
            Case 5
                Rsensor = rpm5
            Case Else
                Rsensor = 0
        End Select

        TMV = confblock(63)
        ' Each of these four words has an allowed range and a default: TMV 20..42 (39), CMV 28..44
        ' (43), OOB 5..100 (15), OOIRD 5..40 (20). A value outside its range is replaced and
        ' written back; for example, TMV 50 becomes 39.
        If TMV < 20 Or TMV > 42 Then TMV = 39 : confblock(63) = TMV
        CMV = confblock(64)
        If CMV < 28 Or CMV > 44 Then CMV = 43 : confblock(64) = CMV
        OOB = confblock(65)
        If OOB < 5 Or OOB > 100 Then OOB = 15 : confblock(65) = OOB
        OOIRD = confblock(66)
        If OOIRD < 5 Or OOIRD > 40 Then OOIRD = 20 : confblock(66) = OOIRD

        '***************************************************************
        'CellVolt1 = cell count (2 or 3), CellVolt01 = cell voltage value
        q = confblock(111) >> 8                    'CellCnt
        ' The high byte of confblock(111) is the cell count, limited to 2 or 3 with 2 as the
        ' default.
        If q < 2 Or q > 3 Then q = 2
        i2 = confblock(111) And &HFF              'CellVoltInt
        ' The low byte is the cell voltage value: above 99 becomes 25, and with 2 cells it is
        ' raised to at least 25.
        If i2 > 99 Then i2 = 25
        If q = 2 Then
            If i2 < 25 Then i2 = 25
        End If
        CellVolt1.Value = q
        CellVolt01.Value = i2

        '***********************************************************************************************
        If (CONF28 >> 8) And &H1 Then CVSena = True Else CVSena = False
        ' CONF28 bit 8 sets CVSena and bit 9 sets HVBECena.
        If (CONF28 >> 9) And &H1 Then HVBECena = True Else HVBECena = False
        ' Unless CVSandBIDtest is set, CVS and BID cannot both be on, so BIDena is dropped in
        ' favour of CVS.
        If Not CVSandBIDtest Then
            If CVSena And BIDena Then BIDena = False
        End If
        ' The eight CVS/HVBEC/BID combinations are covered by separate Ifs. After the BID clear
        ' above, exactly one of them matches, so DataBusDevices always gets a value.
        If CVSena And Not HVBECena And Not BIDena Then DataBusDevices.Text = "CVS16"
        If CVSena And HVBECena And Not BIDena Then DataBusDevices.Text = "CVS16,HV2BEC"
        If CVSandBIDtest Then
            If CVSena And Not HVBECena And BIDena Then DataBusDevices.Text = "CVS16,BID"
            If CVSandBIDtest Then
                If CVSena And HVBECena And BIDena Then DataBusDevices.Text = "CVS16,BEC,BID"
            End If
        End If
        If Not CVSena And HVBECena And Not BIDena Then DataBusDevices.Text = "HV2BEC"
        If Not CVSena And HVBECena And BIDena Then DataBusDevices.Text = "BID,HV2BEC"
        If Not CVSena And Not HVBECena And BIDena Then DataBusDevices.Text = "BID"
        If Not CVSena And Not HVBECena And Not BIDena Then DataBusDevices.Text = "none"
        '***********************************************************************************************

        'VVVVVVVVVV  redo voltage sensors selection VVVVVVVVVVVVVVVVVVVVVVV

        Select Case confblock(29) And &H7
            ' Code 4 means the CVS device does the sensing, so the labels are overwritten here
            ' after the earlier Select left them unchanged for that code.
            Case 4                       'sensor for C1
                'CVS16 self sensing
                VoltSENSOR1.Text = "C1"
            Case Else
        End Select
        Select Case (confblock(29) >> 3) And &H7
            Case 4
                VoltSENSOR2.Text = "C2"
        End Select

        'vvvvvvvvvvvvvv  ups2,ous2 vvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvvv
        Dim ups2, ous2 As UInt16
        ' The low and high bytes of confblock(115) are two pulse channel codes. Codes above 3 are
        ' shifted down by one, and results 1..5 tick the checkbox. For example, 4 becomes 3 and
        ' ticks; 7 becomes 6 and does not. No branch unticks the boxes.
        ups2 = confblock(115) And &HFF
        If ups2 > 3 Then ups2 -= 1
        ous2 = (confblock(115) And &HFF00) >> 8
        If ous2 > 3 Then ous2 -= 1
        If ups2 > 0 And ups2 < 6 Then CBpulse1.Checked = True
        If ous2 > 0 And ous2 < 6 Then CBpulse2.Checked = True

        'VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        'If not then we are here for the first time
        If Not Bv4Read Then
            ' Bv4Read stays true until the final pass below, so during a chain of reload passes
            ' only the first reads bits 0-2 of confblock(4). Bv4AwasTrue is only ever set here.
            Bv4Read = True
            Dim zt As UInt16
            zt = confblock(4) And 7
            If zt > 0 Then Bv4AwasTrue = True

        End If
        Dim psel As UInt16
        ' psel combines bits 12-13 with bit 2 adding 8. Example: bits 12-13 = 1 and bit 2 set give
        ' 9, which is pitot2. The temperature type keeps to bits 0-1.
        psel = (CONF28 >> 12) And 3
        If (CONF28 And 4) Then psel += 8

        '***************************** new pitot definitions *********************************************
        Select Case psel

            ' psel can be 0 to 3 or 8 to 11. The value 8, meaning bit 2 set with bits 12-13 clear,
            ' matches no listed case and gives no pitot.
            Case 0
                Pitot = 0
            Case 1
                Pitot = pitot1
            Case 2
                Pitot = pitot13
            Case 3
                Pitot = pitot15
            Case 9
                Pitot = pitot2
            Case 10
                Pitot = pitot23
            Case 11
                Pitot = pitot25
            Case Else
                Pitot = 0

        End Select

        ' Any nonzero value in bits 14-15 counts as GPS present (99).
        Select Case (CONF28 >> 14) And 3

            Case 0
                GPS = 0
            Case 1
                GPS = 99
            Case 2
                GPS = 99
            Case 3
                GPS = 99
            Case Else
                GPS = 0

        End Select

        ' The speed sensor text combines the pitot choice with GPS presence. Each Pitot value has
        ' one line per GPS state.
        If Pitot = 0 And GPS = 0 Then SpeedSensor.Text = "none"
        If Pitot = pitot1 And GPS = 0 Then SpeedSensor.Text = "Pitot0"
        If Pitot = pitot13 And GPS = 0 Then SpeedSensor.Text = "P0-3"
        If Pitot = pitot15 And GPS = 0 Then SpeedSensor.Text = "P0-5"
        If Pitot = pitot2 And GPS = 0 Then SpeedSensor.Text = "Pitot1"
        If Pitot = pitot23 And GPS = 0 Then SpeedSensor.Text = "P1-3"
        If Pitot = pitot25 And GPS = 0 Then SpeedSensor.Text = "P1-5"

        If Pitot = 0 And GPS > 0 Then SpeedSensor.Text = "GPS"
        If Pitot = pitot1 And GPS > 0 Then SpeedSensor.Text = "P0+GPS"
        If Pitot = pitot13 And GPS > 0 Then SpeedSensor.Text = "P0-3+GPS"
        If Pitot = pitot15 And GPS > 0 Then SpeedSensor.Text = "P0-5+GPS"
        If Pitot = pitot2 And GPS > 0 Then SpeedSensor.Text = "P1+GPS"
        If Pitot = pitot23 And GPS > 0 Then SpeedSensor.Text = "P1-3+GPS"
        If Pitot = pitot25 And GPS > 0 Then SpeedSensor.Text = "P1-5+GPS"

        'VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        Limot = confblock(2)
        ' The motor current limit is capped at 5000 and shown divided by 10 with truncation; for
        ' example, 1234 shows 123.
        If Limot > 5000 Then Limot = 5000
        ImotMaxVal.Value = Int(Limot / 10) ' check alarm scale and calibration
        Lcap = confblock(13) And &HFF
        CapaLimit.Value = Lcap
        ' The low byte of confblock(13) is the capacity limit, and bit 8 sets the UBEC dip option.
        If (confblock(13) >> 8) And 1 Then
            Lubec = True
            UBECdipCB.Checked = True
        Else
            Lubec = False
            UBECdipCB.Checked = False
        End If
        Lubat = confblock(14)
        ' The battery voltage limit is capped at 730 and split into a whole part and a tenth
        ' digit; for example, 127 shows 12 and 7.
        If Lubat > 730 Then Lubat = 730
        VolLimit0.Value = Int(Lubat / 10)
        VolLimit1.Value = Lubat - VolLimit0.Value * 10
        Ltfet = confblock(15) And &HFF
        ' The FET temperature is capped at 100 and the BEC temperature at 150; both use the low
        ' byte only.
        If Ltfet > 100 Then Ltfet = 100
        tempPAlimit.Value = Ltfet
        Ltbec = confblock(16) And &HFF
        If Ltbec > 150 Then Ltbec = 150
        HVBECtemp.Value = Ltbec

        'VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        'confblock(17) T1 max value
        Lt1Max = confblock(17) And &HFF
        'confblock(17) T1 max 0=>  1=< (except sign)
        Lt1Min = (confblock(17) >> 8) And &H1
        'confblock(17) T1 sign + or - (except > and <)
        Lt1Sign = (confblock(17) >> 8) And &H80
        ' In each of confblock(17..19) the low byte is the magnitude, bit 8 chooses less-than over
        ' greater-than, and bit 15 makes the value negative.
        If Lt1Min Then T1lt.Checked = True Else T1gt.Checked = True
        If Lt1Sign Then
            i4 = Lt1Max * (-1)
        Else
            i4 = Lt1Max
        End If
        ' The control's Maximum is set before Value, because assigning a Value above the current
        ' Maximum of a NumericUpDown throws.
        If Not usePT1000 Then
            If i4 > 126 Then i4 = 126
            T1select.Maximum = 126
        Else
            ' With usePT1000, bits 9-10 add 255 per step to extend the range up to 800. For
            ' example, 0x0264 gives 100 + 1 * 255 = 355.
            i3 = (confblock(17) And &H600) >> 9
            If i3 > 3 Then i3 = 3
            i4 = i4 + i3 * 255
            If i4 > 800 Then i4 = 800
            T1select.Maximum = 800
        End If

        ' The lower bound of -39 applies in both modes and to T2 and T3 as well.
        If i4 < -39 Then i4 = -39
        T1select.Value = i4

        'confblock(18) T2 max value
        Lt2Max = confblock(18) And &HFF
        'confblock(18) T2 max 0=>  1=< (except sign)
        Lt2Min = (confblock(18) >> 8) And &H1
        'confblock(18) T2 sign + or - (except > and <)
        Lt2Sign = (confblock(18) >> 8) And &H80
        ' T2 and T3 use the same layout as T1, but without the usePT1000 extension, so they are
        ' always capped at 126.
        If Lt2Min Then T2lt.Checked = True Else T2gt.Checked = True
        If Lt2Sign Then
            i4 = Lt2Max * (-1)
        Else
            i4 = Lt2Max
        End If
        If i4 > 126 Then i4 = 126

        If i4 < -39 Then i4 = -39
        T2select.Value = i4

        'confblock(19) T3 max value
        Lt3Max = confblock(19) And &HFF
        'confblock(19) T3 max 0=>  1=< (except sign)
        Lt3Min = (confblock(19) >> 8) And &H1
        'confblock(19) T3 sign + or - (except > and <)
        Lt3Sign = (confblock(19) >> 8) And &H80
        If Lt3Min Then T3lt.Checked = True Else T3gt.Checked = True
        If Lt3Sign Then
            i4 = Lt3Max * (-1)
        Else
            i4 = Lt3Max
        End If
        If i4 > 126 Then i4 = 126
        If i4 < -39 Then i4 = -39
        T3select.Value = i4


        ' This runs after the three limits are set, to zero them: type 0 zeroes all three, and
        ' analog type 1 zeroes T2 and T3.
        Select Case CONF28 And &H3
            Case 0
                T1select.Value = 0
                T2select.Value = 0
                T3select.Value = 0
            Case 1
                T2select.Value = 0
                T3select.Value = 0
        End Select

        'V1 [107] 0.0 to 7.0V, bit 15 = sign
        i3 = confblock(107) And &H7FFF
        ' Bits 0-14 of confblock(107) and (108) are capped at 70 and split into volts and tenths.
        ' For example, 0x8023 gives 35, shown as 3 and 5.
        If i3 > 70 Then i3 = 70
        V1select.Value = Int(i3 / 10)
        vfrac = i3 - V1select.Value * 10
        If vfrac > 9 Then vfrac = 9
        V01select.Value = vfrac

        'V2 [108]
        i3 = confblock(108) And &H7FFF
        If i3 > 70 Then i3 = 70
        V2select.Value = Int(i3 / 10)
        vfrac = i3 - V2select.Value * 10
        If vfrac > 9 Then vfrac = 9
        V02select.Value = vfrac

        ' Bit 15 selects the less-than option only when the shown value is nonzero; a signed zero
        ' still shows greater-than.
        If confblock(107) And &H8000 Then
            'V1select - sign <0 - check selected value
            If V1select.Value > 0 Or V01select.Value > 0 Then
                V1lt.Checked = True
            Else
                V1gt.Checked = True
            End If
        Else
            V1gt.Checked = True
        End If

        If confblock(108) And &H8000 Then
            'V2select - sign <0 - check selected value
            If V2select.Value > 0 Or V02select.Value > 0 Then
                V2lt.Checked = True
            Else
                V2gt.Checked = True
            End If
        Else
            V2gt.Checked = True
        End If

        'confblock 57 MinSpeedSelect
        MinSpeedSelect.Value = confblock(57) And &HFF
        ' The low byte of confblock(57) is the minimum speed and the high byte the maximum, capped
        ' at 99.
        Dim MaxSpeed As UInt16
        MaxSpeed = (confblock(57) >> 8) And &HFF
        If MaxSpeed > 99 Then MaxSpeed = 99
        MaxSpeedSelect.Value = MaxSpeed
        'confblock 20 AC3 imot calibration
        Dim unsigned As Byte
        Dim ixx As Integer
        ' The low byte is read as a signed offset: below 128 it is used as is, and from 128 it
        ' becomes unsigned - 255. For example, 250 becomes -5.
        unsigned = confblock(20) And &HFF
        If unsigned < 128 Then
            ixx = unsigned
        Else
            ixx = -255 + unsigned
        End If
        ' Only offsets between -63 and 63 reach the control; others leave the control's previous
        ' value.
        If ixx < 64 And ixx > -64 Then ImotCal.Value = ixx


        Dim um As Byte
        ' Sixteen address entries come from the low bytes of confblock(31..46). myMPXaddr keeps
        ' the raw values and MPXaddr is the copy that gets de-duplicated.
        For i = 0 To 15
            myMPXaddr(i) = confblock(31 + i) And &HFF
            MPXaddr(i) = myMPXaddr(i)
        Next i

        ' For each address other than 16, every other entry holding the same value is set to 16.
        ' Entries turned to 16 are skipped, so the first occurrence survives; for example, entries
        ' 0 and 3 both 5 leave entry 3 as 16.
        For ii = 0 To 15
            um = MPXaddr(ii)
            If um <> 16 Then
                For ub = 0 To 15
                    If ub <> ii And um = MPXaddr(ub) Then MPXaddr(ub) = 16
                Next ub
            End If
        Next ii

        ' The text boxes show myMPXaddr, the copy taken before duplicates were marked, 16 as "-".
        For i = 0 To 15
            Select Case i
                Case 0
                    MPXubat.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 1
                    MPXimot.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 2
                    MPXrpmu.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 3
                    MPXtpa.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 4
                    MPXcapa.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 5
                    MPXubec.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 6
                    MPXibec.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 7
                    MPXTHR.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 8
                    MPXPWM.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 9
                    MPXrpmM.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 10
                    MPXerpm.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 11
                    MPXt1.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 12
                    MPXt2.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 13
                    MPXt3.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 14
                    MPXt4.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
                Case 15
                    MPXt5.Text = If(myMPXaddr(i) = 16, "-", myMPXaddr(i).ToString)
            End Select
        Next

        '********************* updated 16.1.2016 *********************************************
        If confblock(88) And &H1 Then
            ' Bit 0 of confblock(88) switches to the ten-slot layout, showing its group box and
            ' hiding the T18MZ button; bit 1 is the T18MZ flag.
            FUT10 = True
            FUT10button.BackColor = Color.LawnGreen
            GBFUT10s.Visible = True

            T18MZbutton.Visible = False
        Else
            FUT10 = False
            FUT10button.BackColor = Color.Thistle
            GBFUT10s.Visible = False
            T18MZbutton.Visible = True
        End If
        If confblock(88) And &H2 Then
            T18MZ = True
            T18MZbutton.BackColor = Color.LawnGreen
        Else
            T18MZ = False
            T18MZbutton.BackColor = diagbackcolor
        End If

        ' In six-slot mode, slots come from confblock(48..53) and registers from
        ' confblock(100..105); entries 6-9 of both arrays are not refreshed here. In ten-slot
        ' mode, slots 0-7 come from 48..55 and 8-9 from 77..78, and registers 6-9 come from
        ' 79..82.
        If Not FUT10 Then
            ' new setup = 0 to 5 for six
            For ub = 0 To 5
                SBreg_myslot(ub) = confblock(48 + ub) And &HFF
                SBreg_reg(ub) = confblock(100 + ub)
            Next ub
        Else
            ' new setup = 0...9 for ten devices
            For ub = 0 To 7
                SBreg_myslot(ub) = confblock(48 + ub) And &HFF
            Next ub
            For ub = 0 To 1
                SBreg_myslot(8 + ub) = confblock(77 + ub) And &HFF
            Next ub
            For ub = 0 To 5
                SBreg_reg(ub) = confblock(100 + ub)
            Next ub
            For ub = 0 To 3
                SBreg_reg(ub + 6) = confblock(79 + ub)
            Next ub
        End If

        ' Each register is compared with one fixed expected value per slot, rising by one from
        ' slot to slot; a match turns that slot's button green.
        If Not FUT10 Then
            If SBreg_reg(0) = 15057 Then
                FUTs1Button.BackColor = Color.LawnGreen
            Else
                FUTs1Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(1) = 15058 Then
                FUTs2Button.BackColor = Color.LawnGreen
            Else
                FUTs2Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(2) = 15059 Then
                FUTs3Button.BackColor = Color.LawnGreen
            Else
                FUTs3Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(3) = 15060 Then
                FUTs4Button.BackColor = Color.LawnGreen
            Else
                FUTs4Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(4) = 15061 Then
                FUTs5Button.BackColor = Color.LawnGreen
            Else
                FUTs5Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(5) = 15062 Then
                FUTs6Button.BackColor = Color.LawnGreen
            Else
                FUTs6Button.BackColor = diagbackcolor
            End If
        Else

            ' The ten-slot layout uses a different base for its expected values and checks all ten
            ' buttons.
            If SBreg_reg(0) = 50529 Then
                FUTs1Button.BackColor = Color.LawnGreen
            Else
                FUTs1Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(1) = 50530 Then
                FUTs2Button.BackColor = Color.LawnGreen
            Else
                FUTs2Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(2) = 50531 Then
                FUTs3Button.BackColor = Color.LawnGreen
            Else
                FUTs3Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(3) = 50532 Then
                FUTs4Button.BackColor = Color.LawnGreen
            Else
                FUTs4Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(4) = 50533 Then
                FUTs5Button.BackColor = Color.LawnGreen
            Else
                FUTs5Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(5) = 50534 Then
                FUTs6Button.BackColor = Color.LawnGreen
            Else
                FUTs6Button.BackColor = diagbackcolor
            End If

            If SBreg_reg(6) = 50535 Then
                FUTs7Button.BackColor = Color.LawnGreen
            Else
                FUTs7Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(7) = 50536 Then
                FUTs8Button.BackColor = Color.LawnGreen
            Else
                FUTs8Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(8) = 50537 Then
                FUTs9Button.BackColor = Color.LawnGreen
            Else
                FUTs9Button.BackColor = diagbackcolor
            End If
            If SBreg_reg(9) = 50538 Then
                FUTs10Button.BackColor = Color.LawnGreen
            Else
                FUTs10Button.BackColor = diagbackcolor
            End If
        End If


        ' All ten slot boxes are filled in either mode, so in six-slot mode boxes 7-10 show
        ' whatever the array held before.
        S1ss.Text = SBreg_myslot(0).ToString
        S2ss.Text = SBreg_myslot(1).ToString
        S3ss.Text = SBreg_myslot(2).ToString
        S4ss.Text = SBreg_myslot(3).ToString
        S5ss.Text = SBreg_myslot(4).ToString
        S6ss.Text = SBreg_myslot(5).ToString
        S7ss.Text = SBreg_myslot(6).ToString
        S8ss.Text = SBreg_myslot(7).ToString
        S9ss.Text = SBreg_myslot(8).ToString
        S10ss.Text = SBreg_myslot(9).ToString
        'also check for not compliant selection
        CorrecUnregSensorSlot()

        Dim unsigneda As Byte
        Dim ixxa As Integer
        ' The same signed-byte reading as for confblock(20) is used, with a narrower accepted
        ' range of -7..7.
        unsigneda = confblock(86) And &HFF
        If unsigneda < 128 Then
            ixxa = unsigneda
        Else
            ixxa = -255 + unsigneda
        End If
        If ixxa < 8 And ixxa > -8 Then BaudrateCorr.Value = ixxa


        'cap warning alarm item
        If confblock(90) And 1 Then
            ' Bit 0 of confblock(90) switches what CapaLimit means, between nominal capacity and
            ' alarm threshold. The label text, its position and the tooltip follow the mode, and
            ' the tooltip is in English or German depending on language.
            capwarnena = True
            mAhPreWarnButton.BackColor = Color.LawnGreen
            CapLimitLabel.Text = "NominalCap"
            CapLimitLabel.Location = New Point(5, 17)
            If language = "EN" Then toolTip1.SetToolTip(Me.CapaLimit, "Nominal full capacity (100%): number * 100mAh") Else toolTip1.SetToolTip(Me.CapaLimit, "Nominale volle Kapazität (100%): Zahl * 100mAh")
        Else
            capwarnena = False
            mAhPreWarnButton.BackColor = Color.DarkGreen
            CapLimitLabel.Text = "CapMax"
            CapLimitLabel.Location = New Point(11, 17)
            If language = "EN" Then toolTip1.SetToolTip(Me.CapaLimit, "Alarm threshold: mAh: number * 100mAh" + vbLf + "80% of nominal capacity is best practice") Else toolTip1.SetToolTip(Me.CapaLimit, "Alarmschwelle: mAh: Zahl * 100mAh" + vbLf + "80% der nominalen Kapazität ist Best Practice")
        End If

        'MEZON PPM SBUS output
        If confblock(91) And 1 Then
            ' Bit 0 of confblock(91) sets MEZONopto and colours the Mopto button.
            MEZONopto = True
            Mopto.BackColor = Color.LawnGreen
        Else
            MEZONopto = False
            Mopto.BackColor = Color.LightGray
        End If

        '************************ added alarm steps *****************************
        AH2ena = confblock(93)
        ' Both alarm step words are stored raw, with no range check.
        AH3ena = confblock(94)


        '**************** name text in confblock(95) to confblock(98), 2 chars per word *****************
        Dim xbyh As Byte
        Dim xbyl As Byte

        ' The name is four words, high byte first. Any byte outside printable ASCII 32..126 is
        ' replaced by a space and written back into confblock.
        For xim = 0 To 3
            xbyh = confblock(95 + xim) >> 8 : xbyl = confblock(95 + xim) And 255
            If xbyh < 32 Or xbyh > 126 Then xbyh = 32
            If xbyl < 32 Or xbyl > 126 Then xbyl = 32
            confblock(95 + xim) = xbyh * 256 + xbyl
        Next xim
        '***************************************  high byte first, then low byte of each word
        Dim xby(9) As Byte
        ' xby holds ten bytes: eight name bytes followed by a zero at index 8, so an unterminated
        ' full-length name still ends.
        xby(8) = 0
        Dim xinx As Integer = 0
        For xim = 0 To 3
            xby(xinx) = confblock(95 + xim) >> 8 : xby(xinx + 1) = confblock(95 + xim) And 255
            xinx += 2
        Next xim
        '************************************** name length in confblock(99)
        Dim xslot As UInt16 : xslot = confblock(99)
        ' confblock(99) is the name length. Above 8 the box is cleared; otherwise a zero is placed
        ' at that index before conversion, so length 5 keeps bytes 0-4.
        If xslot > 8 Then
            SnameTextbox.Text = ""
        Else
            xby(xslot) = 0
            SnameTextbox.Text = ByteArrayToTextString(xby)
        End If

        'VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        'confblock(22)   bits 0-3 = 1st alarm line , bits 4-7 = 2nd alarm line , bits 8-15 = alarm type

        If confblock(106) And 1 Then
            ' Bit 0 of confblock(106) sets KWA46 and colours its button.
            KWA46 = True
            ButtonKWA46.BackColor = Color.LawnGreen
        Else
            KWA46 = False
            ButtonKWA46.BackColor = Color.LightGray
        End If

        '**************** alarm lines  and alarm type ******
        Dim i1a, i2a As UInt16
        ' A nonzero first nibble sets one alarm line and a nonzero second nibble sets two; if both
        ' are zero the control keeps its earlier value.
        i1a = confblock(22) And &HF
        i2a = (confblock(22) >> 4) And &HF
        If i1a > 0 Then NumberOfAlarmlines.Value = 1
        If i2a > 0 Then NumberOfAlarmlines.Value = 2
        Atype = (confblock(22) >> 8) And 255
        ' The high byte of confblock(22) is the alarm type. Values outside 1..4 become 2
        ' ("pulse").
        If Atype < 1 Or Atype > 4 Then Atype = 2
        Select Case Atype
            Case 1
                FirstAlineType.Text = "switch"
            Case 2
                FirstAlineType.Text = "pulse"
            Case 3
                FirstAlineType.Text = "flash"
            Case 4
                FirstAlineType.Text = "Morse"
        End Select

        ' Bit 0 of confblock(118) selects the 100 Hz throttle pulse text over 50 Hz, in English or
        ' German.
        If confblock(118) And 1 Then
            CC100Hzon = True
            bCC100Hz.BackColor = Color.LawnGreen
            If language = "EN" Then bCC100Hz.Text = "THR Pulse Frequency = 100Hz" Else bCC100Hz.Text = "Gasimpulsfrequenz = 100Hz"
        Else
            CC100Hzon = False
            bCC100Hz.BackColor = Color.LightGray
            If language = "EN" Then bCC100Hz.Text = "THR Pulse Frequency = 50Hz" Else bCC100Hz.Text = "Gasimpulsfrequenz = 50Hz"
        End If

        '************************************* time zone + DST *************************************************************
        Select Case CShort(confblock(67) And &HF)
            ' The mask gives 0 to 15, so only cases 0 to 12 can match; 13 to 15 fall to Case Else
            ' and show "0 GMT".
            Case 12
                TZbox.Text = "+12"
            Case 11
                TZbox.Text = "+11"
            Case 10
                TZbox.Text = "+10"
            Case 9
                TZbox.Text = "+9"
            Case 8
                TZbox.Text = "+8"
            Case 7
                TZbox.Text = "+7"
            Case 6
                TZbox.Text = "+6"
            Case 5
                TZbox.Text = "+5"
            Case 4
                TZbox.Text = "+4"
            Case 3
                TZbox.Text = "+3"
            Case 2
                TZbox.Text = "+2"
            Case 1
                TZbox.Text = "+1"
            Case 0
                TZbox.Text = "0 GMT"
            Case -1
                TZbox.Text = "-1"
            Case -2
                TZbox.Text = "-2"
            Case -3
                TZbox.Text = "-3"
            Case -4
                TZbox.Text = "-4"
            Case -5
                TZbox.Text = "-5"
            Case -6
                TZbox.Text = "-6"
            Case -7
                TZbox.Text = "-7"
            Case -8
                TZbox.Text = "-8"
            Case -9
                TZbox.Text = "-9"
            Case -10
                TZbox.Text = "-10"
            Case -11
                TZbox.Text = "-11"
            Case -12
                TZbox.Text = "-12"
            Case Else
                TZbox.Text = "0 GMT"
        End Select

        ' Bit 4 of confblock(67) is the DST flag.
        If (confblock(67) And &H10) <> 0 Then
            DST = True
            DSTbutton.BackColor = Color.LawnGreen
        Else
            DST = False
            DSTbutton.BackColor = diagbackcolor
        End If


        '****************** to treat Magnetic declination configuration *************************
        Dim dx As UInt16
        ' Bit 15 of confblock(68) is the sign, and bits 0-14 are degrees times 100 plus the
        ' fraction in hundredths of a degree.
        dx = confblock(68)
        ' The magnitude is capped at 9999 while the sign bit is kept.
        If (dx And &H7FFF) > 9999 Then dx = (dx And &H8000) + 9999

        If (dx And &H8000) Then
            Dim dxs As Int32
            dxs = Fix((dx And &H7FFF) / 100) * (-1)
            If dxs < -99 Then dxs = -99
            MagDdegrees.Value = dxs
        Else
            Dim dxsp As Int32
            dxsp = Fix((dx And &H7FFF) / 100)
            If dxsp > 99 Then dxsp = 99
            MagDdegrees.Value = dxsp
        End If
        Dim dxx As Int32
        ' The remainder after whole degrees, in hundredths of a degree, is converted to minutes by
        ' multiplying by 0.6.
        dxx = (dx And &H7FFF) - Fix(Math.Abs(MagDdegrees.Value) * 100)
        ' The Double result is rounded back to an integer. For example, 0x8000 + 1250 gives -12
        ' degrees, and remainder 50 gives 30 minutes.
        dxx = dxx * 0.6
        If dxx < 0 Then dxx = dxx * (-1)
        If dxx > 59 Then dxx = 59
        MagDminutes.Value = dxx


        '********************* NAZA parameters: Lubec, distance, altitude, timer
        dx = confblock(70)
        ' The value is capped at 49 and split into a whole part (0..4) and a tenth digit; for
        ' example, 37 shows 3 and 7.
        If dx > 49 Then dx = 49
        Dim dy As Int32
        dy = Fix(dx / 10)
        If dy > 4 Then dy = 4
        nazaLubec.Value = dy
        Dim dyy As Int32
        dyy = dx - nazaLubec.Value * 10
        If dyy > 9 Then dyy = 9
        nazaLubec01.Value = dyy

        dx = confblock(71)
        ' Distance is capped at 9999 and altitude at 999.
        If dx > 9999 Then dx = 9999
        nazaLdistance.Value = dx
        dx = confblock(72)
        If dx > 999 Then dx = 999
        nazaLalt.Value = dx
        dx = confblock(73)
        ' The timer is in minutes, capped at 539, and split into hours and minutes; for example,
        ' 125 gives 2 and 5, and 539 gives 8 and 59.
        If dx > 539 Then dx = 539
        Dim dtH As Int32
        dtH = Fix(dx / 60)
        If dtH > 9 Then dtH = 9
        nazaTimerHH.Value = Fix(dx / 60)
        Dim dtMM As Int32
        dtMM = dx - dtH * 60
        If dtMM > 59 Then dtMM = 59
        nazaTimerMM.Value = dtMM


        'NEW NAZA check clear alarms
        CheckNazaAclear()

        ' With useNAZA and ESC code 11, the sensor displays decoded above are overridden. Sensor
        ' texts, rpm, pulses and alarm lines are reset, the normal sensor groups are hidden, the
        ' extra alarms are cleared through ClearAlarmsExtra, and the alarm lines box is hidden.
        If useNAZA Then
            If ESCtype = 11 Then
                JETIEXconf.Visible = False
                NAZAsetup.Visible = True
                ' The speed alarm check reads SpeedSensor before it is set to "none" a few lines
                ' below. Moving it later would always see "none".
                If SpeedSensor.Text = "none" Or SpeedSensor.Text = "" Then
                    GBspeedalarms.Visible = True
                    Label90.Visible = False : MinSpeedSelect.Visible = False : Label94.Visible = False
                Else
                    Label90.Visible = True : MinSpeedSelect.Visible = True : Label94.Visible = True
                End If
                tempSENSORs.Text = "none"
                VoltSENSOR1.Text = "none"
                VoltSENSOR2.Text = "none"
                rpmSENSOR.Value = 0
                CBpulse1.Checked = False : CBpulse2.Checked = False
                SpeedSensor.Text = "none"
                NumberOfAlarmlines.Value = 0
                GBsensors.Visible = False
                Bv4Abutton.Visible = False
                Bv4HelpButton.Visible = False
                nazaGBsensors.Visible = True
                ' CVS combined with HV BEC or BID is reduced to plain "CVS16" in the text,
                ' followed by CheckPins.
                If CVSena And (HVBECena Or BIDena) Then
                    DataBusDevices.Text = "CVS16" : CheckPins()
                End If
                If CVSena Then
                    nazaCVSbutton.BackColor = Color.LawnGreen
                    nazaCVSconfig.Enabled = True
                Else
                    nazaCVSbutton.BackColor = diagbackcolor
                    nazaCVSconfig.Enabled = False
                End If
                AlarmLinesBox.Visible = False
                'force the setup to clear alarms
                ClearAlarmsExtra()
            End If
        End If


        ' VVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVVV
        'confblock(87) JETI alternative address (low byte) and enable bit (bit 8)
        Dim Xconf87 As UInt16 : Xconf87 = confblock(87) And &HFF
        ' The low byte of confblock(87) is the alternative address; values below 21 are replaced
        ' by 21.
        If Xconf87 < 21 Or Xconf87 > &HFF Then Xconf87 = 21
        JETIaltAddr.Value = Xconf87  'only value
        ' The config button is shown only for telemetry type 2. The address box's final visibility
        ' is set by bit 8 just below, independent of TELtype.
        If TELtype = 2 Then JETIaltAddrButton.Visible = True : JETIaltAddr.Visible = False Else JETIaltAddrButton.Visible = False : JETIaltAddr.Visible = False ' show confbutton if JETI telemetry
        ' Bit 8 of confblock(87) enables the alternative ID, turns the button green and shows the
        ' address box.
        If (confblock(87) And &H100) Then
            JETIaltID = True : JETIaltAddrButton.BackColor = Color.LawnGreen : JETIaltAddr.Visible = True
        Else
            JETIaltID = False : JETIaltAddrButton.BackColor = diagbackcolor : JETIaltAddr.Visible = False
        End If
        '*************************************************************************
        'confblock(123)
        enabler = confblock(123)
        '***************************************************
        started = True
        ' started marks that a decode has finished; Refresh repaints the form before the update
        ' checks run.
        Label2.Visible = True : Label4.Visible = False
        Me.Refresh()

        ' IPonly picks which pair of firmware and bootloader update checks runs.
        If IPonly Then check4updateLight2() : check4BLupdate2() Else check4updateLight() : check4BLupdate()
        CheckAclear()
        ' While DoAgain is positive, each pass decrements it and calls reload instead of
        ' finishing, so Bv4Read stays set and only the first pass reads confblock(4).
        If DoAgain > 0 Then
            DoAgain -= 1
            reload()
        Else

            ' This is the final pass. It commits the latched Bv4A result to its button, resets
            ' Bv4Read and Bv4AwasTrue for the next cycle, sets Bv4Final and then calls CheckPins.
            Bv4Read = False
            If Bv4AwasTrue Then
                Bv4A = True
                Bv4Abutton.BackColor = Color.LawnGreen
            Else
                Bv4A = False
                Bv4Abutton.BackColor = Color.RosyBrown
            End If
            Bv4AwasTrue = False
            Bv4Final = True
            CheckPins()
        End If

    End Sub

End Class
