''' <summary>
''' Lets the user edit minimum and maximum external RPM alarm thresholds held in frmUSB.LerpmMinP
''' and LerpmMaxP. Each ValueChanged handler writes its control straight back to frmUSB, and a
''' nonzero maximum keeps the minimum below it. Closing sets frmUSB's alarm flags from the two
''' values and calls LEDoutcome. Timer1 ties the dialog to frmUSB: it reapplies the tooltips in the
''' current language, closes the form when frmUSB signals a disconnect, inactive RPM or RPMicon, and
''' follows frmUSB.Ploc when it moves.
''' </summary>
Public Class LED
        Dim toolTip2 As New ToolTip

        ''' <summary>
        ''' Copy of frmUSB.LerpmMaxP taken before the controls are loaded, because loading fires the
        ''' handlers that overwrite that field.
        ''' </summary>
        Private MaxerpmSav As UInt16

        Dim tooltipCtr As UInt16 = 0

        ''' <summary>
        ''' Counts ticks between position checks in Timer1_Tick.
        ''' </summary>
        Dim Ctr As UInt16

        Dim SavedPloc As System.Drawing.Point
        ''' <summary>
        ''' False until the first position check records a baseline in SavedPloc.
        ''' </summary>
        Dim plocsaved As Boolean = False

        Private Sub LED_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Beep()
            Me.Location = frmUSB.Ploc
            ' Offset of 20 right and 200 down from frmUSB.Ploc; Timer1_Tick repeats the same
            ' offset when that point moves.
            Me.Left += 20
            Me.Top += 200
            Me.BringToFront()

            If (frmUSB.language = "EN") Then
                Label3.Text = "External RPM (alarm thresholds)"
            Else
                Label3.Text = "Externe Drehzahl (Alarmschwellen)"
            End If

            toolTip2.AutoPopDelay = 30000
            toolTip2.InitialDelay = 0
            toolTip2.ReshowDelay = 0
            toolTip2.IsBalloon = True
            toolTip2.UseFading = True
            toolTip2.ShowAlways = True


            If (frmUSB.language = "EN") Then
                toolTip2.SetToolTip(MineRPMSelect, "Minimum external RPM. Value must have been once exceeded before the alarm threshold gets active. Alarm if value is undershot.")
            Else
                toolTip2.SetToolTip(MineRPMSelect, "Minimale externe Drehzahl. Der Wert muss einmal überschritten werden, bevor die Alarmschwelle aktiv wird. Alarm, wenn der Wert unterschritten wird.")
            End If

            If (frmUSB.language = "EN") Then
                toolTip2.SetToolTip(MaxeRPMselect, "Maximum external RPM. Alarm if value is exceeded.")
            Else
                toolTip2.SetToolTip(MaxeRPMselect, "Maximale externe Drehzahl. Alarm, wenn der Wert überschritten wird.")
            End If

            MaxerpmSav = frmUSB.LerpmMaxP

            ' Each assignment can fire a ValueChanged handler that adjusts values and writes them
            ' to frmUSB. For example, Max set first may be bumped past the control's earlier Min.
            ' After Min is loaded, Max is set again from MaxerpmSav so the saved maximum is
            ' checked against the real minimum.
            MaxeRPMselect.Value = CType(frmUSB.LerpmMaxP, Integer)
            MineRPMSelect.Value = CType(frmUSB.LerpmMinP, Integer)
            MaxeRPMselect.Value = CType(MaxerpmSav, Integer)

        End Sub

        Private Sub MineRPMSelect_ValueChanged(sender As Object, e As EventArgs) Handles MineRPMSelect.ValueChanged
            ' Enforced only when Max is nonzero, since a zero Max means no max alarm. Example:
            ' with Max 3000, entering Min 3000 beeps and gives 2999; that assignment re-fires this
            ' handler, which then passes and stores 2999.
            If MineRPMSelect.Value >= MaxeRPMselect.Value And MaxeRPMselect.Value > 0 Then
                Beep()
                If (MineRPMSelect.Value > 0) Then
                    MineRPMSelect.Value -= 1
                End If
            End If
            ' Convert.ToUInt16 throws OverflowException outside 0 to 65535, so the control's range
            ' must stay within that.
            frmUSB.LerpmMinP = Convert.ToUInt16(MineRPMSelect.Value)
        End Sub

        Private Sub MaxeRPMselect_ValueChanged(sender As Object, e As EventArgs) Handles MaxeRPMselect.ValueChanged
            ' Example: with Min 2000, lowering Max to 2000 beeps and gives 2001, which the nested
            ' ValueChanged stores. A Max of 0 is accepted at any Min.
            If (MaxeRPMselect.Value > 0 And MaxeRPMselect.Value <= MineRPMSelect.Value) Then
                Beep()
                MaxeRPMselect.Value += 1
            End If
            frmUSB.LerpmMaxP = Convert.ToUInt16(MaxeRPMselect.Value)
        End Sub

        ''' <summary>
        ''' A nonzero threshold turns its alarm on. Done_Click sets the same flags before closing.
        ''' </summary>
        Private Sub LED_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            If (MineRPMSelect.Value > 0) Then
                frmUSB.LEDminALARM = 1
            Else
                frmUSB.LEDminALARM = 0
            End If
            If (MaxeRPMselect.Value > 0) Then
                frmUSB.LEDmaxALARM = 1
            Else
                frmUSB.LEDmaxALARM = 0
            End If
            ' Runs on every close path, because Done_Click and the timer both close through Close,
            ' so frmUSB acts on the final flags.
            frmUSB.LEDoutcome()
        End Sub

        Private Sub Done_Click(sender As Object, e As EventArgs) Handles Done.Click
            If (MineRPMSelect.Value > 0) Then
                frmUSB.LEDminALARM = 1
            Else
                frmUSB.LEDminALARM = 0
            End If

            If (MaxeRPMselect.Value > 0) Then
                frmUSB.LEDmaxALARM = 1
            Else
                frmUSB.LEDmaxALARM = 0
            End If

            Me.Close()

        End Sub

        Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
            ' With one increment per tick, the tooltips are reapplied every 21st tick and pick up
            ' any change of frmUSB.language. Label3 keeps the text set at load.
            If (tooltipCtr < 20) Then
                tooltipCtr += 1
            Else
                tooltipCtr = 0
                redefineTooltips()
            End If
            Dim closeme As Boolean = False

            ' The flag is cleared here so one disconnect closes the form once.
            If (frmUSB.USBdisconotseenbyLED) Then
                frmUSB.USBdisconotseenbyLED = False
                closeme = True
            End If


            If (frmUSB.RPMactive = False) Then
                closeme = True
            End If

            ' RPMicon is consumed like the disconnect flag. While RPMactive is false, the form
            ' closes on every tick regardless.
            If (frmUSB.RPMactive And frmUSB.RPMicon) Then
                frmUSB.RPMicon = False
                closeme = True
            End If
            If (closeme) Then
                Me.Close()
            Else
                Ctr += 1

                ' Position work runs every 51st tick.
                If (Ctr > 50) Then
                    Ctr = 0

                    ' The first check only records frmUSB.Ploc, so the form moves only when that
                    ' point later differs.
                    If (plocsaved = False) Then
                        SavedPloc = frmUSB.Ploc
                        plocsaved = True
                    End If

                    If (Not frmUSB.Ploc = SavedPloc) Then
                        SavedPloc = frmUSB.Ploc

                        Me.SendToBack()

                        Me.Location = frmUSB.Ploc
                        Me.Left += 20
                        Me.Top += 200

                    End If
                    ' Runs on every check, moved or not, so the dialog is brought back in front.
                    Me.BringToFront()

                End If


            End If

        End Sub


        Private Sub redefineTooltips()
            If (frmUSB.language = "EN") Then
                toolTip2.SetToolTip(MineRPMSelect, "Minimum external RPM. Value must have been once exceeded before the alarm threshold gets active. Alarm if value is undershot.")
            Else
                toolTip2.SetToolTip(MineRPMSelect, "Minimale externe Drehzahl. Der Wert muss einmal überschritten werden, bevor die Alarmschwelle aktiv wird. Alarm, wenn der Wert unterschritten wird.")
            End If

            If (frmUSB.language = "EN") Then
                toolTip2.SetToolTip(MaxeRPMselect, "Maximum external RPM. Alarm if value is exceeded.")
            Else
                toolTip2.SetToolTip(MaxeRPMselect, "Maximale externe Drehzahl. Alarm, wenn der Wert überschritten wird.")
            End If
        End Sub

    End Class
