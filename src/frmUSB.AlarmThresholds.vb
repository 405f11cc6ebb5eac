' Alarm-threshold and voltage-sensor handlers for the form: each control change packs its value
' into a word of the shared confblock array, sets or clears one slot of ALARMatall, and then calls
' CheckAclear, which shows the clear-alarms button only when a flag is set and an alarm control is
' visible. Several words are shared by more than one handler, so each handler masks off only its
' own bits and keeps the rest. Paired greater/less controls toggle each other through their
' CheckedChanged events and write a direction bit into the same word that holds the level. The two
' sensor combo boxes instead store 3-bit codes in confblock(29) and then call CheckPins.
Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the chosen text to a 3-bit code (none 0, S1 1, S3 2, S20 3, C1 4) and a divider in
    ''' voltDiv. Any other text leaves the code at 0 and voltDiv unchanged.
    ''' </summary>
    Private Sub VoltSENSOR1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles VoltSENSOR1.SelectedIndexChanged
        Dim tempVdiv As UInt16 = 0
        ' Choosing none hides the alarm group and zeroes its inputs. The handlers of those
        ' controls, when their values change, then clear ALARMatall(12) and the greater/less bit
        ' in confblock(107).
        If VoltSENSOR1.Text = "none" Then
            voltDiv = 0
            GBv1alarm.Visible = False
            V1select.Value = 0
            V01select.Value = 0
            V1gt.Checked = True
        End If
        If VoltSENSOR1.Text = "S1" Then
            tempVdiv = 1
            voltDiv = 1
            If language = "DE" Then
                MsgBox("Vorsicht! S32 könnte zerstört werden! Verwenden Sie unseren CVS16 dafür.")
            Else
                MsgBox("Caution! S32 could be destroyed! Use our CVS16 for that.")
            End If

        End If
        If VoltSENSOR1.Text = "S3" Then
            tempVdiv = 2
            voltDiv = 3
            If language = "DE" Then
                MsgBox("Sie benötigen einen externen Spannungsteiler 1:3. Vorsicht! S32 könnte zerstört werden!" & vbLf & "Verwenden Sie unseren CVS16 dafür.")
            Else
                MsgBox("You need an external voltage divider 1:3. Caution! S32 could be destroyed!" & vbLf & "Use our CVS16 for that.")
            End If
        End If
        If VoltSENSOR1.Text = "S20" Then
            tempVdiv = 3
            voltDiv = 20
            If language = "DE" Then
                MsgBox("Sie benötigen einen externen Spannungsteiler 1:20. Vorsicht! S32 könnte zerstört werden!" & vbLf & "Verwenden Sie unseren CVS16 dafür.")
            Else
                MsgBox("You need an external voltage divider 1:20. Caution! S32 could be destroyed!" & vbLf & "Use our CVS16 for that.")
            End If
        End If
        If VoltSENSOR1.Text = "C1" Then
            tempVdiv = 4
            voltDiv = 193
        End If

        ' Mask &H38 keeps bits 3-5, which are sensor 2's code, and clears bits 0-2 and everything
        ' above bit 5. Example: 0x1A (sensor 2 code 3, sensor 1 code 2) becomes 0x18, and choosing
        ' C1 adds 4 to give 0x1C.
        Dim tempfill As UInt16 = confblock(29) And &H38
        confblock(29) = tempfill + tempVdiv
        CheckPins()


    End Sub

    ''' <summary>
    ''' Same mapping as VoltSENSOR1, but the code goes to bits 3-5 of confblock(29) and C2 sets
    ''' voltDiv2 to 194.
    ''' </summary>
    Private Sub VoltSENSOR2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles VoltSENSOR2.SelectedIndexChanged
        Dim tempVdiv As UInt16 = 0
        If VoltSENSOR2.Text = "none" Then
            voltDiv2 = 0

            GBv2alarm.Visible = False
            V2select.Value = 0
            V02select.Value = 0
            V2gt.Checked = True
        End If
        If VoltSENSOR2.Text = "S1" Then
            tempVdiv = 1
            voltDiv2 = 1
            If language = "DE" Then
                MsgBox("Vorsicht! S32 könnte zerstört werden! Verwenden Sie unseren CVS16 dafür.")
            Else
                MsgBox("Caution! S32 could be destroyed! Use our CVS16 for that.")
            End If
        End If
        If VoltSENSOR2.Text = "S3" Then
            tempVdiv = 2
            voltDiv2 = 3
            If language = "DE" Then
                MsgBox("Sie benötigen einen externen Spannungsteiler 1:3. Vorsicht! S32 könnte zerstört werden!" & vbLf & "Verwenden Sie unseren CVS16 dafür.")
            Else
                MsgBox("You need an external voltage divider 1:3. Caution! S32 could be destroyed!" & vbLf & "Use our CVS16 for that.")
            End If
        End If
        If VoltSENSOR2.Text = "S20" Then
            If language = "DE" Then
                MsgBox("Sie benötigen einen externen Spannungsteiler 1:20. Vorsicht! S32 könnte zerstört werden!" & vbLf & "Verwenden Sie unseren CVS16 dafür.")
            Else
                MsgBox("You need an external voltage divider 1:20. Caution! S32 could be destroyed!" & vbLf & "Use our CVS16 for that.")
            End If
            tempVdiv = 3
            voltDiv2 = 20
        End If
        If VoltSENSOR2.Text = "C2" Then
            tempVdiv = 4
            voltDiv2 = 194

        End If

        ' Mask &H7 keeps sensor 1's code in bits 0-2, and multiplying by 8 shifts this code into
        ' bits 3-5. Example: S20 with sensor 1 at code 2 gives 24 + 2 = 26.
        Dim tempfill As UInt16 = confblock(29) And &H7
        confblock(29) = (8 * tempVdiv) + tempfill
        CheckPins()

    End Sub

    ''' <summary>
    ''' Enables the clear button only if both conditions hold: some ALARMatall slot from 0 to 19 is
    ''' nonzero, and at least one alarm control is visible or a speed alarm is configured. Otherwise
    ''' the button is hidden and NumberOfAlarmlines is forced back to 0.
    ''' </summary>
    Private Sub CheckAclear()
        Dim tempboo As Boolean = False
        For i = 0 To 19
            If ALARMatall(i) Then
                tempboo = True
            End If
        Next
        Dim alarmson = False
        If CapaLimit.Visible Then alarmson = True
        If VolLimit0.Visible Then alarmson = True
        If tempPAlimit.Visible Then alarmson = True
        If GBcvsalarm.Visible Then alarmson = True
        If GBhvbecalarm.Visible Then alarmson = True
        If GBubecdipalarm.Visible Then alarmson = True
        If GBimotalarm.Visible Then alarmson = True
        If GBv1alarm.Visible Then alarmson = True
        If GBv2alarm.Visible Then alarmson = True
        If GBt1alarm.Visible Then alarmson = True
        If GBt2t3alarms.Visible Then alarmson = True
        If GBspeedalarms.Visible Then alarmson = True
        ' A speed alarm counts only when PPR is positive and at least one rpm limit is set, even
        ' if no speed group is visible.
        If PPR > 0 And (LerpmMin > 0 Or LerpmMax > 0) Then alarmson = True


        If alarmson And tempboo Then
            ClearAlarms.Enabled = True
            ClearAlarms.BackColor = Color.Red
            ClearAlarms.Visible = True
            NumberOfAlarmlines.Enabled = True
        Else
            ClearAlarms.Enabled = False
            ClearAlarms.BackColor = Color.LightGray
            ClearAlarms.Visible = False
            NumberOfAlarmlines.Enabled = False
            NumberOfAlarmlines.Value = 0
        End If

    End Sub

    ''' <summary>
    ''' CAPalarmSET is set to True on both branches. Only ALARMatall(0) follows whether the limit is
    ''' zero.
    ''' </summary>
    Private Sub CapaLimit_ValueChanged(sender As Object, e As EventArgs) Handles CapaLimit.ValueChanged
        If CapaLimit.Value > 0 Then
            CAPalarmSET = True
            ALARMatall(0) = 1
        Else
            CAPalarmSET = True
            ALARMatall(0) = 0
        End If
        Lcap = CapaLimit.Value
        ' Lcap fills the low byte of confblock(13). The high byte, which includes the UBECdipCB
        ' flag in bit 8, is kept. Example: 0x0100 with a limit of 35 gives 0x0123. The limit must
        ' stay below 256 to leave the high byte intact.
        Dim tempfill As UInt16 = confblock(13) And &HFF00
        confblock(13) = tempfill + Lcap
        CheckAclear()

    End Sub


    Private Sub VolLimit0_ValueChanged(sender As Object, e As EventArgs) Handles VolLimit0.ValueChanged

        If VolLimit0.Value > 0 Then
            ALARMatall(1) = 1
        Else
            ALARMatall(1) = 0
        End If
        ' confblock(14) is a decimal pair, tens times 10 plus units. Subtracting the tens extracts
        ' the units digit that VolLimit1 wrote. Example: 125 with VolLimit0 set to 13 gives 130 +
        ' 5 = 135.
        Dim templlLu1 As UInt16 = confblock(14) - Int(confblock(14) / 10) * 10
        Lubat = VolLimit0.Value * 10 + templlLu1
        confblock(14) = Lubat
        CheckAclear()
    End Sub

    Private Sub VolLimit1_ValueChanged(sender As Object, e As EventArgs) Handles VolLimit1.ValueChanged
        If VolLimit1.Value > 0 Then
            ALARMatall(2) = 1
        Else
            ALARMatall(2) = 0
        End If
        ' Truncating to whole tens keeps VolLimit0's part: 135 with VolLimit1 set to 7 becomes
        ' 137. This only holds while VolLimit1 stays between 0 and 9.
        Dim templlLu0 As UInt16 = (Int(confblock(14) / 10)) * 10
        Lubat = templlLu0 + VolLimit1.Value
        confblock(14) = Lubat
        CheckAclear()
    End Sub

    Private Sub tempPAlimit_ValueChanged(sender As Object, e As EventArgs) Handles tempPAlimit.ValueChanged

        If tempPAlimit.Value > 0 Then
            ALARMatall(3) = 1
        Else
            ALARMatall(3) = 0
        End If

        ' The whole word is replaced with the low byte of the limit, so nothing else is stored in
        ' confblock(15).
        confblock(15) = tempPAlimit.Value And &HFF
        CheckAclear()

    End Sub

    Private Sub ImotMaxVal_ValueChanged(sender As Object, e As EventArgs) Handles ImotMaxVal.ValueChanged

        If ImotMaxVal.Value > 0 Then
            ALARMatall(4) = 1
        Else
            ALARMatall(4) = 0
        End If

        ' Stored in tenths: a limit of 12 is written as 120.
        confblock(2) = ImotMaxVal.Value * 10
        CheckAclear()
    End Sub


    ''' <summary>
    ''' Each cell-voltage handler refreshes only its own ALARMatall slot. Slot 9 follows the whole
    ''' part, and slot 10 follows the combined level.
    ''' </summary>
    Private Sub CellVolt1_ValueChanged(sender As Object, e As EventArgs) Handles CellVolt1.ValueChanged
        If CellVolt1.Value > 2 Then
            ALARMatall(9) = 1
        Else
            ALARMatall(9) = 0
        End If
        ' Whole part in the high byte, fraction in the low byte: 3 and 20 give 3*256 + 20 = 788.
        confblock(111) = CellVolt1.Value * 256 + CellVolt01.Value
        CheckAclear()

    End Sub

    Private Sub CellVolt01_ValueChanged(sender As Object, e As EventArgs) Handles CellVolt01.ValueChanged
        ' Flags a level above 2.25, meaning whole part 2 with fraction over 25, or any whole part
        ' above 2.
        If (CellVolt1.Value = 2 And CellVolt01.Value > 25) Or CellVolt1.Value > 2 Then
            ALARMatall(10) = 1
        Else
            ALARMatall(10) = 0
        End If
        confblock(111) = CellVolt1.Value * 256 + CellVolt01.Value
        CheckAclear()

    End Sub

    Private Sub HVBECtemp_ValueChanged(sender As Object, e As EventArgs) Handles HVBECtemp.ValueChanged
        If HVBECtemp.Value > 0 Then
            ALARMatall(11) = 1
        Else
            ALARMatall(11) = 0
        End If
        ' Only the low byte is written. The whole word is replaced.
        confblock(16) = HVBECtemp.Value And &HFF
        CheckAclear()
    End Sub

    Private Sub UBECdipCB_CheckedChanged(sender As Object, e As EventArgs) Handles UBECdipCB.CheckedChanged


        If UBECdipCB.Checked = True Then
            Lubec = True
            ALARMatall(5) = 1
        Else
            Lubec = False
            ALARMatall(5) = 0
        End If

        ' &HFEFF clears only bit 8 and keeps the Lcap byte, so this flag and the capacity limit
        ' share confblock(13) without overwriting each other.
        Dim tempfill As UInt16 = confblock(13) And &HFEFF
        If Lubec Then
            confblock(13) = tempfill + 256
        Else
            confblock(13) = tempfill
        End If
        CheckAclear()

    End Sub


    ''' <summary>
    ''' The level is whole times 10 plus tenths, kept in bits 0-14 of confblock(107). Bit 15 is
    ''' preserved because it holds the less-than choice. Example: 12 and 5 give 125, or 32893 when
    ''' bit 15 is set.
    ''' </summary>
    Private Sub V1select_ValueChanged(sender As Object, e As EventArgs) Handles V1select.ValueChanged

        ' The less-than option is available only for a nonzero level.
        If V1select.Value > 0 Or V01select.Value > 0 Then
            V1lt.Enabled = True
            ALARMatall(12) = 1
        Else
            V1lt.Enabled = False
            ALARMatall(12) = 0
        End If

        Lvolt1 = V1select.Value * 10 + V01select.Value
        Dim tempvfill As UInt16 = confblock(107) And &H8000
        confblock(107) = tempvfill + Lvolt1
        CheckAclear()

    End Sub

    ''' <summary>
    ''' Mirrors V1select_ValueChanged, so either control produces the same word.
    ''' </summary>
    Private Sub V01select_ValueChanged(sender As Object, e As EventArgs) Handles V01select.ValueChanged
        If V1select.Value > 0 Or V01select.Value > 0 Then
            V1lt.Enabled = True
            ALARMatall(12) = 1
        Else
            V1lt.Enabled = False
            ALARMatall(12) = 0
        End If

        Lvolt1 = V1select.Value * 10 + V01select.Value
        Dim tempvfill As UInt16 = confblock(107) And &H8000
        confblock(107) = tempvfill + Lvolt1
        CheckAclear()
    End Sub

    ''' <summary>
    ''' Clears bit 15 when greater-than is chosen. Unchecking forces V1lt on, and V1lt's handler
    ''' then sets bit 15. The two handlers stop calling each other because CheckedChanged fires only
    ''' when the state actually changes.
    ''' </summary>
    Private Sub V1gt_CheckedChanged(sender As Object, e As EventArgs) Handles V1gt.CheckedChanged

        If V1select.Value = 0 And V01select.Value = 0 Then
            V1lt.Enabled = False
        Else
            V1lt.Enabled = True
        End If

        Dim tempvlimit As UInt16 = confblock(107) And &H7FFF
        If V1gt.Checked Then
            V1lt.Checked = False
            confblock(107) = tempvlimit
        End If
        If Not V1gt.Checked Then V1lt.Checked = True
    End Sub

    ''' <summary>
    ''' With a zero level, it forces greater-than and disables itself, so bit 15 is never set for an
    ''' empty threshold. Otherwise bit 15 follows V1lt.Checked.
    ''' </summary>
    Private Sub V1lt_CheckedChanged(sender As Object, e As EventArgs) Handles V1lt.CheckedChanged
        If V1select.Value = 0 And V01select.Value = 0 Then
            V1gt.Checked = True
            V1lt.Enabled = False
        Else
            V1lt.Enabled = True
            Dim tempvlimit As UInt16 = confblock(107) And &H7FFF
            If V1lt.Checked Then
                V1gt.Checked = False
                confblock(107) = tempvlimit + 32768
            End If
            If Not V1lt.Checked Then V1gt.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Same packing as V1select, into confblock(108) with bit 15 as direction.
    ''' </summary>
    Private Sub V2select_ValueChanged(sender As Object, e As EventArgs) Handles V2select.ValueChanged
        If V2select.Value > 0 Or V02select.Value > 0 Then
            V2lt.Enabled = True
            ALARMatall(13) = 1
        Else
            V2lt.Enabled = False
            ALARMatall(13) = 0
        End If

        Lvolt2 = V2select.Value * 10 + V02select.Value
        Dim tempvfill As UInt16 = confblock(108) And &H8000
        confblock(108) = tempvfill + Lvolt2
        CheckAclear()

    End Sub

    Private Sub V02select_ValueChanged(sender As Object, e As EventArgs) Handles V02select.ValueChanged
        If V2select.Value > 0 Or V02select.Value > 0 Then
            V2lt.Enabled = True
            ALARMatall(13) = 1
        Else
            V2lt.Enabled = False
            ALARMatall(13) = 0
        End If

        Lvolt2 = V2select.Value * 10 + V02select.Value
        Dim tempvfill As UInt16 = confblock(108) And &H8000
        confblock(108) = tempvfill + Lvolt2
        CheckAclear()
    End Sub

    Private Sub V2gt_CheckedChanged(sender As Object, e As EventArgs) Handles V2gt.CheckedChanged

        If V2select.Value = 0 And V02select.Value = 0 Then
            V2lt.Enabled = False
        Else
            V2lt.Enabled = True
        End If

        Dim tempvlimit As UInt16 = confblock(108) And &H7FFF
        If V2gt.Checked Then
            V2lt.Checked = False
            confblock(108) = tempvlimit
        End If
        If Not V2gt.Checked Then V2lt.Checked = True

    End Sub

    ''' <summary>
    ''' Unlike V1lt, this handler does not force V2gt when the level is zero. It only disables
    ''' itself, and bit 15 still follows V2lt.Checked.
    ''' </summary>
    Private Sub V2lt_CheckedChanged(sender As Object, e As EventArgs) Handles V2lt.CheckedChanged
        If V2select.Value = 0 And V02select.Value = 0 Then
            V2lt.Enabled = False
        Else
            V2lt.Enabled = True
        End If
        Dim tempvlimit As UInt16 = confblock(108) And &H7FFF
        If V2lt.Checked Then
            V2gt.Checked = False
            confblock(108) = tempvlimit + 32768
        End If
        If Not V2lt.Checked Then V2gt.Checked = True


    End Sub

    ''' <summary>
    ''' The low byte of confblock(57) holds the minimum, and the high byte holds the maximum in
    ''' units ten times larger. A minimum that reaches the maximum times 10 is stepped down by one.
    ''' Example: maximum 5, minimum raised to 50, so it drops to 49. Setting Value re-enters this
    ''' handler, which checks again and writes the reduced value.
    ''' </summary>
    Private Sub MinSpeedSelect_ValueChanged(sender As Object, e As EventArgs) Handles MinSpeedSelect.ValueChanged
        If (MaxSpeedSelect.Value * 10 <= MinSpeedSelect.Value) And MaxSpeedSelect.Value > 0 Then
            Beep()
            If MinSpeedSelect.Value > 0 Then MinSpeedSelect.Value = MinSpeedSelect.Value - 1

        End If

        Dim tempupplim As UInt16 = confblock(57) And &HFF00
        If MinSpeedSelect.Value > 0 Then
            confblock(57) = tempupplim + MinSpeedSelect.Value
            ALARMatall(14) = 1
        Else
            confblock(57) = tempupplim
            ALARMatall(14) = 0
        End If
        CheckAclear()

    End Sub

    ''' <summary>
    ''' Pushes the maximum up instead. Example: minimum 60, maximum set to 6, and 60 &lt;= 60 bumps
    ''' it to 7.
    ''' </summary>
    Private Sub MaxSpeedSelect_ValueChanged(sender As Object, e As EventArgs) Handles MaxSpeedSelect.ValueChanged

        If (MaxSpeedSelect.Value > 0) And ((MaxSpeedSelect.Value * 10) <= MinSpeedSelect.Value) Then
            Beep()
            MaxSpeedSelect.Value = MaxSpeedSelect.Value + 1

        End If

        Dim templowlim As UInt16 = confblock(57) And &HFF
        If MaxSpeedSelect.Value > 0 Then
            confblock(57) = templowlim + MaxSpeedSelect.Value * 256
            ALARMatall(15) = 1
        Else
            confblock(57) = templowlim
            ALARMatall(15) = 0
        End If

        CheckAclear()

    End Sub


    ''' <summary>
    ''' confblock(17) layout: bit 15 is the sign, bits 0-7 the magnitude, bit 8 the direction, and
    ''' bits 9-10 the PT1000 multiple of 255. In PT1000 mode the mask also clears bits 9-10 so the
    ''' multiple can be rewritten.
    ''' </summary>
    Private Sub T1select_ValueChanged(sender As Object, e As EventArgs) Handles T1select.ValueChanged
        Dim tempT1Sel As UInt16
        If usePT1000 Then
            tempT1Sel = confblock(17) And 30976
        Else
            tempT1Sel = confblock(17) And &H7F00
        End If

        If T1select.Value <> 0 Then
            ALARMatall(6) = 1
        Else
            ALARMatall(6) = 0
        End If

        ' The signed control value is split into a sign flag and a positive magnitude. Example:
        ' -20 gives sign 1 and magnitude 20.
        If T1select.Value < 0 Then
            Lt1Sign = 1
            Lt1Max = T1select.Value * -1
        Else
            Lt1Sign = 0
            Lt1Max = T1select.Value
        End If

        'if PT1000 , then >254 >255...
        If usePT1000 Then
            ' The multiple is capped at 3 because it has only two bits. Example: 600 gives
            ' multiple 2 and remainder 600 - 510 = 90, stored as 90 + 2*512.
            Dim tempdiv As UInt16 = T1select.Value \ 255
            If tempdiv > 3 Then tempdiv = 3
            Lt1Max = CInt(Lt1Max - (tempdiv * 255))
            confblock(17) = tempT1Sel + Lt1Max + (tempdiv * 512) + (32768 * Lt1Sign)
            ' Keeps the remainder written in PT1000 mode in lt1MaxlastPT.
            lt1MaxlastPT = Lt1Max
        Else
            confblock(17) = tempT1Sel + Lt1Max + (32768 * Lt1Sign)
        End If


        CheckAclear()

    End Sub

    ''' <summary>
    ''' Mutual toggling with T1lt works like V1gt/V1lt. The state only changes when CheckedChanged
    ''' actually fires.
    ''' </summary>
    Private Sub T1gt_CheckedChanged(sender As Object, e As EventArgs) Handles T1gt.CheckedChanged

        ' &H86FF keeps the sign bit, the PT1000 multiple (bits 9-10) and the magnitude byte, and
        ' bit 8 then records the direction (set means "less than").
        Dim tempT1Sel As UInt16 = confblock(17) And &H86FF

        If T1gt.Checked Then
            T1lt.Checked = False
            confblock(17) = tempT1Sel
        End If
        If Not T1gt.Checked Then
            T1lt.Checked = True
            confblock(17) = tempT1Sel + 256
        End If
    End Sub

    Private Sub T1lt_CheckedChanged(sender As Object, e As EventArgs) Handles T1lt.CheckedChanged
        Dim tempT1Sel As UInt16 = confblock(17) And &H86FF
        If T1lt.Checked Then
            T1gt.Checked = False
            confblock(17) = tempT1Sel + 256
        End If
        If Not T1lt.Checked Then
            T1gt.Checked = True
            confblock(17) = tempT1Sel
        End If
    End Sub


    ''' <summary>
    ''' Same signed packing as T1select without the PT1000 multiple. &amp;H7F00 keeps bits 8-14, the
    ''' direction among them. Example: -20 with less-than set gives 32768 + 256 + 20 = 33044.
    ''' </summary>
    Private Sub T2select_ValueChanged(sender As Object, e As EventArgs) Handles T2select.ValueChanged

        Dim tempT2Sel As UInt16 = confblock(18) And &H7F00

        If T2select.Value <> 0 Then
            ALARMatall(7) = 1
        Else
            ALARMatall(7) = 0
        End If

        If T2select.Value < 0 Then
            Lt2Sign = 1
            Lt2Max = T2select.Value * -1
        Else
            Lt2Sign = 0
            Lt2Max = T2select.Value
        End If

        confblock(18) = tempT2Sel + Lt2Max + (32768 * Lt2Sign)

        CheckAclear()

    End Sub

    Private Sub T2gt_CheckedChanged(sender As Object, e As EventArgs) Handles T2gt.CheckedChanged
        ' &H80FF keeps the sign bit and the magnitude byte. Bit 8 then records the direction: set
        ' means less-than.
        Dim tempT2Sel As UInt16 = confblock(18) And &H80FF
        If T2gt.Checked Then
            T2lt.Checked = False
            confblock(18) = tempT2Sel
        End If
        If Not T2gt.Checked Then
            T2lt.Checked = True
            confblock(18) = tempT2Sel + 256
        End If
    End Sub

    Private Sub T2lt_CheckedChanged(sender As Object, e As EventArgs) Handles T2lt.CheckedChanged
        Dim tempT2Sel As UInt16 = confblock(18) And &H80FF
        If T2lt.Checked Then
            T2gt.Checked = False
            confblock(18) = tempT2Sel + 256
        End If
        If Not T2lt.Checked Then
            T2gt.Checked = True
            confblock(18) = tempT2Sel
        End If
    End Sub

    ''' <summary>
    ''' Same signed packing as T2select, into confblock(19), with ALARMatall(8) as its flag.
    ''' </summary>
    Private Sub T3select_ValueChanged(sender As Object, e As EventArgs) Handles T3select.ValueChanged
        Dim tempT3Sel As UInt16
        tempT3Sel = confblock(19) And &H7F00

        If T3select.Value <> 0 Then
            ALARMatall(8) = 1
        Else
            ALARMatall(8) = 0
        End If

        If T3select.Value < 0 Then
            Lt3Sign = 1
            Lt3Max = T3select.Value * -1
        Else
            Lt3Sign = 0
            Lt3Max = T3select.Value
        End If

        confblock(19) = tempT3Sel + Lt3Max + (32768 * Lt3Sign)

        CheckAclear()

    End Sub

    Private Sub T3gt_CheckedChanged(sender As Object, e As EventArgs) Handles T3gt.CheckedChanged
        ' Same direction handling as T2gt/T2lt, on bit 8 of confblock(19).
        Dim tempT3Sel As UInt16 = confblock(19) And &H80FF
        If T3gt.Checked Then
            T3lt.Checked = False
            confblock(19) = tempT3Sel
        End If
        If Not T3gt.Checked Then
            T3lt.Checked = True
            confblock(19) = tempT3Sel + 256
        End If
    End Sub

    Private Sub T3lt_CheckedChanged(sender As Object, e As EventArgs) Handles T3lt.CheckedChanged
        Dim tempT3Sel As UInt16 = confblock(19) And &H80FF
        If T3lt.Checked Then
            T3gt.Checked = False
            confblock(19) = tempT3Sel + 256
        End If
        If Not T3lt.Checked Then
            T3gt.Checked = True
            confblock(19) = tempT3Sel
        End If
    End Sub

End Class
