' Handles manual S.BUS slot assignment and a few related controls of frmUSB. When manual mode is
' on, the ESC-1 slot value picks a fixed slot pattern for six sensors, or for ten when FUT10 is
' set. The pattern is stored in SBreg_myslot and copied with fixed register values into confblock.
' It is then shown on the slot labels and colour-coded buttons and passed on to
' CorrecUnregSensorSlot. The CVSandBID toggle swaps the device list offered in DataBusDevices and
' opens the BID help form for the current language, whose open state is tracked by flags that the
' two done methods clear.
Imports System.IO.Ports
Imports System.Drawing.Image
Imports System.Drawing
Imports System.Math
Imports System.Text.ASCIIEncoding



Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form


    'Slot assignment for max 10 BUS-tags

    Private Sub SBUSmanESC1_ValueChanged(sender As Object, e As EventArgs) Handles SBUSmanESC1.ValueChanged

        ' Nothing runs unless manual mode is on. FUT10 then chooses between the six-sensor and the
        ' ten-sensor layout, which share the same clamp and the same skip rules for forbidden
        ' start slots.
        If SBUSman = True Then 'manual setting of SBUS tag ID's
            If FUT10 = False Then
                ' Values above 16 are clamped to 16 after a beep and a message in the current
                ' language. Assigning Value raises ValueChanged again, so the nested call applies
                ' the slot-16 pattern before this call continues with Value = 16.
                If SBUSmanESC1.Value > 16 Then
                    If language = "EN" Then
                        Beep()
                        MsgBox("We assign in ascending order: ESC-1 TEMP-1 TEMP-2 TEMP-3 ESC-2 CUR" & vbLf & "Slot address too high! Maximum is 16.")
                        SBUSmanESC1.Value = 16
                    Else
                        Beep()
                        MsgBox("Wir weisen zu in aufsteigender Reihenfolge: ESC-1 TEMP-1 TEMP-2 TEMP-3 ESC-2 CUR" & vbLf & "Slot Adresse zu hoch! Maximum ist 16.")
                        SBUSmanESC1.Value = 16
                    End If

                End If

                ' Each allowed start slot maps to a fixed pattern. In this six-sensor layout s2 to
                ' s5 follow at s1+5 to s1+8, so start 2 gives 2, 7, 8, 9, 10, 16. Values below 1
                ' match no case and leave s1 to s6 as they were.
                Select Case SBUSmanESC1.Value
                    Case 1
                        s1 = 1
                        s2 = 6
                        s3 = 7
                        s4 = 8
                        s5 = 9
                        s6 = 16
                    Case 2
                        s1 = 2
                        s2 = 7
                        s3 = 8
                        s4 = 9
                        s5 = 10
                        s6 = 16
                    Case 3
                        s1 = 3
                        s2 = 8
                        s3 = 9
                        s4 = 10
                        s5 = 11
                        s6 = 16
                    ' Start slots 4 to 7 are not allowed, and the previous s1 gives the direction
                    ' of the change. Stepping up from s1 = 3 to 4 jumps to 8, and stepping down
                    ' from s1 = 8 to 7 jumps to 3. The reassignment re-fires this handler, which
                    ' applies the case 3 or case 8 pattern before this call goes on with the
                    ' updated s values.
                    Case 4, 5, 6, 7 'ESC-1 TEMP-1 ESC-2 CUR 1 2
                        If SBUSmanESC1.Value < s1 Then
                            SBUSmanESC1.Value = 3
                        Else
                            SBUSmanESC1.Value = 8
                        End If
                    ' Here s6 grows with s1 to 21 (s1+13), while for start slots 9 to 11 it stays
                    ' at 24, and for 16 it becomes 29.
                    Case 8
                        s1 = 8
                        s2 = 13
                        s3 = 14
                        s4 = 15
                        s5 = 16
                        s6 = 21
                    Case 9 'SLOT9//14
                        s1 = 9
                        s2 = 14
                        s3 = 15
                        s4 = 16
                        s5 = 17
                        s6 = 24
                    Case 10 'SLOT10//15
                        s1 = 10
                        s2 = 15
                        s3 = 16
                        s4 = 17
                        s5 = 18
                        s6 = 24
                    Case 11 'SLOT11//16
                        s1 = 11
                        s2 = 16
                        s3 = 17
                        s4 = 18
                        s5 = 19
                        s6 = 24
                    ' Same skip as for 4 to 7, but between 11 and 16: coming from below goes to
                    ' 16, coming from above goes to 11.
                    Case 12, 13, 14, 15
                        If SBUSmanESC1.Value < s1 Then
                            SBUSmanESC1.Value = 11
                        Else
                            SBUSmanESC1.Value = 16
                        End If
                    Case 16 'SLOT16//21
                        s1 = 16
                        s2 = 21
                        s3 = 22
                        s4 = 23
                        s5 = 24
                        s6 = 29
                End Select
                ' Only the first six entries of SBreg_myslot are set in this branch. Entries 6 to
                ' 9 keep their earlier values and still appear on S7ss to S10ss below.
                SBreg_myslot(0) = s1
                SBreg_myslot(1) = s2
                SBreg_myslot(2) = s3
                SBreg_myslot(3) = s4
                SBreg_myslot(4) = s5
                SBreg_myslot(5) = s6
                ' Fixed register values for the six-sensor layout; they do not depend on the
                ' chosen start slot.
                SBreg_reg(0) = 15057
                SBreg_reg(1) = 15058
                SBreg_reg(2) = 15059
                SBreg_reg(3) = 15060
                SBreg_reg(4) = 15061
                SBreg_reg(5) = 15062
                For i As Integer = 0 To 5

                    ' Only the low byte of each slot goes into confblock 48 to 53, while the
                    ' register values go whole into 100 to 105.
                    confblock(48 + i) = SBreg_myslot(i) And &HFF
                    confblock(100 + i) = SBreg_reg(i)

                Next

                ' The six used slots are shown green, and the four unused ones get the normal
                ' diagnostic colour.
                FUTs1Button.BackColor = Color.LawnGreen
                FUTs2Button.BackColor = Color.LawnGreen
                FUTs3Button.BackColor = Color.LawnGreen
                FUTs4Button.BackColor = Color.LawnGreen
                FUTs5Button.BackColor = Color.LawnGreen
                FUTs6Button.BackColor = Color.LawnGreen
                FUTs7Button.BackColor = diagbackcolor
                FUTs8Button.BackColor = diagbackcolor
                FUTs9Button.BackColor = diagbackcolor
                FUTs10Button.BackColor = diagbackcolor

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
                ' Called last, after SBreg_myslot, confblock and the labels all hold the new
                ' pattern.
                CorrecUnregSensorSlot()
            Else 'FUT has 10 sensors
                ' Same clamp to 16 as in the six-sensor branch, with the ten-sensor order in the
                ' message.
                If SBUSmanESC1.Value > 16 Then
                    If language = "EN" Then
                        Beep()
                        MsgBox("We assign in ascending order: CUR-1 RPM-1 TEMP-1 TEMP-2 TEMP-3 TEMP-4 CUR-2 RPM-2 TEMP-5 CUR-3" & vbLf & "Slot address too high! Maximum is 16.")
                        SBUSmanESC1.Value = 16
                    Else
                        Beep()
                        MsgBox("Wir weisen zu in aufsteigender Reihenfolge: CUR-1 RPM-1 TEMP-1 TEMP-2 TEMP-3 TEMP-4 CUR-2 RPM-2 TEMP-5 CUR-3" & vbLf & "Slot Adresse zu hoch! Maximum ist 16.")
                        SBUSmanESC1.Value = 16
                    End If

                End If

                ' In the ten-sensor pattern, s2 to s7 follow at s1+3 to s1+8, and s8 and s9 at
                ' s1+11 and s1+12. s10 is 16 for starts 1 to 3, 24 for 9 to 11, and s1+13 for 8
                ' and 16. For example, start 9 gives 9, 12, 13, 14, 15, 16, 17, 20, 21, 24.
                Select Case SBUSmanESC1.Value
                    Case 1
                        s1 = 1
                        s2 = 4
                        s3 = 5
                        s4 = 6
                        s5 = 7
                        s6 = 8
                        s7 = 9
                        s8 = 12
                        s9 = 13
                        s10 = 16
                    Case 2
                        s1 = 2
                        s2 = 5
                        s3 = 6
                        s4 = 7
                        s5 = 8
                        s6 = 9
                        s7 = 10
                        s8 = 13
                        s9 = 14
                        s10 = 16
                    Case 3
                        s1 = 3
                        s2 = 6
                        s3 = 7
                        s4 = 8
                        s5 = 9
                        s6 = 10
                        s7 = 11
                        s8 = 14
                        s9 = 15
                        s10 = 16
                    ' Forbidden starts 4 to 7 skip to 3 or 8 based on the previous s1, exactly as
                    ' in the six-sensor branch.
                    Case 4, 5, 6, 7
                        If SBUSmanESC1.Value < s1 Then
                            SBUSmanESC1.Value = 3
                        Else
                            SBUSmanESC1.Value = 8
                        End If
                    Case 8 'CUR-1 RPM-1 TEMP-1 TEMP-2 TEMP-3 TEMP-4 CUR-2 RPM-2 TEMP-5 CUR-3
                        s1 = 8
                        s2 = 11
                        s3 = 12
                        s4 = 13
                        s5 = 14
                        s6 = 15
                        s7 = 16
                        s8 = 19
                        s9 = 20
                        s10 = 21
                    Case 9
                        s1 = 9
                        s2 = 12
                        s3 = 13
                        s4 = 14
                        s5 = 15
                        s6 = 16
                        s7 = 17
                        s8 = 20
                        s9 = 21
                        s10 = 24
                    Case 10 ', slot10//13, Slot11//14, Slot12//15, Slot13//16, Slot14//17, Slot15//18, Slot16//21,
                        s1 = 10
                        s2 = 13
                        s3 = 14
                        s4 = 15
                        s5 = 16
                        s6 = 17
                        s7 = 18
                        s8 = 21
                        s9 = 22
                        s10 = 24
                    Case 11 'slot11//14, Slot12//15, Slot13//16, Slot14//17, Slot15//18, Slot16//19, Slot17//22, Slot18//23, Slot19//24
                        s1 = 11
                        s2 = 14
                        s3 = 15
                        s4 = 16
                        s5 = 17
                        s6 = 18
                        s7 = 19
                        s8 = 22
                        s9 = 23
                        s10 = 24
                    Case 12, 13, 14, 15
                        If SBUSmanESC1.Value < s1 Then
                            SBUSmanESC1.Value = 11
                        Else
                            SBUSmanESC1.Value = 16
                        End If
                    Case 16 'slot16//19, Slot17//20, Slot18//21, Slot19//22, Slot20//23, Slot21//24, Slot22//27, Slot23//28, Slot24//29
                        s1 = 16
                        s2 = 19
                        s3 = 20
                        s4 = 21
                        s5 = 22
                        s6 = 23
                        s7 = 24
                        s8 = 27
                        s9 = 28
                        s10 = 29
                End Select
                SBreg_myslot(0) = s1
                SBreg_myslot(1) = s2
                SBreg_myslot(2) = s3
                SBreg_myslot(3) = s4
                SBreg_myslot(4) = s5
                SBreg_myslot(5) = s6
                SBreg_myslot(6) = s7
                SBreg_myslot(7) = s8
                SBreg_myslot(8) = s9
                SBreg_myslot(9) = s10
                ' Ten consecutive fixed register values, which again do not depend on the start
                ' slot.
                SBreg_reg(0) = 50529 'regid, servid, subid, instance
                SBreg_reg(1) = 50530
                SBreg_reg(2) = 50531
                SBreg_reg(3) = 50532
                SBreg_reg(4) = 50533
                SBreg_reg(5) = 50534
                SBreg_reg(6) = 50535
                SBreg_reg(7) = 50536
                SBreg_reg(8) = 50537
                SBreg_reg(9) = 50538
                ' The first six registers and slots land at the same confblock offsets as in the
                ' six-sensor branch. Registers 6 to 9 go to 79 to 82, slot low bytes 0 to 7 to 48
                ' to 55, and slot low bytes 8 and 9 to 77 and 78.
                For i As Integer = 0 To 5
                    confblock(100 + i) = SBreg_reg(i)

                Next
                For i As Integer = 0 To 3
                    confblock(79 + i) = SBreg_reg(i + 6)
                Next
                For i As Integer = 0 To 7
                    confblock(48 + i) = SBreg_myslot(i) And &HFF
                Next
                For i As Integer = 0 To 1
                    confblock(77 + i) = SBreg_myslot(i + 8) And &HFF
                Next

                ' All ten buttons turn green because every slot is used in this layout.
                FUTs1Button.BackColor = Color.LawnGreen
                FUTs2Button.BackColor = Color.LawnGreen
                FUTs3Button.BackColor = Color.LawnGreen
                FUTs4Button.BackColor = Color.LawnGreen
                FUTs5Button.BackColor = Color.LawnGreen
                FUTs6Button.BackColor = Color.LawnGreen
                FUTs7Button.BackColor = Color.LawnGreen
                FUTs8Button.BackColor = Color.LawnGreen
                FUTs9Button.BackColor = Color.LawnGreen
                FUTs10Button.BackColor = Color.LawnGreen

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
                CorrecUnregSensorSlot()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover preview that shows the port-8 picture in S32view, hides four labels and retitles the
    ''' group box.
    ''' </summary>
    Private Sub Label24_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Label24.MouseHover
        S32view.Image = My.Resources.Eight
        Label60.Visible = False
        Label61.Visible = False
        Label96.Visible = False
        Label97.Visible = False
        GBs32.Text = "VIEW  Port 8"
    End Sub

    ''' <summary>
    ''' Toggles the extended device mode. In both directions the current DataBusDevices text is
    ''' saved before Items.Clear, so the selection can be restored after the list is swapped.
    ''' </summary>
    Private Sub CVSandBID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CVSandBID.Click
        If CVSandBIDtest = True Then
            CVSandBIDtest = False
            CVSandBID.BackColor = diagbackcolor
            Dim memory As String = DataBusDevices.Text
            DataBusDevices.Items.Clear()
            DataBusDevices.Items.AddRange(New Object() {"none", "CVS16", "HV2BEC", "BID", "CVS16,HV2BEC", "BID,HV2BEC"})

            ' Turning off removes the combined entries that contain BID. A saved "CVS16,BID" falls
            ' back to "CVS16", "CVS16,BEC,BID" falls back to "CVS16,HV2BEC", and any other text is
            ' put back unchanged.
            If memory = "CVS16,BID" Then
                DataBusDevices.Text = "CVS16"
            Else
                If memory = "CVS16,BEC,BID" Then
                    DataBusDevices.Text = "CVS16,HV2BEC"
                Else

                    DataBusDevices.Text = memory
                End If
            End If
        Else
            ' Turning on offers the full eight-entry list, restores the previous text, opens the
            ' BID help and sets sireneCtr to 1.
            CVSandBIDtest = True
            CVSandBID.BackColor = Color.Red
            Dim memory As String = DataBusDevices.Text
            DataBusDevices.Items.Clear()
            DataBusDevices.Items.AddRange(New Object() {"none", "CVS16", "HV2BEC", "BID", "CVS16,HV2BEC", "CVS16,BID", "CVS16,BEC,BID", "BID,HV2BEC"})
            DataBusDevices.Text = memory
            BIDhelpHandling()
            sireneCtr = 1
        End If
    End Sub

    ''' <summary>
    ''' Background mode starts playback and returns at once, so the caller is not held up; nothing
    ''' plays while muted is set.
    ''' </summary>
    Public Sub Sirene()
        If Not muted Then My.Computer.Audio.Play(My.Resources.airhorn, Microsoft.VisualBasic.AudioPlayMode.Background)
    End Sub

    ''' <summary>
    ''' Opens the help form that matches language: "EN" selects the English form, and any other
    ''' value selects the German one. The active flag prevents a second Show while the form is
    ''' marked as open.
    ''' </summary>
    Private Sub BIDhelpHandling()
        If language = "EN" Then
            If BIDhelpENactive = False Then
                BIDhelpENactive = True
                BIDhelpEN.Show()
            End If
        Else
            If BIDhelpDEactive = False Then
                BIDhelpDEactive = True
                BIDhelpDE.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the flag lets the next BIDhelpHandling call show the English help again;
    ''' BIDhelpDEdone does the same for the German form.
    ''' </summary>
    Public Sub BIDhelpENdone()
        BIDhelpENactive = False
    End Sub
    Public Sub BIDhelpDEdone()
        BIDhelpDEactive = False
    End Sub

End Class
