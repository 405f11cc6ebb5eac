' Shows a fixed-size dialog for four CVS16 monitoring thresholds. On load it builds its combo
' boxes and labels in code and fills them from values held on frmUSB. TMV, CMV and OOB are kept in
' tenths and shown as one-decimal strings, while OOIRD is a whole percent. A timer keeps the
' dialog placed beside its parent, refreshes the tooltips, re-syncs the boxes during its first 80
' ticks, and closes the dialog when the USB, CVS or BID state drops. Done parses the boxes back
' into frmUSB and packs them in pairs as high*256+low into transSblock entries 61 and 72; every
' close runs FormClosing, which reports to BID.CVSBIDoutcome.
Imports System.Globalization

Public Class CVSBID
    Dim TMVbox = New ComboBox
    Dim CMVbox = New ComboBox
    Dim OOBbox = New ComboBox
    Dim OOIRDbox = New ComboBox
    Dim toolTip4 As New ToolTip()
    ''' <summary>
    ''' Counts how many times the timer has called eval; it stops at 80, after which evalDone is
    ''' set.
    ''' </summary>
    Dim evalctr As UInt16 = 0
    ''' <summary>
    ''' Counts timer ticks between tooltip refreshes; it runs 0 to 20, so redefineTooltips runs
    ''' every 21st tick.
    ''' </summary>
    Dim tooltipCtr As UInt16 = 0
    Dim evalDone As Boolean = False
    ''' <summary>
    ''' Tick counter for the reposition check, which fires on every 21st tick.
    ''' </summary>
    Dim Ctr As UInt16
    ''' <summary>
    ''' Last seen frmUSB.Ploc, compared on each reposition check to detect that the parent form
    ''' moved.
    ''' </summary>
    Dim SavedPloc As Point
    Dim SavedBIDloc As Point
    ''' <summary>
    ''' False until the first reposition check takes its snapshot, so that first check finds no
    ''' change and does not move the dialog.
    ''' </summary>
    Dim plocsaved As Boolean = False
    Private Sub CVS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Beep()
        ' Uses the same offsets as the timer's reposition code: +20/+100 from frmUSB.Ploc, or
        ' +5/+20 from BID's left and top when BIDoutside is set. Keep both places in step.
        If BID.BIDoutside = False Then
            Me.Location = frmUSB.Ploc
            Me.Left = Me.Left + 20
            Me.Top = Me.Top + 100
        Else
            Me.Left = BID.BIDleft + 5
            Me.Top = BID.BIDtop + 20
        End If

        Me.BringToFront()
        Dim intro = New Label
        intro.Text = "Parameters used by CVS16 to monitor cell packs. S32 transfers them to CVS16 after been read from BID."
        intro.Font = New Font("Microsoft Sans Serif", 6.5, FontStyle.Italic, GraphicsUnit.Point, CType(0, Byte))
        intro.ForeColor = Color.DarkSeaGreen
        intro.Width = 200
        intro.Height = 40
        intro.Location = New Point(10, 10)

        Dim tmvlabel = New Label
        tmvlabel.Text = "Takeoff Min (Cell) Voltage (TMV)"
        tmvlabel.Width = 200
        tmvlabel.Location = New Point(intro.Left, intro.Height + intro.Top)

        ' Each box starts 5 pixels above its label's bottom edge and 60 pixels in, so it sits
        ' partly over the 200-wide label. The BringToFront calls after the controls are added keep
        ' the boxes on top.
        TMVbox.Location = New Point(tmvlabel.Left + 60, tmvlabel.Height + tmvlabel.Top - 5)
        TMVbox.Width = 44
        ' The list runs 2.0 to 4.2 V, matching the top clamp of 42 tenths below.
        TMVbox.Items.AddRange(New Object() {"2.0", "2.1", "2.2", "2.3", "2.4", "2.5", "2.6", "2.7", "2.8", "2.9", "3.0", "3.1", "3.2", "3.3", "3.4", "3.5", "3.6", "3.7", "3.8", "3.9", "4.0",
                                             "4.1", "4.2"})
        ' Clamped at the top only, so 42 shows as "4.2". There is no lower clamp, and values below
        ' 10 show as "0.x".
        If frmUSB.bocTMV > 42 Then
            frmUSB.bocTMV = 42
        End If
        ' The / operator divides in floating point, and storing the result in an Integer rounds to
        ' the nearest value instead of truncating. The next check steps full down when rounding
        ' went up. Example: 37 gives 3.7, which rounds to 4; 40 > 37, so full becomes 3, rem is 7,
        ' and the text is "3.7". Example: 25 gives 2.5, which rounds to 2; no step is needed, and
        ' the text is "2.5".
        Dim full As Integer = frmUSB.bocTMV / 10
        If full * 10 > frmUSB.bocTMV Then
            full = full - 1
        End If
        Dim [rem] As Integer = frmUSB.bocTMV - (full * 10)
        TMVbox.Text = (full).ToString + "." + ([rem]).ToString
        Dim tmvVlabel = New Label
        tmvVlabel.Text = "V"
        tmvVlabel.Location = New Point(TMVbox.Right + 2, tmvlabel.Height + tmvlabel.Top - 5)
        tmvVlabel.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Dim cmvlabel = New Label
        cmvlabel.Text = "Cell Maximum Voltage (CMV)"
        cmvlabel.Width = 200
        cmvlabel.Location = New Point(10, TMVbox.Top + TMVbox.Height + 10)
        CMVbox.Location = New Point(cmvlabel.Left + 60, cmvlabel.Height + cmvlabel.Top - 5)
        CMVbox.Width = 44
        CMVbox.Items.AddRange(New Object() {"2.8", "2.9", "3.0", "3.1", "3.2", "3.3", "3.4", "3.5", "3.6", "3.7", "3.8", "3.9", "4.0", "4.1", "4.2", "4.3", "4.4"})
        ' CMV is clamped only at the top (4.4 V). A zero value shows as "0.0" here until eval
        ' replaces it with 43 on the first timer tick.
        If frmUSB.bocCMV > 44 Then
            frmUSB.bocCMV = 44
        End If
        full = frmUSB.bocCMV / 10
        If full * 10 > frmUSB.bocCMV Then
            full = full - 1
        End If
        [rem] = frmUSB.bocCMV - (full * 10)
        CMVbox.Text = (full).ToString + "." + ([rem]).ToString
        Dim cmvVlabel = New Label
        cmvVlabel.Text = "V"
        cmvVlabel.Location = New Point(CMVbox.Right + 2, cmvlabel.Height + cmvlabel.Top - 5)
        cmvVlabel.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Dim oobLabel = New Label
        oobLabel.Text = "Out Of Balance threshold (OOB)"
        oobLabel.Width = 200
        oobLabel.Location = New Point(10, CMVbox.Top + CMVbox.Height + 10)
        OOBbox.Location = New Point(oobLabel.Left + 60, oobLabel.Height + oobLabel.Top - 5)
        OOBbox.Width = 44
        OOBbox.Items.AddRange(New Object() {"0.5", "1.0", "1.5", "2.0", "2.5", "3.0", "3.5", "4.0", "4.5", "5.0", "5.5", "6.0", "6.5", "7.0", "7.5", "8.0", "8.5", "9.0", "9.5", "10.0"})
        ' OOB is clamped to 5..100 tenths, matching the 0.5% to 10.0% list. At 100, full is 10 and
        ' rem is 0, giving "10.0"; at 5, 0.5 rounds to 0, giving "0.5".
        If frmUSB.bocOOB > 100 Then
            frmUSB.bocOOB = 100
        End If
        If frmUSB.bocOOB < 5 Then
            frmUSB.bocOOB = 5
        End If
        full = frmUSB.bocOOB / 10
        If full * 10 > frmUSB.bocOOB Then
            full = full - 1
        End If
        [rem] = frmUSB.bocOOB - (full * 10)
        OOBbox.Text = (full).ToString + "." + ([rem]).ToString
        Dim oobPlabel = New Label
        oobPlabel.Text = "%"
        oobPlabel.Location = New Point(OOBbox.Right + 2, oobLabel.Height + oobLabel.Top - 5)
        oobPlabel.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Dim oorirdLabel = New Label
        oorirdLabel.Text = "Outside Of the average Inner Resistance Dynamics (OOIRD)"
        oorirdLabel.Width = 200
        oorirdLabel.Height = 37
        oorirdLabel.Location = New Point(10, OOBbox.Top + OOBbox.Height + 10)
        OOIRDbox.Location = New Point(oorirdLabel.Left + 60, oorirdLabel.Height + oorirdLabel.Top - 5)
        OOIRDbox.Width = 44
        OOIRDbox.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40"})
        ' OOIRD is held as a whole percent with no tenths, clamped to the 5..40 range of its list.
        If frmUSB.bocOOIRD > 40 Then
            frmUSB.bocOOIRD = 40
        End If
        If frmUSB.bocOOIRD < 5 Then
            frmUSB.bocOOIRD = 5
        End If
        OOIRDbox.Text = (frmUSB.bocOOIRD).ToString
        Dim oorirdPlabel = New Label
        oorirdPlabel.Text = "%"
        oorirdPlabel.Location = New Point(OOIRDbox.Right + 2, oorirdLabel.Height + oorirdLabel.Top - 5)
        oorirdPlabel.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        Me.Controls.Add(intro)
        Me.Controls.Add(tmvlabel)
        Me.Controls.Add(TMVbox)
        Me.Controls.Add(tmvVlabel)
        Me.Controls.Add(cmvlabel)
        Me.Controls.Add(CMVbox)
        Me.Controls.Add(cmvVlabel)
        Me.Controls.Add(oobLabel)
        Me.Controls.Add(OOBbox)
        Me.Controls.Add(oobPlabel)
        Me.Controls.Add(oorirdLabel)
        Me.Controls.Add(OOIRDbox)
        Me.Controls.Add(oorirdPlabel)

        ' These controls are added after their labels and overlap them, so they are brought
        ' forward explicitly.
        TMVbox.BringToFront()
        CMVbox.BringToFront()
        OOBbox.BringToFront()
        oobPlabel.BringToFront()
        OOIRDbox.BringToFront()
        oorirdPlabel.BringToFront()
        Me.Text = "CVS16 (BID setup)"
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Width = 220
        Me.Height = 330
        Me.Done.Location = New System.Drawing.Point(9, 270)
        Me.Done.BringToFront()
        Me.Quit.Location = New System.Drawing.Point(117, 270)
        Me.Done.BringToFront()

        ' toolTips
        toolTip4.AutoPopDelay = 30000
        ' Balloons appear at once and stay up to 30 seconds (AutoPopDelay is in milliseconds).
        ' ShowAlways keeps them working while the dialog is not the active form.
        toolTip4.InitialDelay = 0
        toolTip4.ReshowDelay = 0
        toolTip4.IsBalloon = True
        toolTip4.UseFading = True
        toolTip4.ShowAlways = True
        ' Any language value other than "EN" gets the German text. redefineTooltips repeats this
        ' block, so edits to the texts must be made in both places.
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(CMVbox, "Cell Maximum Voltage" + vbLf + "Used by CVS to detect the ""pack mode"" (cell pack than single pin voltages)." + vbLf + "4.300V is the default because today's LiPo's go above 4.2V with the maximum charging voltage.")
        Else
            toolTip4.SetToolTip(CMVbox, "Cell Maximum Voltage" + vbLf + "Verwendet von CVS, um den ""Pack Modus"" zu erkennen (Zellenpack statt einzelne Pin-Spannungen)." + vbLf + "4,300V ist der Standard, weil heutige LiPo's über 4,2V gehen mit der Ladeschlußspannung.")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(TMVbox, "Takeoff Minimum Voltage" + vbLf + "May cause undercharge warning before S32 reported current drawing (Imot) to CVS (spinup)." + vbLf + "Reporting of Imot>0 to CVS stops ""UC"" (UnderCharge alarm) forever (for this CVS boot session).")
        Else
            toolTip4.SetToolTip(TMVbox, "Takeoff Minimum Voltage" + vbLf + "Könnte einen Unterladen-Alarm auslösen, bevor S32 Stromfluß (Imot) an CVS meldete (Motor Anlauf)." + vbLf + "Melden von Imot>0 stoppt ""UC"" (UnderCharge Alarm) für immer (für diese CVS Boot Session).")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(OOBbox, "Out Of Balance" + vbLf + "How much per cent of a cell voltage may deviate from the voltages of other cells before the alarm triggers.")
        Else
            toolTip4.SetToolTip(OOBbox, "Out Of Balance" + vbLf + "Um wieviel Prozent eine Zellenspannung von den Spannungen anderer Zellen abweichen darf, bevor das Alarm auslöst.")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(OOIRDbox, "Out Of the average Inner Resistance Dynamics (voltage dynamics)" + vbLf + "Deviation of a cell voltage under load from other cell voltages (in %)." + vbLf + "To be able to detect a ""soft cell"".")
        Else
            toolTip4.SetToolTip(OOIRDbox, "Out Of the average Inner Resistance Dynamics (außerhalb der durchschnittlichen Spannungsdynamik)" + vbLf + "Abweichung der Spannung einer Zelle unter Last von der anderer Zellen (in %)." + vbLf + "Um in der Lage zu sein, eine ""weiche Zelle""zu erkennen.")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(Done, "Remember set items and exit.")
        Else
            toolTip4.SetToolTip(Done, "Merke die eingestellten Werte und verlasse.")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(Quit, "Discard changes and exit.")
        Else
            toolTip4.SetToolTip(Quit, "Änderungen verwerfen und verlassen.")
        End If

    End Sub
    ''' <summary>
    ''' Every way of closing the dialog passes through here, including Done, Quit and the timer's
    ''' forced close, so BID is told about the outcome in each case.
    ''' </summary>
    Private Sub CVS_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        BID.CVSBIDoutcome()

    End Sub

    ''' <summary>
    ''' Whether Done can convert a box's text under the current culture. CVS checks its boxes
    ''' with it too.
    ''' </summary>
    Friend Shared Function boxTextConverts(ByVal text As String) As Boolean
        ' Under a culture whose separator is not ".", dropping the dot turns a box text into a
        ' plain tenths integer, e.g. "4.2" becomes "42", before IsNumeric checks it.
        Dim d As Double
        If NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "." Then
            Return Double.TryParse(text, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, d)
        End If
        Return IsNumeric(text.Replace(".", ""))
    End Function

    ''' <summary>
    ''' Nothing is written back until all four boxes pass the check, so a failed Done leaves frmUSB
    ''' and transSblock unchanged and the dialog open.
    ''' </summary>
    Private Sub Done_Click(sender As Object, e As EventArgs) Handles Done.Click
        ' Box texts use "." as separator. Only under a culture whose separator is "." is the text
        ' parsed as a double and scaled by ten. Otherwise the dot is dropped and the text goes
        ' through CInt, which gives tenths.
        If Not boxTextConverts(TMVbox.Text) OrElse Not boxTextConverts(CMVbox.Text) OrElse Not boxTextConverts(OOBbox.Text) OrElse Not IsNumeric(OOIRDbox.Text) Then
            Beep()
            Exit Sub
        End If
        If System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "." Then
            Dim bocTMV As Double = System.Convert.ToDouble(TMVbox.Text)
            frmUSB.bocTMV = bocTMV * 10
        Else
            frmUSB.bocTMV = CInt(TMVbox.Text.Replace(".", ""))
        End If
        If System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "." Then
            Dim bocCMV As Double = System.Convert.ToDouble(CMVbox.Text)
            frmUSB.bocCMV = bocCMV * 10
        Else
            frmUSB.bocCMV = CInt(CMVbox.Text.Replace(".", ""))
        End If

        If System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "." Then
            Dim bocOOB As Double = System.Convert.ToDouble(OOBbox.Text)
            frmUSB.bocOOB = bocOOB * 10
        Else
            frmUSB.bocOOB = CInt(OOBbox.Text.Replace(".", ""))
        End If

        ' OOIRD is stored as typed, with no scaling by ten, because its unit is a whole percent.
        frmUSB.bocOOIRD = CInt(OOIRDbox.Text)

        ' TMV goes in the high part and CMV in the low part. Example: TMV 33 (3.3 V) and CMV 43
        ' (4.3 V) give 33*256+43 = 8491. OOB and OOIRD go into entry 72 the same way, e.g. OOB 30
        ' and OOIRD 10 give 7690.
        frmUSB.transSblock(61) = (frmUSB.bocTMV * 256) + frmUSB.bocCMV
        frmUSB.transSblock(72) = (frmUSB.bocOOB * 256) + frmUSB.bocOOIRD
        ' Me.Close below raises FormClosing, which calls CVSBIDoutcome.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the periodic work: the tooltip refresh, the close conditions, keeping the dialog placed
    ''' beside its parent, and the early re-sync of the boxes through eval.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If tooltipCtr < 20 Then
            tooltipCtr += 1
        Else
            tooltipCtr = 0
            redefineTooltips()
        End If

        Dim deletem As Boolean = False
        ' The disconnect flag is cleared as it is read, so a single disconnect closes this dialog
        ' once. The other three conditions are checked on every tick.
        If frmUSB.USBdisconotseenbyCVSBID = True Then
            frmUSB.USBdisconotseenbyCVSBID = False
            deletem = True
        End If
        If frmUSB.CVSactive = False Then
            deletem = True
        End If
        If frmUSB.BIDena = False Then
            deletem = True
        End If
        If BID.CVS = False Then
            deletem = True
        End If
        If deletem = True Then
            Me.Close()

        Else
            ' Position is checked only on every 21st tick. When frmUSB.Ploc or BID.BIDloc has
            ' changed, the dialog moves with the same offsets as in Load; BringToFront runs on
            ' every check whether or not it moved.
            Ctr += 1
            If Ctr > 20 Then
                Ctr = 0
                If plocsaved = False Then
                    SavedPloc = frmUSB.Ploc
                    SavedBIDloc = BID.BIDloc
                    plocsaved = True
                End If
                If frmUSB.Ploc <> SavedPloc Or BID.BIDloc <> SavedBIDloc Then
                    SavedPloc = frmUSB.Ploc
                    SavedBIDloc = BID.BIDloc
                    Me.SendToBack()
                    If BID.BIDoutside = False Then
                        Me.Location = frmUSB.Ploc
                        Me.Left = Me.Left + 20
                        Me.Top = Me.Top + 100
                    Else
                        Me.Left = BID.BIDleft + 5
                        Me.Top = BID.BIDtop + 20
                    End If
                End If
                Me.BringToFront()
            End If

        End If

        ' For the first 80 ticks eval overwrites the boxes from frmUSB, so edits made by the user
        ' during that time are replaced by the stored values.
        If evalDone = False Then
            If evalctr < 80 Then
                evalctr = evalctr + 1
                eval()
            Else
                evalDone = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Repeats Load's clamping and tenths formatting, and also turns a CMV of zero into 43 (4.3 V).
    ''' The clamps write into frmUSB itself, so the clamped values remain there even if the user
    ''' quits.
    ''' </summary>
    Private Sub eval()
        If frmUSB.bocTMV > 42 Then
            frmUSB.bocTMV = 42
        End If
        Dim full As Integer = frmUSB.bocTMV / 10
        If full * 10 > frmUSB.bocTMV Then
            full = full - 1
        End If
        Dim [rem] As Integer = frmUSB.bocTMV - (full * 10)
        TMVbox.Text = (full).ToString + "." + ([rem]).ToString
        ' Load does not apply this default, which is why a zero CMV shows as "0.0" only until the
        ' first tick.
        If frmUSB.bocCMV = 0 Then
            frmUSB.bocCMV = 43
        End If
        If frmUSB.bocCMV > 44 Then
            frmUSB.bocCMV = 44
        End If
        full = frmUSB.bocCMV / 10
        If full * 10 > frmUSB.bocCMV Then
            full = full - 1
        End If
        [rem] = frmUSB.bocCMV - (full * 10)
        CMVbox.Text = (full).ToString + "." + ([rem]).ToString
        If frmUSB.bocOOB > 100 Then
            frmUSB.bocOOB = 100
        End If
        If frmUSB.bocOOB < 5 Then
            frmUSB.bocOOB = 5
        End If
        full = frmUSB.bocOOB / 10
        If full * 10 > frmUSB.bocOOB Then
            full = full - 1
        End If
        [rem] = frmUSB.bocOOB - (full * 10)
        OOBbox.Text = (full).ToString + "." + ([rem]).ToString
        If frmUSB.bocOOIRD > 40 Then
            frmUSB.bocOOIRD = 40
        End If
        If frmUSB.bocOOIRD < 5 Then
            frmUSB.bocOOIRD = 5
        End If
        OOIRDbox.Text = (frmUSB.bocOOIRD).ToString

    End Sub
    ''' <summary>
    ''' Re-reads frmUSB.language on each call, so a language switch made while the dialog is open
    ''' shows up at the next refresh.
    ''' </summary>
    Private Sub redefineTooltips()
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(CMVbox, "Cell Maximum Voltage" + vbLf + "Used by CVS to detect the ""pack mode"" (cell pack than single pin voltages)." + vbLf + "4.300V is the default because today's LiPo's go above 4.2V with the maximum charging voltage.")
        Else
            toolTip4.SetToolTip(CMVbox, "Cell Maximum Voltage" + vbLf + "Verwendet von CVS, um den ""Pack Modus"" zu erkennen (Zellenpack statt einzelne Pin-Spannungen)." + vbLf + "4,300V ist der Standard, weil heutige LiPo's über 4,2V gehen mit der Ladeschlußspannung.")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(TMVbox, "Takeoff Minimum Voltage" + vbLf + "May cause undercharge warning before S32 reported current drawing (Imot) to CVS (spinup)." + vbLf + "Reporting of Imot>0 to CVS stops ""UC"" (UnderCharge alarm) forever (for this CVS boot session).")
        Else
            toolTip4.SetToolTip(TMVbox, "Takeoff Minimum Voltage" + vbLf + "Könnte einen Unterladen-Alarm auslösen, bevor S32 Stromfluß (Imot) an CVS meldete (Motor Anlauf)." + vbLf + "Melden von Imot>0 stoppt ""UC"" (UnderCharge Alarm) für immer (für diese CVS Boot Session).")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(OOBbox, "Out Of Balance" + vbLf + "How much per cent of a cell voltage may deviate from the voltages of other cells before the alarm triggers.")
        Else
            toolTip4.SetToolTip(OOBbox, "Out Of Balance" + vbLf + "Um wieviel Prozent eine Zellenspannung von den Spannungen anderer Zellen abweichen darf, bevor das Alarm auslöst.")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(OOIRDbox, "Out Of the average Inner Resistance Dynamics (voltage dynamics)" + vbLf + "Deviation of a cell voltage under load from other cell voltages (in %)." + vbLf + "To be able to detect a ""soft cell"".")
        Else
            toolTip4.SetToolTip(OOIRDbox, "Out Of the average Inner Resistance Dynamics (außerhalb der durchschnittlichen Spannungsdynamik)" + vbLf + "Abweichung der Spannung einer Zelle unter Last von der anderer Zellen (in %)." + vbLf + "Um in der Lage zu sein, eine ""weiche Zelle""zu erkennen.")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(Done, "Remember set items and exit.")
        Else
            toolTip4.SetToolTip(Done, "Merke die eingestellten Werte und verlasse.")
        End If
        If frmUSB.language = "EN" Then
            toolTip4.SetToolTip(Quit, "Discard changes and exit.")
        Else
            toolTip4.SetToolTip(Quit, "Änderungen verwerfen und verlassen.")
        End If

    End Sub

    ''' <summary>
    ''' No box values are parsed here. frmUSB still holds whatever Load and eval clamped, and
    ''' transSblock keeps its previous entries.
    ''' </summary>
    Private Sub Quit_Click(sender As Object, e As EventArgs) Handles Quit.Click
        BID.CVSBIDoutcome()
        Me.Close()
    End Sub
End Class
