' Turns gear, motor pole and calibration entries into words of the confblock array, and switches
' the interface language. Pinion, main gear and the gear's tenths and hundredths fields together
' give a gear ratio. That ratio is split into integer part r1v and digits r01v and r001v, which
' R1, R01 and R001 also let the user set, and each ratio path ends by packing them into
' confblock(7). The handlers share tgear, tpinion, hzr01val and hzr001val, and assigning a
' control's Value raises its ValueChanged event, so one handler can set off others midway. The
' language handlers keep bit value 2 of confblock(122) and a file at SetupLangPath in step.
Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Negative calibration values are shifted by 255 before only the low byte is kept, so -3
    ''' becomes 252 in confblock(20); zero and positive values go in unchanged.
    ''' </summary>
    Private Sub ImotCal_ValueChanged(sender As Object, e As EventArgs) Handles ImotCal.ValueChanged
        If ImotCal.Value < 0 Then
            imotcalval = Convert.ToInt32(255 + ImotCal.Value)
        Else
            imotcalval = Convert.ToInt32(ImotCal.Value)
        End If
        confblock(20) = CUShort(imotcalval And 255)
    End Sub

    Private Sub Poles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Poles.SelectedIndexChanged, ComboBox3.SelectedIndexChanged
        If selb4() Then Exit Sub
        ' 99 marks that no listed motor name matched.
        npoles = 99

        ' Listed names carry a leading space and must match the text exactly, including case.
        Select Case Poles.Text
            Case " KIRA"
                npoles = 2
            Case " FUN"
                npoles = 2
            Case " KBM"
                npoles = 4
            Case " Align250SP"
                npoles = 6
            Case " Align400x"
                npoles = 6
            Case " Align450x"
                npoles = 6
            Case " Align500x"
                npoles = 6
            Case " Align600x"
                npoles = 6
            Case " Align650x"
                npoles = 6
            Case " HK2221"
                npoles = 6
            Case " HK3026-1600"
                npoles = 6
            Case " HK3026-1900"
                npoles = 6
            Case " TANGO"
                npoles = 6
            Case " A40"
                npoles = 8
            Case " A50 ET"
                npoles = 8
            Case " HK3026-1000"
                npoles = 8
            Case " HK3026-1210"
                npoles = 8
            Case " HK4015"
                npoles = 8
            Case " HK4020"
                npoles = 8
            Case " HK4025"
                npoles = 8
            Case " HK4035-xxx"
                npoles = 8
            Case " HK4225"
                npoles = 8
            Case " Align700M"
                npoles = 10
            Case " Align700MX"
                npoles = 10
            Case " PYRO"
                npoles = 10
            Case " HK3026-880"
                npoles = 10
            Case " HK3026-1400"
                npoles = 10
            Case " HKIII 4025"
                npoles = 10
            Case " HK4035-560"
                npoles = 10
            Case " ORBIT 25-08"
                npoles = 10
            Case " ORBIT 30-12"
                npoles = 10
            Case " PYRO xxx"
                npoles = 10
            Case " PYRO 600-11"
                npoles = 10
            Case " PYRO 600-12"
                npoles = 10
            Case " PYRO 650"
                npoles = 10
            Case " PYRO 700"
                npoles = 10
            Case " KORA"
                npoles = 14
            Case " KORATOP"
                npoles = 14
            Case " PYRO 600-8"
                npoles = 14
            Case " PYRO 600-9"
                npoles = 14
            Case " DANCER"
                npoles = 16
            Case Else
        End Select
        ' Text outside the list must be a plain non-negative number, since CInt or CUInt raise an
        ' exception otherwise; typing 12 gives 12 poles.
        If npoles = 99 Then npoles = CUInt(CInt(Poles.Text))
        PoleDis.Text = npoles.ToString
        confblock(5) = CUShort(npoles)
    End Sub

    ''' <summary>
    ''' Whichever linked control raised the event, the value is read from Pinion.
    ''' </summary>
    Private Sub Pinion_ValueChanged(sender As Object, e As EventArgs) Handles Pinion.ValueChanged, NumericUpDown13.ValueChanged
        If selb4() Then Exit Sub
        Dim temp As Integer
        ' Kept so a pinion larger than the main gear can be rolled back.
        temp = tpinion
        tpinion = Convert.ToInt32(Pinion.Value)
        If tpinion > tgear Then
            ' A justreading_tpinion of 1 silences the beep, but the rollback still happens.
            If justreading_tpinion <> 1 Then Beep()
            tpinion = temp
            ' Assigning Value raises this handler again with the restored count, which then passes
            ' the check.
            Pinion.Value = tpinion
        End If
        confblock(8) = CUShort(tpinion)
        If tpinion > 0 Then
            ' Main gear in hundredths of a tooth, divided by the pinion, gives the ratio times
            ' 100, rounded by CInt. Example: gear 150, fractions 0, pinion 13 gives 15000/13 =
            ' 1153.85, so 1154.
            Dim temp2 As Integer = CInt(((100 * tgear) + (10 * hzr01val) + hzr001val) / tpinion)
            ' CInt rounds to nearest, so the integer part is stepped back when rounding went up:
            ' CInt(11.54) is 12, 1200 exceeds 1154, leaving 11.
            Dim temp3 As Integer = CInt(temp2 / 100)
            If temp3 * 100 > temp2 Then
                temp3 = temp3 - 1
            End If
            ' Same correction for the tenths digit: 54/10 rounds to 5, and 1150 does not exceed
            ' 1154, so it stays; the hundredths left over are 4.
            Dim temp4 As Integer = CInt((temp2 - temp3 * 100) / 10)
            If (temp3 * 100 + temp4 * 10) > temp2 Then
                temp4 = temp4 - 1
            End If
            ' Only an integer part below 51 reaches the controls; a larger result leaves r1v,
            ' r01v and r001v at their previous values.
            If temp3 < 51 Then
                r001v = temp2 - temp3 * 100 - temp4 * 10
                r1v = temp3
                r01v = temp4
                R1.Value = CDec(r1v)
                R01.Value = CDec(r01v)
                R001.Value = CDec(r001v)
            End If
        End If
        ' Integer part goes in the low byte and tenths plus hundredths in the high byte: 11.54
        ' becomes 11 + 54*256 = 13835. These lines run even when the digits were not updated,
        ' storing the previous ones again.
        ratio0 = CUShort(r1v)
        ratio1 = CUShort((10 * r01v) + r001v)
        ratio = CUShort(ratio0 + (ratio1 * 256))
        confblock(7) = ratio
    End Sub

    ''' <summary>
    ''' Mirrors Pinion_ValueChanged from the gear side, rejecting a main gear smaller than a nonzero
    ''' pinion; while the pinion is 0 any value is accepted.
    ''' </summary>
    Private Sub Maingear_ValueChanged(sender As Object, e As EventArgs) Handles Maingear.ValueChanged, NumericUpDown16.ValueChanged
        If selb4() Then Exit Sub
        Dim temp As Integer = CInt(tgear)
        tgear = Convert.ToInt32(Maingear.Value)
        If tpinion > 0 And tpinion > tgear Then
            If justreading_tgear <> 1 Then Beep()
            tgear = temp
            Maingear.Value = CDec(tgear)
        End If
        ' Each reset that changes a value raises that fraction handler, which recomputes
        ' confblock(9) and the ratio with the new tgear before the lines below repeat it.
        HZR01.Value = 0
        HZR001.Value = 0
        ' Whole teeth go in the low byte and the fraction in hundredths in the high byte: 150
        ' teeth plus .25 gives 150 + 25*256 = 6550.
        confblock(9) = CUShort(tgear + (256 * ((10 * hzr01val) + hzr001val)))
        If tpinion > 0 Then
            Dim temp2 As Integer = CInt(((100 * tgear) + (10 * hzr01val) + hzr001val) / tpinion)
            Dim temp3 As Integer = CInt(temp2 / 100)
            If temp3 * 100 > temp2 Then
                temp3 = temp3 - 1
            End If
            Dim temp4 As Integer = CInt((temp2 - temp3 * 100) / 10)
            If (temp3 * 100 + temp4 * 10) > temp2 Then
                temp4 = temp4 - 1
            End If
            If temp3 < 51 Then
                r001v = temp2 - temp3 * 100 - temp4 * 10
                r1v = temp3
                r01v = temp4
                R1.Value = CDec(r1v)
                R01.Value = CDec(r01v)
                R001.Value = CDec(r001v)
            End If
        End If
        ratio0 = CUShort(r1v)
        ratio1 = CUShort((10 * r01v) + r001v)
        ratio = CUShort(ratio0 + (ratio1 * 256))
        confblock(7) = ratio
    End Sub

    ''' <summary>
    ''' Stores the tenths of the main gear, then repeats the ratio derivation of Pinion_ValueChanged
    ''' with the new value.
    ''' </summary>
    Private Sub HZR01_ValueChanged(sender As Object, e As EventArgs) Handles HZR01.ValueChanged, NumericUpDown18.ValueChanged
        If selb4() Then Exit Sub
        hzr01val = Convert.ToInt32(HZR01.Value)
        confblock(9) = CUShort(tgear + (256 * ((10 * hzr01val) + hzr001val)))
        If tpinion > 0 Then
            Dim temp As Integer = CInt(((100 * tgear) + (10 * hzr01val) + hzr001val) / tpinion)
            Dim temp2 As Integer = CInt(temp / 100)
            If temp2 * 100 > temp Then
                temp2 = temp2 - 1
            End If
            Dim temp3 As Integer = CInt((temp - temp2 * 100) / 10)
            If (temp2 * 100 + temp3 * 10) > temp Then
                temp3 = temp3 - 1
            End If
            If temp2 < 51 Then
                r001v = temp - (temp2 * 100) - (temp3 * 10)
                r1v = temp2
                r01v = temp3
                R1.Value = CDec(r1v)
                R01.Value = CDec(r01v)
                R001.Value = CDec(r001v)
            End If
        End If
        ratio0 = CUShort(r1v)
        ratio1 = CUShort((10 * r01v) + r001v)
        ratio = CUShort(ratio0 + (ratio1 * 256))
        confblock(7) = ratio
    End Sub

    ''' <summary>
    ''' Same as HZR01_ValueChanged, for the hundredths digit of the main gear.
    ''' </summary>
    Private Sub HZR001_ValueChanged(sender As Object, e As EventArgs) Handles HZR001.ValueChanged, NumericUpDown22.ValueChanged
        If selb4() Then Exit Sub
        hzr001val = Convert.ToInt32(HZR001.Value)
        confblock(9) = CUShort(tgear + (256 * ((10 * hzr01val) + hzr001val)))
        If tpinion > 0 Then
            Dim temp As Integer = CInt(((100 * tgear) + (10 * hzr01val) + hzr001val) / tpinion)
            Dim temp2 As Integer = CInt(temp / 100)
            If temp2 * 100 > temp Then
                temp2 = temp2 - 1
            End If
            Dim temp3 As Integer = CInt((temp - temp2 * 100) / 10)
            If (temp2 * 100 + temp3 * 10) > temp Then
                temp3 = temp3 - 1
            End If
            If temp2 < 51 Then
                r001v = temp - (temp2 * 100) - (temp3 * 10)
                r1v = temp2
                r01v = temp3
                R1.Value = CDec(r1v)
                R01.Value = CDec(r01v)
                R001.Value = CDec(r001v)
            End If
        End If
        ratio0 = CUShort(r1v)
        ratio1 = CUShort((10 * r01v) + r001v)
        ratio = CUShort(ratio0 + (ratio1 * 256))
        confblock(7) = ratio
    End Sub

    ''' <summary>
    ''' At an integer part of 50 or above the decimal digits are forced to zero, so 50 can only be
    ''' set as 50.00.
    ''' </summary>
    Private Sub R1_ValueChanged(sender As Object, e As EventArgs) Handles R1.ValueChanged, NumericUpDown20.ValueChanged
        If selb4() Then Exit Sub
        r1v = Convert.ToInt32(R1.Value)
        If r1v >= 50 Then
            r01v = 0
            r001v = 0
            ' Clearing a nonzero R01 raises R01_ValueChanged, which sees r1v of 50 or more and
            ' beeps unless justreading_r01v is 1.
            R01.Value = 0
            R001.Value = 0
        End If
        ratio0 = CUShort(r1v)
        ratio1 = CUShort((10 * r01v) + r001v)
        ratio = CUShort(ratio0 + (ratio1 * 256))
        confblock(7) = ratio
    End Sub

    ''' <summary>
    ''' A tenths digit is kept only while the integer part is below 50; otherwise both decimal
    ''' digits snap back to zero, with a beep unless justreading_r01v is 1.
    ''' </summary>
    Private Sub R01_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown17.ValueChanged, R01.ValueChanged
        If selb4() Then Exit Sub
        r01v = Convert.ToInt32(R01.Value)
        If r1v >= 50 Then
            If justreading_r01v <> 1 Then Beep()
            r01v = 0
            r001v = 0
            R01.Value = 0
            R001.Value = 0
        End If
        ratio0 = CUShort(r1v)
        ratio1 = CUShort((10 * r01v) + r001v)
        ratio = CUShort(ratio0 + (ratio1 * 256))
        confblock(7) = ratio
    End Sub

    ''' <summary>
    ''' Same rule as R01_ValueChanged for the hundredths digit, with its own justreading_r001v flag.
    ''' </summary>
    Private Sub R001_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown15.ValueChanged, R001.ValueChanged
        If selb4() Then Exit Sub
        r001v = Convert.ToInt32(R001.Value)
        If r1v >= 50 Then
            If justreading_r001v <> 1 Then Beep()
            r01v = 0
            r001v = 0
            R01.Value = 0
            R001.Value = 0
        End If
        ratio0 = CUShort(r1v)
        ratio1 = CUShort((10 * r01v) + r001v)
        ratio = CUShort(ratio0 + (ratio1 * 256))
        confblock(7) = ratio
    End Sub

    ''' <summary>
    ''' Returns False, so the early exit at the top of each handler never fires in the shown code.
    ''' </summary>
    Private Function selb4() As Boolean
        Return False
    End Function

    Private Sub DE_Click(sender As Object, e As EventArgs) Handles DE.Click
        language = "DE"
        DEbutton.Checked = True
        makeDE()
        ShowClock()
        Dim temp As UShort
        ' 65533 clears only the bit with value 2, and adding 2 sets it, marking German in
        ' confblock(122) without touching other bits.
        temp = CUShort(confblock(122) And 65533)
        confblock(122) = CUShort(temp + 2)
        ' File.Create overwrites any existing file; its presence, holding the two bytes of "ON",
        ' records German, as GetBytes adds no byte order mark despite the True argument.
        Dim fc As System.IO.FileStream = System.IO.File.Create(SetupLangPath)
        Dim msg As Byte() = New System.Text.UTF8Encoding(True).GetBytes("ON")
        fc.Write(msg, 0, msg.Length)
        fc.Close()
        NAZAlabel.Text = "Special für Graupner/SJ: Nur HoTT Telemetrie" & vbLf & "                               -----" & vbLf & "BETA Release!" & vbLf & "S32 emuliert einen 11-byte D Type Sensorhub" & vbLf & "Verbindung: PX4 Port ""SERIAL 4/5"" (4)" & vbLf & "PX4 Setup: SD:\etc\extras.txt ""/dev/ttyS6""" & vbLf & "           oder Parameter in Mission Planner" & vbLf & "-----" & vbLf & "Z.z. weder PX4-spezieller HoTT Text Mode" & vbLf & "noch spezielles Logging."

    End Sub

    ''' <summary>
    ''' Repeats DE_Click step for step for the other German control.
    ''' </summary>
    Private Sub DEbutton_Click(sender As Object, e As EventArgs) Handles DEbutton.Click
        language = "DE"
        DEbutton.Checked = True
        makeDE()
        ShowClock()
        Dim temp As UShort
        temp = CUShort(confblock(122) And 65533)
        confblock(122) = CUShort(temp + 2)
        Dim fc As System.IO.FileStream = System.IO.File.Create(SetupLangPath)
        Dim msg As Byte() = New System.Text.UTF8Encoding(True).GetBytes("ON")
        fc.Write(msg, 0, msg.Length)
        fc.Close()
        NAZAlabel.Text = "Special für Graupner/SJ: Nur HoTT Telemetrie" & vbLf & "                               -----" & vbLf & "BETA Release!" & vbLf & "S32 emuliert einen 11-byte D Type Sensorhub" & vbLf & "Verbindung: PX4 Port ""SERIAL 4/5"" (4)" & vbLf & "PX4 Setup: SD:\etc\extras.txt ""/dev/ttyS6""" & vbLf & "           oder Parameter in Mission Planner" & vbLf & "-----" & vbLf & "Z.z. weder PX4-spezieller HoTT Text Mode" & vbLf & "noch spezielles Logging."
    End Sub

    Private Sub EN_Click(sender As Object, e As EventArgs) Handles EN.Click
        language = "EN"
        ENbutton.Checked = True
        makeEN()
        ShowClock()
        Dim temp As UShort
        ' Clears the bit with value 2 and leaves it cleared, the English state of confblock(122).
        temp = CUShort(confblock(122) And 65533)
        confblock(122) = temp
        ' Removing the marker file records English; when it is already gone nothing is deleted.
        If System.IO.File.Exists(SetupLangPath) = True Then
            My.Computer.FileSystem.DeleteFile(SetupLangPath)
        End If
        NAZAlabel.Text = "Special for Graupner/SJ: HoTT telemetry only" & vbLf & "                               -----" & vbLf & "BETA release!" & vbLf & "S32 emulating an 11-byte D type sensor hub" & vbLf & "Connect to PX4 port ""SERIAL 4/5"" (4)" & vbLf & "PX4 setup: SD:\etc\extras.txt ""/dev/ttyS6""" & vbLf & "           or parameter in Mission Planner" & vbLf & "-----" & vbLf & "Neither PX4-special HoTT text mode yet" & vbLf & "nor special logging."

    End Sub

    ''' <summary>
    ''' Repeats EN_Click step for step for the other English control.
    ''' </summary>
    Private Sub ENbutton_Click(sender As Object, e As EventArgs) Handles ENbutton.Click
        language = "EN"
        ENbutton.Checked = True
        makeEN()
        ShowClock()
        Dim temp As UShort
        temp = CUShort(confblock(122) And 65533)
        confblock(122) = temp
        If System.IO.File.Exists(SetupLangPath) = True Then
            My.Computer.FileSystem.DeleteFile(SetupLangPath)
        End If
        NAZAlabel.Text = "Special for Graupner/SJ: HoTT telemetry only" & vbLf & "                               -----" & vbLf & "BETA release!" & vbLf & "S32 emulating an 11-byte D type sensor hub" & vbLf & "Connect to PX4 port ""SERIAL 4/5"" (4)" & vbLf & "PX4 setup: SD:\etc\extras.txt ""/dev/ttyS6""" & vbLf & "           or parameter in Mission Planner" & vbLf & "-----" & vbLf & "Neither PX4-special HoTT text mode yet" & vbLf & "nor special logging."
    End Sub

End Class
