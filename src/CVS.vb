' A fixed-size dialog for viewing and editing four cell-pack thresholds kept on frmUSB: TMV and
' CMV in tenths of a volt, OOB in tenths of a percent, and OOIRD in whole percent. Load clamps
' each stored value into its list's range, formats it into a combo box and lays the rows out under
' their labels. Done parses the boxes back into frmUSB and copies each value into confblock slots
' 63 to 66. Every close goes through FormClosing, which calls frmUSB.CVSoutcome. While the dialog
' is open, Timer1 closes it on frmUSB state flags, keeps it placed relative to frmUSB.Ploc and
' reapplies tooltip texts.
Imports System.Globalization


Public Class CVS
    ''' <summary>
    ''' Declared As Object, so Items, Text, Location and the other members are resolved late-bound
    ''' at run time. The four boxes exist from form construction and are filled and placed in Load.
    ''' </summary>
    Private TMVbox As Object = New ComboBox
    Private CMVbox As Object = New ComboBox
    Private OOBbox As Object = New ComboBox
    Private OOIRDbox As Object = New ComboBox
    ''' <summary>
    ''' Shared by Load and redefineTooltips, so the periodic refresh overwrites the same tooltip
    ''' entries instead of adding new ones.
    ''' </summary>
    Private toolTip4 As New ToolTip()
    ''' <summary>
    ''' Counts timer ticks between tooltip refreshes. It runs 0 to 20 and resets on the next tick,
    ''' so texts are reapplied every 21st tick.
    ''' </summary>
    Private tooltipCtr As UShort = 0
    ''' <summary>
    ''' A separate tick counter for the position check in Timer1_Tick, with the same 21-tick cycle.
    ''' </summary>
    Private Ctr As UShort '... since 23.07.2021
    ''' <summary>
    ''' The last frmUSB.Ploc seen by the timer. plocsaved records whether it has been taken yet, so
    ''' the first check only stores it and never moves the dialog.
    ''' </summary>
    Private SavedPloc As Point
    Private plocsaved As Boolean = False

    Private Sub CVS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pc1, pc2 As Integer
        Dim fmt As Double
        Dim tmvlabel As Label
        Dim cmvlabel As Label
        Dim oobLabel As Label
        Dim oobPerc As Label
        Dim ooirdLabel As Label
        Dim ooirdPerc As Label

        Beep() '23.07.2021
        ' Places the dialog 20 px right of and 100 px below frmUSB.Ploc. Timer1_Tick applies the
        ' same offset whenever Ploc changes.
        Me.Location = frmUSB.Ploc
        Me.Left = Me.Left + 20
        Me.Top = Me.Top + 100

        Me.BringToFront()

        'The Cvs text
        Dim cvstext As New Label
        cvstext.Text = "Parameters used by CVS16 to monitor cell packs. S32 transfers them to CVS16."
        cvstext.Font = New Font("Microsoft Sans Serif", 6.5, FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        cvstext.ForeColor = Color.DarkSeaGreen
        cvstext.Width = 200
        cvstext.Height = 40
        cvstext.Location = New Point(10, 10)
        'The takeoff min voltage label
        tmvlabel = New Label
        tmvlabel.Text = "Takeoff Min (Cell) Voltage (TMV)"
        tmvlabel.Width = 200
        ' Each row stacks under the control above it. Each box sits 5 px up into the lower edge of
        ' its 200 px wide label, which is why the boxes are brought to front after being added.
        tmvlabel.Location = New Point(cvstext.Left, cvstext.Height + cvstext.Top)
        TMVbox.Location = New Point(tmvlabel.Left + 60, tmvlabel.Height + tmvlabel.Top - 5)
        TMVbox.Width = 44
        TMVbox.Items.AddRange(New Object() {"2.0", "2.1", "2.2", "2.3", "2.4", "2.5", "2.6", "2.7", "2.8", "2.9", "3.0", "3.1", "3.2", "3.3", "3.4", "3.5", "3.6", "3.7", "3.8", "3.9", "4.0", "4.1", "4.2"})
        ' The cap is written back into frmUSB itself, so it persists even if the dialog is left
        ' with Quit. Values above 42 are shown as 4.2, the top list item.
        If frmUSB.TMV > 42 Then
            frmUSB.TMV = 42
        End If
        ' Splits tenths into a whole digit and a tenth digit. CInt rounds rather than truncates,
        ' so the next line steps back when it overshoots. TMV 37 gives 3.7, CInt gives 4, and 40 >
        ' 37, so pc1 = 3, pc2 = 7 and the text is "3.7". TMV 35 gives 3.5, which CInt rounds to
        ' the even 4, corrected to 3, giving "3.5". No lower cap is applied, so 15 shows as "1.5".
        fmt = frmUSB.TMV / 10.0
        pc1 = CInt(fmt)                      'interger part, may frames unsigned integers
        If pc1 * 10 > frmUSB.TMV Then pc1 = pc1 - 1
        pc2 = frmUSB.TMV - pc1 * 10
        TMVbox.Text = pc1.ToString + "." + pc2.ToString
        'The TMV voltage indicator.
        Dim lvolt1 As New Label
        lvolt1.Text = "V"
        lvolt1.Location = New Point(TMVbox.Right + 2, tmvlabel.Height + tmvlabel.Top - 5)
        lvolt1.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        'The cell maximum voltage label
        cmvlabel = New Label
        cmvlabel.Text = "Cell Maximum Voltage (CMV)"
        cmvlabel.Width = 200
        cmvlabel.Location = New Point(10, TMVbox.Top + TMVbox.Height + 10)
        CMVbox.Location = New Point(cmvlabel.Left + 60, cmvlabel.Height + cmvlabel.Top - 5)
        CMVbox.Width = 44
        CMVbox.Items.AddRange(New Object() {"2.8", "2.9", "3.0", "3.1", "3.2", "3.3", "3.4", "3.5", "3.6", "3.7", "3.8", "3.9", "4.0", "4.1", "4.2", "4.3", "4.4"})
        ' CMV uses the same tenths encoding and digit split, capped at 44, shown as "4.4", with no
        ' lower cap.
        If frmUSB.CMV > 44 Then
            frmUSB.CMV = 44
        End If
        fmt = frmUSB.CMV / 10.0
        pc1 = CInt(fmt)                      'interger part, may frames unsigned integers
        If pc1 * 10 > frmUSB.CMV Then pc1 = pc1 - 1
        pc2 = frmUSB.CMV - pc1 * 10
        CMVbox.Text = pc1.ToString + "." + pc2.ToString
        'The CMV voltage indicator.
        Dim lvolt2 As New Label
        lvolt2.Text = "V"
        lvolt2.Location = New Point(CMVbox.Right + 2, cmvlabel.Height + cmvlabel.Top - 5)
        lvolt2.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point, CByte(0))

        'The Out Of Balance Voltage label
        oobLabel = New Label
        oobLabel.Text = "Out Of Balance threshold (OOB)"
        oobLabel.Width = 200
        oobLabel.Location = New Point(10, CMVbox.Top + CMVbox.Height + 10)
        OOBbox.Location = New Point(oobLabel.Left + 60, oobLabel.Height + oobLabel.Top - 5)
        ' OOB is stored in tenths of a percent and held to 5..100 to match the list 0.5 to 10.0.
        ' For example, 5 gives fmt 0.5, CInt 0, pc2 5 and the text "0.5". 100 gives 10.0, CInt 10,
        ' pc2 0 and the text "10.0".
        If frmUSB.OOB > 100 Then
            frmUSB.OOB = 100
        End If
        OOBbox.Width = 44
        OOBbox.Items.AddRange(New Object() {"0.5", "1.0", "1.5", "2.0", "2.5", "3.0", "3.5", "4.0", "4.5", "5.0", "5.5", "6.0", "6.5", "7.0", "7.5", "8.0", "8.5", "9.0", "9.5", "10.0"})

        If frmUSB.OOB < 5 Then '...until 19.04.2020, originally: 1, which is wrong because OOB should be employed.
            frmUSB.OOB = 5
        End If
        fmt = frmUSB.OOB / 10.0
        pc1 = CInt(fmt)                      'interger part, may frames unsigned integers
        If pc1 * 10 > frmUSB.OOB Then pc1 = pc1 - 1
        pc2 = frmUSB.OOB - pc1 * 10
        OOBbox.Text = pc1.ToString + "." + pc2.ToString
        'The OOB percent.
        oobPerc = New Label
        oobPerc.Text = "%"
        oobPerc.Location = New Point(OOBbox.Right + 2, oobLabel.Height + oobLabel.Top - 5)
        oobPerc.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point, CByte(0))

        'The Out Of Balance Dynamics label
        ooirdLabel = New Label
        ooirdLabel.Text = "Outside Of the average Inner Resistance Dynamics (OOIRD)"
        ooirdLabel.Width = 200
        ooirdLabel.Height = 37
        ooirdLabel.Location = New Point(10, OOBbox.Top + OOBbox.Height + 10)
        OOIRDbox.Location = New Point(ooirdLabel.Left + 60, ooirdLabel.Height + ooirdLabel.Top - 5)
        OOIRDbox.Width = 44
        OOIRDbox.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40"})
        ' OOIRD is a whole percent, clamped to the list range 5..40 and shown as plain text
        ' without any digit split.
        If frmUSB.OOIRD > 40 Then
            frmUSB.OOIRD = 40
        End If
        If frmUSB.OOIRD < 5 Then
            frmUSB.OOIRD = 5
        End If
        OOIRDbox.Text = frmUSB.OOIRD.ToString
        'The OOIRD percent.
        ooirdPerc = New Label
        ooirdPerc.Text = "%"
        ooirdPerc.Location = New Point(OOIRDbox.Right + 2, ooirdLabel.Height + ooirdLabel.Top - 5)
        ooirdPerc.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point, CByte(0))

        Me.Controls.Add(cvstext)
        Me.Controls.Add(tmvlabel)
        Me.Controls.Add(TMVbox)
        Me.Controls.Add(lvolt1)
        Me.Controls.Add(cmvlabel)
        Me.Controls.Add(CMVbox)
        Me.Controls.Add(lvolt2)
        Me.Controls.Add(oobLabel)
        Me.Controls.Add(OOBbox)
        Me.Controls.Add(oobPerc)
        Me.Controls.Add(ooirdLabel)
        Me.Controls.Add(OOIRDbox)
        Me.Controls.Add(ooirdPerc)

        ' Controls added earlier lie higher in z-order. Without these calls, the wide labels added
        ' before a box or percent sign would paint over the part they overlap.
        TMVbox.BringToFront()
        CMVbox.BringToFront()
        OOBbox.BringToFront()
        oobPerc.BringToFront()
        OOIRDbox.BringToFront()
        ooirdPerc.BringToFront()

        Me.Text = "CVS16 (S32 setup)"
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Width = 220
        Me.Height = 330

        Done.Location = New Point(9, 270)
        Done.BringToFront()
        Quit.Location = New Point(117, 270)
        Done.BringToFront()

        'Make Tooltip work all the time
        toolTip4.AutoPopDelay = 30000    'From default 5000 to 30000, makes fading (phase II) longer
        toolTip4.InitialDelay = 0
        toolTip4.ReshowDelay = 0       'hilf auch mann mit der Maus auf und ab fährt
        toolTip4.IsBalloon = True
        toolTip4.UseFading = True       '...in Fade phase II
        toolTip4.ShowAlways = True      'Immer anzeigen
        'Set up the ToolTip text for the Object.
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(CMVbox, "Cell Maximum Voltage" + vbLf + "Used by CVS to detect the ""pack mode"" (cell pack than single pin voltages)." + vbLf + "4.300V is the default because today's LiPo's go above 4.2V with the maximum charging voltage.")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(CMVbox, "Cell Maximum Voltage" + vbLf + "Verwendet von CVS, um den ""Pack Modus"" zu erkennen (Zellenpack statt einzelne Pin-Spannungen)." + vbLf + "4,300V ist der Standard, weil heutige LiPo's über 4,2V gehen mit der Ladeschlußspannung.")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(TMVbox, "Takeoff Minimum Voltage" + vbLf + "May cause undercharge warning before S32 reported current drawing (Imot) to CVS (spinup)." + vbLf + "Reporting of Imot>0 to CVS stops ""UC"" (UnderCharge alarm) forever (for this CVS boot session).")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(TMVbox, "Takeoff Minimum Voltage" + vbLf + "Könnte einen Unterladen-Alarm auslösen, bevor S32 Stromfluß (Imot) an CVS meldete (Motor Anlauf)." + vbLf + "Melden von Imot>0 stoppt ""UC"" (UnderCharge Alarm) für immer (für diese CVS Boot Session).")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(OOBbox, "Out Of Balance" + vbLf + "How much per cent of a cell voltage may deviate from the voltages of other cells before the alarm triggers.")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(OOBbox, "Out Of Balance" + vbLf + "Um wieviel Prozent eine Zellenspannung von den Spannungen anderer Zellen abweichen darf, bevor das Alarm auslöst.")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(OOIRDbox, "Out Of the average Inner Resistance Dynamics (voltage dynamics)" + vbLf + "Deviation of a cell voltage under load from other cell voltages (in %)." + vbLf + "To be able to detect a ""soft cell"".")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(OOIRDbox, "Out Of the average Inner Resistance Dynamics (außerhalb der durchschnittlichen Spannungsdynamik)" + vbLf + "Abweichung der Spannung einer Zelle unter Last von der anderer Zellen (in %)." + vbLf + "Um in der Lage zu sein, eine ""weiche Zelle""zu erkennen.")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(Done, "Remember set items and exit.")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(Done, "Merke die eingestellten Werte und verlasse.")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(Quit, "Discard changes and exit.")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(Quit, "Änderungen verwerfen und verlassen.")

    End Sub


    ''' <summary>
    ''' Runs on every close: Done, Quit, the timer or the window's close box. CVSoutcome is
    ''' therefore always called when the dialog goes away.
    ''' </summary>
    Private Sub CVS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmUSB.CVSoutcome()
    End Sub


    Private Sub Done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Done.Click
        Dim d As Double

        ' All four texts must pass before anything is written, so one bad entry leaves every
        ' frmUSB value untouched. The dialog beeps and stays open. OOIRD only needs IsNumeric
        ' because its items are whole numbers.
        If Not CVSBID.boxTextConverts(TMVbox.Text) OrElse Not CVSBID.boxTextConverts(CMVbox.Text) OrElse Not CVSBID.boxTextConverts(OOBbox.Text) OrElse Not IsNumeric(OOIRDbox.Text) Then
            Beep()
            Exit Sub
        End If
        If Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "." Then
            d = Convert.ToDouble(TMVbox.Text)
            frmUSB.TMV = CUShort(d * 10.0) 'Tenth of a Volt
        Else
            ' With a comma as decimal separator, the dot in the item text is dropped before
            ' conversion. CInt then turns "3.7" into 37, already in tenths.
            frmUSB.TMV = CInt(TMVbox.Text.Replace(".", ""))
        End If
        ' Each confblock slot receives a copy of the value just written to frmUSB: slot 63 TMV, 64
        ' CMV, 65 OOB and 66 OOIRD.
        frmUSB.confblock(63) = frmUSB.TMV 'CVS17 added, useful for freq os maxAMP, watch redundand decl s8 vs s32

        If Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "." Then
            d = Convert.ToDouble(CMVbox.Text)
            frmUSB.CMV = CUShort(d * 10.0)   'Tenth of a Volt
        Else
            frmUSB.CMV = CInt(CMVbox.Text.Replace(".", ""))
        End If
        frmUSB.confblock(64) = frmUSB.CMV 'CVS17 added, redundand decl s8 vs s32

        ' The same conversion gives OOB in tenths of a percent. With a dot separator, "0.5"
        ' becomes 5 and "10.0" becomes 100. With a comma separator, the texts become "05" and
        ' "100" before CInt, with the same results.
        If Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "." Then
            d = Convert.ToDouble(OOBbox.Text)
            frmUSB.OOB = CUShort(d * 10.0)
        Else
            frmUSB.OOB = CInt(OOBbox.Text.Replace(".", ""))
        End If
        frmUSB.confblock(65) = frmUSB.OOB 'CVS17 added

        ' OOIRD is stored as the whole percent shown, so "12" is stored as 12.
        frmUSB.OOIRD = CInt(OOIRDbox.Text)
        frmUSB.confblock(66) = frmUSB.OOIRD 'CVS17 added

        ' Me.Close raises FormClosing, which calls CVSoutcome.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the tooltips every 21st tick, then checks whether frmUSB state requires the dialog
    ''' to close. If not, every 21st tick it follows frmUSB.Ploc and raises the dialog.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim doclose As Boolean

        If tooltipCtr < 20 Then
            tooltipCtr += 1
        Else
            tooltipCtr = 0
            redefineTooltips()
        End If

        doclose = False
        ' The disconnect flag is reset before closing, so it causes only one close. CVSicon is
        ' reset the same way, but only while CVSactive is set. CVSactive being false closes the
        ' dialog without resetting anything. Each close path goes through FormClosing and so
        ' through CVSoutcome.
        If frmUSB.USBdisconotseenbyCVS Then
            frmUSB.USBdisconotseenbyCVS = False
            doclose = True
        End If
        If Not frmUSB.CVSactive Then doclose = True
        If frmUSB.CVSactive And frmUSB.CVSicon Then 'from 23.07.2021
            frmUSB.CVSicon = False '02.08.2021
            doclose = True
        End If
        If doclose Then
            Me.Close()
        Else
            Ctr += 1
            ' The position check runs once per 21 ticks. Its first pass only records Ploc through
            ' plocsaved.
            If Ctr > 20 Then
                Ctr = 0
                If Not plocsaved Then
                    SavedPloc = frmUSB.Ploc
                    plocsaved = True
                End If
                ' When frmUSB has moved, the dialog follows with the same 20/100 offset that Load
                ' uses.
                If frmUSB.Ploc <> SavedPloc Then '...1/4 second
                    SavedPloc = frmUSB.Ploc
                    Me.SendToBack() '...just in case it is on top
                    Me.Location = frmUSB.Ploc
                    Me.Left = Me.Left + 20 'Position window slight away from others
                    Me.Top = Me.Top + 100
                End If
                ' Runs on every 21st tick, whether or not the dialog moved.
                Me.BringToFront()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reapplies the tooltip texts from Load, so a change of frmUSB.language shows within 21 timer
    ''' ticks without reopening the dialog.
    ''' </summary>
    Private Sub redefineTooltips() 'This must be called time-relative or manually changeable
        'Set up the ToolTip text for the Object.
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(CMVbox, "Cell Maximum Voltage" + vbLf + "Used by CVS to detect the ""pack mode"" (cell pack than single pin voltages)." + vbLf + "4.300V is the default because today's LiPo's go above 4.2V with the maximum charging voltage.")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(CMVbox, "Cell Maximum Voltage" + vbLf + "Verwendet von CVS, um den ""Pack Modus"" zu erkennen (Zellenpack statt einzelne Pin-Spannungen)." + vbLf + "4,300V ist der Standard, weil heutige LiPo's über 4,2V gehen mit der Ladeschlußspannung.")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(TMVbox, "Takeoff Minimum Voltage" + vbLf + "May cause undercharge warning before S32 reported current drawing (Imot) to CVS (spinup)." + vbLf + "Reporting of Imot>0 to CVS stops ""UC"" (UnderCharge alarm) forever (for this CVS boot session).")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(TMVbox, "Takeoff Minimum Voltage" + vbLf + "Könnte einen Unterladen-Alarm auslösen, bevor S32 Stromfluß (Imot) an CVS meldete (Motor Anlauf)." + vbLf + "Melden von Imot>0 stoppt ""UC"" (UnderCharge Alarm) für immer (für diese CVS Boot Session).")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(OOBbox, "Out Of Balance" + vbLf + "How much per cent of a cell voltage may deviate from the voltages of other cells before the alarm triggers.")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(OOBbox, "Out Of Balance" + vbLf + "Um wieviel Prozent eine Zellenspannung von den Spannungen anderer Zellen abweichen darf, bevor das Alarm auslöst.")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(OOIRDbox, "Out Of the average Inner Resistance Dynamics (voltage dynamics)" + vbLf + "Deviation of a cell voltage under load from other cell voltages (in %)." + vbLf + "To be able to detect a ""soft cell"".")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(OOIRDbox, "Out Of the average Inner Resistance Dynamics (außerhalb der durchschnittlichen Spannungsdynamik)" + vbLf + "Abweichung der Spannung einer Zelle unter Last von der anderer Zellen (in %)." + vbLf + "Um in der Lage zu sein, eine ""weiche Zelle""zu erkennen.")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(Done, "Remember set items and exit.")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(Done, "Merke die eingestellten Werte und verlasse.")
        If frmUSB.language = "EN" Then toolTip4.SetToolTip(Quit, "Discard changes and exit.")
        If frmUSB.language <> "EN" Then toolTip4.SetToolTip(Quit, "Änderungen verwerfen und verlassen.")
    End Sub


    ''' <summary>
    ''' Writes nothing back, so frmUSB keeps its prior values apart from the clamps Load applied.
    ''' Me.Close raises FormClosing, so CVSoutcome is called a second time from there.
    ''' </summary>
    Private Sub Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quit.Click
        frmUSB.CVSoutcome()
        Me.Close()
    End Sub
End Class
