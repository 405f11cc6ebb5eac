' Decodes a block of words received from the S32 (transblock) into battery-ID (BID) and BOC
' fields, and runs a periodic timer that sequences USB work and edits the outgoing configuration
' block (confblock). Decoded values that fall outside a range are replaced by a fallback rather
' than rejected, so the rest of the form always sees usable numbers. Timer1_Tick is the heartbeat:
' it counts ticks to trigger the clock title, server update checks, deferred config actions and
' BID polling, and each tick it advances whichever of the run, read-config or write-config state
' machines is active. SaveButtonDO starts a write by sending two command reports and setting
' writeconfrunning, which the tick then drives. Button handlers change confblock words and show or
' hide the related controls.
Imports System.IO.Ports
Imports System.Threading
Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    'BIDVu10transblock in OBE:

    Public Sub evalBID()
        ' Reads fixed word positions: 2–14 hold BID values, 40–56 the name, 57–72 BOC settings and
        ' bit 0 of word 120 the validity flag; e.g. a year word of 120 is replaced by 16.
        BIDcapa = transblock(2)
        If BIDcapa > 25500 Then BIDcapa = 0
        BIDcharged = transblock(3)
        BIDmaxcharged = transblock(4)
        BIDchargecurrent = transblock(5)
        BIDdischarged = transblock(6)
        BIDmaxdischarged = transblock(7)
        BIDdischargecurrent = transblock(8)
        ' And 255 keeps only the low byte, so a word of 515 (0x0203) yields 3.
        BIDbatype = transblock(9) And 255
        BIDnumcell = transblock(10) And 255
        ' A cell count above 64 falls back to 1, while 0 is kept as it is.
        If BIDnumcell > 64 Then BIDnumcell = 1
        BIDcycles = transblock(11)
        BIDyear = transblock(12)
        If BIDyear > 99 Then BIDyear = 16
        BIDmonth = transblock(13)
        If BIDmonth > 12 Then BIDmonth = 12
        If BIDmonth < 1 Then BIDmonth = 1
        BIDday = transblock(14)
        If BIDday > 31 Then BIDday = 1
        If BIDday < 1 Then BIDday = 1
        ' EN puts the month first and other languages the day; month 3, day 7, year 21 gives
        ' "03.07.2021" or "07.03.2021".
        If language = "EN" Then
            BIDdate = BIDmonth.ToString("D2") & "." & BIDday.ToString("D2") & ".20" & BIDyear.ToString("D2")
        Else
            BIDdate = BIDday.ToString("D2") & "." & BIDmonth.ToString("D2") & ".20" & BIDyear.ToString("D2")
        End If

        ' The name length is clamped to 0..16; each of words 41 onward holds one character in its
        ' low byte.
        BOCbidnamelen = transblock(40)
        If BOCbidnamelen > 16 Then BOCbidnamelen = 16
        If BOCbidnamelen < 0 Then BOCbidnamelen = 0
        ' ReDim with upper bound n gives n+1 elements, so the array has one extra element after
        ' the name, which stays zero.
        ReDim BOCbidname(BOCbidnamelen)
        If BOCbidnamelen = 1 Then BOCbidname(0) = transblock(41)
        ' With length 0 the array is replaced by the conversion of an empty string, and the string
        ' is set to empty.
        If BOCbidnamelen = 0 Then
            BOCbidnameStr = ""
            BOCbidname = TextStringToByteArray(BOCbidnameStr)
        End If
        If BOCbidnamelen >= 1 Then
            For i As Integer = 0 To BOCbidnamelen - 1 Step 1
                Dim tmpbyte As Byte
                tmpbyte = transblock(41 + i) And 255
                ' Any byte outside printable ASCII 32..126 becomes a space, so the name string
                ' holds only printable characters.
                If ((tmpbyte < 32) Or (tmpbyte > 126)) Then tmpbyte = 32
                BOCbidname(i) = tmpbyte
            Next
            BOCbidnameStr = ByteArrayToTextString(BOCbidname)
        End If

        ' A capacity of 0 or above 25500 defaults to 100.
        BOCcapa = transblock(57)
        If BOCcapa > 25500 Then BOCcapa = 100
        If BOCcapa = 0 Then BOCcapa = 100
        BOCbatype = transblock(58) And 255
        If BOCbatype > 5 Then BOCbatype = 0
        BOCnumcell = transblock(59) And 255
        If BOCnumcell > 32 Then BOCnumcell = 1
        If BOCnumcell < 1 Then BOCnumcell = 1

        BOCdischarged = transblock(60)
        'ConfigTransFromblock(61)=cvsA
        BOCcvsA = transblock(61)
        ' Word 61 packs two bytes: the high byte is TMV (20..42, default 39) and the low byte CMV
        ' (28..44, default 43); 0x272B splits into 39 and 43.
        bocTMV = BOCcvsA >> 8
        If bocTMV > 42 Or bocTMV < 20 Then bocTMV = 39
        bocCMV = BOCcvsA And 255
        If bocCMV > 44 Or bocCMV < 28 Then bocCMV = 43
        ' Word 72 is read out of sequence and split the same way: high byte OOB (5..100, default
        ' 15), low byte OOIRD (5..40, default 20).
        BOCcvsB = transblock(72)
        bocOOB = BOCcvsB >> 8
        If bocOOB > 100 Or bocOOB < 5 Then bocOOB = 15
        bocOOIRD = BOCcvsB And 255
        If bocOOIRD > 40 Or bocOOIRD < 5 Then bocOOIRD = 20

        BOCcvlimit = transblock(62)
        ' A CV limit outside 225..350 falls back to the lower bound 225.
        If BOCcvlimit > 350 Or BOCcvlimit < 225 Then BOCcvlimit = 225
        BOCubatlimit = transblock(63)
        If BOCubatlimit > 860 Then BOCubatlimit = 0
        BOCcapalimit = transblock(64)
        If BOCcapalimit > 255 Then BOCcapalimit = 255
        ' Words 65–67 each pack two date and time fields, high byte first: 65 holds year and
        ' month, 66 day and hour, 67 minute and second; 0x1503 gives year 21 and month 3.
        BOCyear = transblock(65) >> 8
        If BOCyear > 99 Or BOCyear < 16 Then BOCyear = 16

        BOCmonth = transblock(65) And 255
        If BOCmonth > 12 Then BOCmonth = 12
        If BOCmonth < 1 Then BOCmonth = 1

        BOCday = transblock(66) >> 8
        If BOCday > 31 Then BOCday = 1
        If BOCday < 1 Then BOCday = 1

        BOChour = transblock(66) And 255
        If BOChour > 23 Then BOChour = 0

        BOCmin = transblock(67) >> 8
        If BOCmin > 59 Then BOCmin = 0

        BOCsec = transblock(67) And 255
        If BOCsec > 59 Then BOCsec = 0
        ' The timestamp starts with a space and has three spaces between the date and the time,
        ' using the same day/month order as BIDdate.
        If language = "EN" Then
            BOCtimestamp = " " & BOCmonth.ToString("D2") & "." & BOCday.ToString("D2") & ".20" & BOCyear.ToString("D2") & "   " & BOChour.ToString("D2") & ":" & BOCmin.ToString("D2") & ":" & BOCsec.ToString("D2")
        Else
            BOCtimestamp = " " & BOCday.ToString("D2") & "." & BOCmonth.ToString("D2") & ".20" & BOCyear.ToString("D2") & "   " & BOChour.ToString("D2") & ":" & BOCmin.ToString("D2") & ":" & BOCsec.ToString("D2")
        End If
        BOCcycles = transblock(68)

        BOCBIDchargedcopy = transblock(69)
        'kein checksum bid
        If (transblock(71) < 0 Or transblock(71) > 15) Then transblock(71) = 2
        BOCsetup1 = CByte(transblock(71))

        ' When bit 0 of word 120 is clear, clearBID overwrites everything decoded above;
        ' BOCformatted is set only when the BID is valid and word 70 equals 90.
        If (((transblock(120) And 1) <> 0)) Then
            BIDok = True
            If transblock(70) = 90 Then
                BOCformatted = True
            Else
                BOCformatted = False
            End If
        Else
            BIDok = False
            clearBID()
            BOCformatted = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the BID and BOC fields to the same fallbacks evalBID uses (capacity 100, one cell,
    ''' TMV 39, CMV 43 and so on), while BIDbatype 99, zero month and day and an empty date mark
    ''' that no BID is present.
    ''' </summary>
    Private Sub clearBID()
        BIDcapa = 0
        BIDcharged = 0
        BIDmaxcharged = 0
        BIDchargecurrent = 0
        BIDdischarged = 0
        BIDmaxdischarged = 0
        BIDdischargecurrent = 0
        BIDbatype = 99
        BIDnumcell = 0
        BIDcycles = 0
        BIDyear = 0
        BIDmonth = 0
        BIDday = 0
        BIDdate = ""
        ' Leaves the name as a single space in a two-element array, so later code gets a non-empty
        ' name.
        BOCbidnamelen = 1
        ReDim BOCbidname(BOCbidnamelen)
        BOCbidname(0) = 32
        BOCbidnameStr = " "
        BOCcapa = 100
        BOCbatype = 0
        BOCnumcell = 1

        BOCdischarged = 0
        bocTMV = 39
        bocCMV = 43
        bocOOB = 15
        bocOOIRD = 20
        BOCcvlimit = 225
        BOCubatlimit = 0
        BOCcapalimit = 0

        BOCyear = 16
        BOCmonth = 1
        BOCday = transblock(66) >> 8
        BOCday = 1
        BOChour = transblock(66) And 255
        BOChour = 0

        BOCmin = 0
        BOCsec = 0
        BOCtimestamp = ""
        BOCcycles = 0
        BOCBIDchargedcopy = 0
    End Sub

    ''' <summary>
    ''' Writes the current weekday and date into the form title; DE uses day.month.year and other
    ''' languages month.day.year, without zero padding, so the 5th of March shows as 5.3. followed
    ''' by the year.
    ''' </summary>
    Private Sub ShowClock()
        Dim wday As String
        If language = "DE" Then
            Select Case DateTime.Now.DayOfWeek
                Case DayOfWeek.Monday
                    wday = "Mon"
                Case DayOfWeek.Tuesday
                    wday = "Die"
                Case DayOfWeek.Wednesday
                    wday = "Mi"
                Case DayOfWeek.Thursday
                    wday = "Do"
                Case DayOfWeek.Friday
                    wday = "Frei"
                Case DayOfWeek.Saturday
                    wday = "Sa"
                Case DayOfWeek.Sunday
                    wday = "So"
                Case Else
                    wday = ""
            End Select
            Text = "S32 Terminal     " &
           wday & "  " &
           DateTime.Now.Day & "." &
           DateTime.Now.Month & "." &
           DateTime.Now.Year & "  " &
           DateTime.Now.ToShortTimeString
        Else
            Select Case DateTime.Now.DayOfWeek
                Case DayOfWeek.Monday
                    wday = "Mon"
                Case DayOfWeek.Tuesday
                    wday = "Tue"
                Case DayOfWeek.Wednesday
                    wday = "Wed"
                Case DayOfWeek.Thursday
                    wday = "Thu"
                Case DayOfWeek.Friday
                    wday = "Fri"
                Case DayOfWeek.Saturday
                    wday = "Sat"
                Case DayOfWeek.Sunday
                    wday = "Sun"
                Case Else
                    wday = ""
            End Select
            Text = "S32 Terminal     " &
           wday & "  " &
           DateTime.Now.Month & "." &
           DateTime.Now.Day & "." &
           DateTime.Now.Year & "  " &
           DateTime.Now.ToShortTimeString

        End If

    End Sub

    ''' <summary>
    ''' Each tick advances counters, and actions fire when a counter reaches its limit, so every
    ''' delay here is counted in ticks of Timer1: the clock every 4000 ticks, each server check
    ''' every 1000.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Mod binds tighter than +, so 65535 wraps to 1 instead of overflowing, and the counter
        ' never returns to 0 once it is running.
        aliveCtr = CUShort(aliveCtr Mod UShort.MaxValue + 1) ' tells Startup's watchdog that the main window runs
        If WindowState <> FormWindowState.Minimized Then
            ' The window position is saved every 11th tick, and only while the window is not
            ' minimized.
            PlocCtr += 1
            If PlocCtr > 10 Then
                PlocCtr = 0
                Ploc = Location
                Pleft = Left
                Ptop = Top
            End If
        End If

        ' Saturates at 65535 so the UShort-range count never overflows.
        If TimeToChanged < 65535 Then TimeToChanged += 1
        ' A nonzero sireneCtr counts as True; once set to 1 it climbs to 11 and on the next tick
        ' resets to 0 and calls Sirene once, then stays idle until it is set again.
        If sireneCtr Then
            If sireneCtr < 11 Then
                sireneCtr += 1
            Else
                sireneCtr = 0
                Sirene()
            End If
        End If

        ' Same one-shot delay as the siren, but each expiry first uses up one YellowCtr count
        ' before the Flash button turns yellow.
        If flashfwCtr Then
            If flashfwCtr < 11 Then
                flashfwCtr += 1
            Else
                flashfwCtr = 0
                If YellowCtr > 0 Then
                    YellowCtr -= 1
                Else
                    'flashfw
                    Flash.BackColor = Color.Yellow
                End If
            End If
        End If

        ' A lost USB connection restarts the BID polling delay and ends BID mode.
        If Not USBconnected Then
            BIDcheckCtr = 0
            isBID = False
        End If

        ' Deferred actions run only outside BID mode: 1 reads the config, 2 repeats reloadDO until
        ' DoAgain is 0, 3 runs the read button and 4 the save button, which SaveButton_Click sets
        ' when isBID is True.
        If isBID = False Then
            If CONFdelayed Then
                Select Case CONFdelayed
                    Case 1
                        CONFdelayed = 0
                        USB_ReadConfigFromS32DO()
                    Case 2
                        reloadDO()
                        If DoAgain = 0 Then CONFdelayed = 0
                    Case 3
                        CONFdelayed = 0
                        ReadButtonDO()
                    Case 4
                        CONFdelayed = 0
                        SaveButtonDO()
                End Select
            End If
            If UPDATEdelayed Then
                UPDATEdelayed = False
                starttransferDO()
                If started Then started = False : running = True ' as Flash_Click does after starttransfer
            End If
        End If

        ' CheckAclear runs once every 21 ticks.
        If checkaclearCtr < 20 Then
            checkaclearCtr += 1
        Else
            checkaclearCtr = 0
            CheckAclear()
        End If

        ClockCtr += 1
        If Not ClockCtr < 4000 Then
            ClockCtr = 0
            ShowClock()
        End If

        ' DoReload acts as a delay armed elsewhere by setting it above 0; from 1 it counts up to
        ' 50 and then calls reload.
        If DoReload > 0 Then
            DoReload += 1
            If Not DoReload < 50 Then
                DoReload = 0
                reload()
            End If
        End If

        ' The two server-check counters run independently, and IPonly picks the alternative check
        ' routine for each.
        CheckServerCtr += 1
        If Not CheckServerCtr < 1000 Then
            CheckServerCtr = 0
            If IPonly Then
                check4updateLight2()
            Else
                check4updateLight()
            End If
        End If

        CheckServerCtr2 += 1
        If Not CheckServerCtr2 < 1000 Then
            CheckServerCtr2 = 0
            If IPonly Then
                check4BLupdate2()
            Else
                check4BLupdate()
            End If
        End If

        ' Runs once, the first time nothing is running: it shows the CUSBgb group, repaints so it
        ' becomes visible, then connects to the HID device; Initial blocks a repeat.
        If Not running And Not readconfrunning And Not writeconfrunning And Not Initial Then
            Initial = True
            CUSBgb.Enabled = True
            CUSBgb.Visible = True
            Refresh()
            HIDDLLInterface.ConnectToHID(Me)
        End If
        ' Hides the CUSBgb group again after 151 ticks.
        If Initial And Not Initial3 And Not Initial2 Then
            InitialTimectr += 1
            If InitialTimectr > 150 Then
                Initial3 = True
                Initial2 = True
                CUSBgb.Enabled = False
                CUSBgb.Visible = False
            End If
        End If
        ' Each of the three state machines needs the other two flags False, so at most one
        ' advances per tick, and they share timectr as their tick count.
        If running And Not readconfrunning And Not writeconfrunning Then
            timectr += 1
            evalfertsch()
        End If

        If readconfrunning And Not writeconfrunning And Not running Then
            timectr += 1
            evalreadconf(isBID)
            evalreadconffertsch(isBID)
        End If

        If writeconfrunning And Not readconfrunning And Not running Then
            timectr += 1
            evalwriteconf(isBID)
            evalwriteconffertsch(isBID)
            ' The pending BID write request is cleared on every tick of a config write.
            WRITEbidREQUEST = False
        End If

        ' When idle and connected, every 61st tick polls the BID: a pending write request sends
        ' BIDw (mode 63 in I2C test), otherwise BIDr runs unless I2C testing is enabled.
        If Not CONFrunning And Not UPDATErunning And Not running And Not readconfrunning And Not writeconfrunning Then
            If USBconnected Then
                If BIDcheckCtr < 60 Then
                    BIDcheckCtr += 1
                Else
                    BIDcheckCtr = 0
                    If BIDena Or I2CtestEna Then
                        If Not WRITEbidREQUEST Then
                            If I2CtestEna = False Then BIDr()
                        Else
                            WRITEbidREQUEST = False
                            If Not I2Ctest Then
                                BIDw(bidwritemode)
                            Else
                                BIDw(63)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Telemetry type 3 needs at least one HoTT sensor, or the save is aborted; for type 4 a
    ''' changed sensor set only triggers a warning and the save goes on.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        If TELtype = 3 Then
            'TELemetry HOTT  --> >=1Sensor
            If Not hESC And Not hGAM And Not hEAM And Not hVARIO And Not hGPS Then
                If language = "DE" Then
                    MsgBox("Wählen Sie den/die HoTT Sensortype(n), die S32 darstellt, - wenigstens einen!", vbOKOnly)
                Else
                    MsgBox("Select the HoTT sensor type(s) S32 is representing, - at least one!", vbOKOnly)
                End If
                Exit Sub
            End If
        End If
        If TELtype = 4 Then
            If FUT10changed = True And FUT10didMan = False Then
                If language = "DE" Then
                    MsgBox("Sie haben die Sensor-Zusammenstellung geändert (6|10 Sensoren, mit|ohne ""ESC""), aber nicht (manually)""ASSIGN"" für das Zuweisen neuer Zeitschlitze verwendet." & vbLf & "Tun Sie das oder oder wiederholen Sie das Registrieren von S32 am Sender!", vbOKOnly)
                Else
                    MsgBox("You have changed the sensor compilation (6|10 sensors, with|without ""ESC"") but did not (manually)""ASSIGN"" new time slots!" & vbLf & "Do that or re-register S32 to the transmitter!", vbOKOnly)
                End If
            End If
        End If
        ' The sensor-change flags are cleared whether or not the warning was shown.
        FUT10changed = False
        FUT10didMan = False
        FUT10prechangedWasFUT10 = False

        ' In BID mode the save is handed to Timer1_Tick through CONFdelayed 4, and it runs there
        ' once isBID is False.
        If isBID Then
            CONFdelayed = 4
        Else
            CONFrunning = True
            SaveButtonDO()
        End If
    End Sub

    Private Sub SaveButtonDO()
        ' Word 12 packs the ESC type in the high byte and the TEL type in the low byte; ESC 13
        ' with TEL 3 gives 13*256+3 = 3331.
        confblock(12) = ((ESCtype And 255) * 256) + (TELtype And 255)
        ReadButton.Enabled = False
        SaveButton.Enabled = False
        ' Word 123 gets this fixed value before every save.
        confblock(123) = 51857
        ' The 64-byte TxBuffer is cleared so only the command byte is nonzero, then two reports
        ' are sent 20 ms apart with command bytes 67 and 87.
        For i As Integer = 0 To 63
            TxBuffer(i) = 0
        Next
        TxBuffer(0) = 67
        Send()
        Thread.Sleep(20)
        TxBuffer(0) = 87
        Send()
        started = False
        running = False
        timectr = 0
        fertsch = 0
        ' Setting writeconfrunning lets Timer1_Tick call evalwriteconf on each tick; Read and Save
        ' stay disabled here.
        writeconfrunning = True
    End Sub

    ''' <summary>
    ''' Computes the ratio in hundredths as (100*tgear + 10*hzr01val + hzr001val)/tpinion, then
    ''' splits it into whole, tenth and hundredth digits; tgear 50 and tpinion 12 give 5000/12,
    ''' which is stored as 417 and split into 4, 1 and 7.
    ''' </summary>
    Private Sub RatioByGear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RatioByGear.Click
        RatioByGear.Visible = False
        RatioNumerical.Visible = True
        ratiotype = 0
        ' ratiotype is 1 when the gear value has a fractional part, otherwise 0.
        If hzr01val > 0 Or hzr001val > 0 Then ratiotype = 1
        confblock(6) = ratiotype
        If tpinion > 0 Then
            '1. Berechnung
            Dim tmp1ratio, tmpr1, tmpr01 As Integer
            tmp1ratio = ((100 * tgear) + (10 * hzr01val) + hzr001val) / tpinion
            tmpr1 = CInt(tmp1ratio / 100)
            ' CInt rounds to nearest, so each digit is stepped down by one when rounding overshot;
            ' for 417 the tenths first round to 2, giving 420 > 417, and drop to 1.
            If (tmpr1 * 100) > tmp1ratio Then tmpr1 = tmpr1 - 1
            tmpr01 = CInt((tmp1ratio - (tmpr1 * 100)) / 10)
            If ((tmpr1 * 100) + (tmpr01 * 10)) > tmp1ratio Then tmpr01 = tmpr01 - 1
            r001v = tmp1ratio - (tmpr1 * 100) - (tmpr01 * 10)

            ' Only ratios below 51 reach the controls; r001v is updated either way.
            If tmpr1 < 51 Then
                r1v = tmpr1
                r01v = tmpr01
                R1.Value = CDec(r1v)
                R01.Value = CDec(r01v)
                R001.Value = CDec(r001v)
            End If

        End If
        usegear = True
        justchecked = True
    End Sub

    ''' <summary>
    ''' Also handles Button5; ratiotype 2 tells the device to use the numeric ratio instead of gear
    ''' data.
    ''' </summary>
    Private Sub RatioNumerical_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RatioNumerical.Click, Button5.Click
        RatioByGear.Visible = True
        RatioNumerical.Visible = False
        ratiotype = 2
        confblock(6) = ratiotype      'changed to => ignore gear info
        usegear = False
        justchecked = True
    End Sub

    ''' <summary>
    ''' Shows the baud rate correction control and its label and swaps the expert button for the
    ''' cover button; BRCcover_Click undoes this.
    ''' </summary>
    Private Sub BRCexpert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BRCexpert.Click
        BRCexpert.Visible = False
        BRCcover.Visible = True
        BaudrateCorr.Visible = True
        BRClabel.Visible = True
    End Sub

    Private Sub BRCcover_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BRCcover.Click
        BRCexpert.Visible = True
        BRCcover.Visible = False
        BaudrateCorr.Visible = False
        BRClabel.Visible = False
    End Sub

    ''' <summary>
    ''' Negative corrections are stored as 255 plus the value, so -1 becomes 254 and -5 becomes 250;
    ''' word 86 keeps only the low byte.
    ''' </summary>
    Private Sub BaudrateCorr_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BaudrateCorr.ValueChanged
        If BaudrateCorr.Value >= 0 Then
            BRC = Convert.ToInt32(BaudrateCorr.Value)
        Else
            BRC = Convert.ToInt32(255 + BaudrateCorr.Value)
        End If
        confblock(86) = BRC And 255
    End Sub

    ''' <summary>
    ''' Toggles the option, with its state kept in word 91 as 1 or 0.
    ''' </summary>
    Private Sub Mopto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mopto.Click
        If Not MEZONopto Then
            Mopto.BackColor = Color.LawnGreen
            MEZONopto = True
            confblock(91) = 1
        Else
            Mopto.BackColor = Color.LightGray
            MEZONopto = False
            confblock(91) = 0
        End If
    End Sub

    ''' <summary>
    ''' Toggling HW460 switches ESC type 13 to 15 and back; after switching to 15, the C200 state
    ''' decides whether the shunt and capacity controls show, and switching back to 13 always shows
    ''' them.
    ''' </summary>
    Private Sub HWv460_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HWv460.Click
        If Not HW460 Then
            HWv460.BackColor = Color.LawnGreen
            HW460 = True
            If ESCtype = 13 Then
                ESCtype = 15
                If C200 Then
                    C200button.BackColor = Color.LawnGreen
                    GBimotshunt.Visible = True
                    CapLimitLabel.Visible = True
                    CapaLimit.Visible = True
                    CapLimitUnit.Visible = True
                    mAhPreWarnButton.Visible = True
                    GBimotalarm.Visible = True
                Else
                    C200button.BackColor = Color.LightGray
                    GBimotshunt.Visible = False
                    CapLimitLabel.Visible = False
                    CapaLimit.Visible = False
                    CapLimitUnit.Visible = False
                    mAhPreWarnButton.Visible = False
                    GBimotalarm.Visible = False
                    CapaLimit.Value = 0
                End If
            End If
        Else
            HWv460.BackColor = Color.LightGray
            HW460 = False
            If ESCtype = 15 Then
                ESCtype = 13
                GBimotshunt.Visible = True
                CapLimitLabel.Visible = True
                CapaLimit.Visible = True
                CapLimitUnit.Visible = True
                mAhPreWarnButton.Visible = True
                GBimotalarm.Visible = True
            End If
        End If
        CheckAclear()
    End Sub

    Private Sub C200button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles C200button.Click
        If ESCtype = 13 And HW460 = True Then ESCtype = 15
        If TELtype = 6 Then
            If Not muted Then
                My.Computer.Audio.Play(My.Resources.t3_terminated, AudioPlayMode.Background)

            End If
            If language = "DE" Then
                MsgBox("Die gewählte Telemetrie verhindert das Verwenden des C200." & vbLf & "Sensor abgewählt", vbOKOnly)
            Else
                MsgBox("The selected telemetry prevents the use of the C200." & vbLf & "Sensor deselected", vbOKOnly)
            End If
            C200button.BackColor = Color.LightGray
            C200 = False
            If ESCtype = 8 Then ESCtype = 7
            confblock(26) = 0
            GBimotshunt.Visible = False
            CheckPins()
        Else
            If Not C200 Then
                C200 = True
                confblock(26) = 1
                C200button.BackColor = Color.LawnGreen
                GBimotshunt.Visible = True
                CapLimitLabel.Visible = True
                CapaLimit.Visible = True
                CapLimitUnit.Visible = True
                mAhPreWarnButton.Visible = True
                GBimotalarm.Visible = True

                ' Turning C200 on turns the AC3 current sensor off and moves ESC 120 to 12 and 7
                ' to 8.
                AC3CS = False
                AC3CurrentSensor.BackColor = Color.LightGray

                If ESCtype = 120 Then ESCtype = 12
                If ESCtype = 7 Then ESCtype = 8
            Else
                C200 = False
                confblock(26) = 0
                C200button.BackColor = Color.LightGray
                ' Turning C200 off hides the shunt and capacity controls only for ESC types 0, 8
                ' and 15, then maps 8 back to 7.
                If ESCtype = 0 Or ESCtype = 8 Or ESCtype = 15 Then
                    GBimotshunt.Visible = False
                    CapLimitLabel.Visible = False
                    CapaLimit.Visible = False
                    CapLimitUnit.Visible = False
                    mAhPreWarnButton.Visible = False
                    GBimotalarm.Visible = False
                End If
                If ESCtype = 8 Then ESCtype = 7
            End If
            CheckPins()
        End If
    End Sub

    ''' <summary>
    ''' Zeros 21 confblock words (2, 13–19, 57–59, 69–73, 107–108, 111–113) and the first 20 entries
    ''' of ALARMatall.
    ''' </summary>
    Private Sub ClearAlarmThresholds()
        confblock(2) = 0
        For k As Integer = 13 To 19
            confblock(k) = 0
        Next

        For k As Integer = 57 To 59
            confblock(k) = 0
        Next
        For k As Integer = 69 To 73
            confblock(k) = 0
        Next
        For k As Integer = 107 To 108
            confblock(k) = 0
        Next
        For k As Integer = 111 To 113
            confblock(k) = 0
        Next

        For k As Integer = 0 To 19
            ALARMatall(k) = 0
        Next
    End Sub

End Class
