' Event handlers on the main form toggle special modes, open the server-address and help windows,
' and keep the shared configuration array confblock and the SBUS sensor slot tables in step with
' the buttons. Word 88 of confblock carries the FUT10 flag in bit 0 and the T18MZ flag in bit 1.
' Words 48–55, 77–78, 79–82 and 100–105 receive the slot numbers and register codes.
' FUT10button_Click and SBUSmanAssign_Click can trigger each other through PerformClick, so the
' CalledFromFUT10 flag keeps that from looping. Each window opened here sets a running flag that
' stays set until a matching done/outcome method clears it.
Imports System.IO
Imports System.Text
Partial Public Class frmUSB
	Inherits System.Windows.Forms.Form

	'--- IP LOCATION---
	'-------------------

	'--- SERVER IP ---
	'-----------------

	'--- BV4 HELP ---
	'----------------


	Private Sub i2cButtonReadMultiByte2_Click(sender As Object, e As EventArgs)
		' Mode 3 pairs with this button; the other three read buttons are reset so that only the
		' active mode shows green.
		i2cMode = 3
		i2cButtonReadByte.BackColor = diagbackcolor
		i2cButtonReadByte2.BackColor = diagbackcolor
		i2cButtonReadMultiByte.BackColor = diagbackcolor
		i2cButtonReadMultiByte2.BackColor = Color.LawnGreen
	End Sub


	'--- SPECIAL FUNCTIONS BUTTON ON FORM FRMUSB ---
	'-----------------------------------------------
	Private Sub R2specialButton_Click(sender As Object, e As EventArgs)
		' Toggles the special panel: turning it off shrinks the marker button and restores the
		' normal form width, and turning it on grows both by fixed amounts.
		If R2special = True Then
			R2special = False
			R2specialButton.BackColor = diagbackcolor
			R2specialButton.Width = 10
			R2specialButton.Height = 8
			' If the I2C test is still on when the panel is hidden, clicking its enable button
			' runs that button's own handler, which can switch the test off.
			If I2CtestEna = True Then
				i2cEnableButton.PerformClick()
			End If
			Me.Width = 1023
		Else
			If muted = False Then
				My.Computer.Audio.Play(My.Resources.t3_dont_do_dat, AudioPlayMode.Background)
			End If
			R2special = True
			R2specialButton.BackColor = Color.Lawngreen
			R2specialButton.Width = 18
			R2specialButton.Height = 16
			i2cEnableButton.Visible = True
			' 171 pixels wider than the normal 1023 exposes the controls placed beyond the usual
			' right edge, including i2cEnableButton, which is made visible just above.
			Me.Width = 1023 + 171
		End If
	End Sub

	'--- SERVER IP ---
	'----------------
	Private Sub srvIPbutton_Click(sender As Object, e As EventArgs) Handles srvIPbutton.Click
		' The running flag blocks a second ServerIP window until srvIPoutcome clears it.
		If (srvipRunning = False) Then
			Dim array As String() = Split(JLip, ".", 4)
			srvIPo1 = array(0)
			srvIPo2 = array(1)
			srvIPo3 = array(2)
			srvIPo4 = array(3)

			' The flag starts false, so srvIPoutcome saves nothing unless it is set to true before
			' that call.
			srvIPhasbeenset = False

			Dim f as ServerIP
			f = New ServerIP
			srvipFormCopy = f
			
			' The form position is stored before the window is shown so that the new window can be
			' placed relative to it.
			Me.Ploc = Me.Location
			Me.Pleft = Me.Left
			Me.Ptop = Me.Top

			srvipRunning = True
			f.Show()
		End If
	End Sub
	
	''' <summary>
	''' Clears the running flag first so the button works again even when nothing was set, then
	''' rebuilds JLip from the four octet fields and saves it.
	''' </summary>
	Sub srvIPoutcome()
		srvipRunning = False
		If (srvIPhasbeenset = True) Then
			JLip = srvIPo1 & "." & srvIPo2 & "." & srvIPo3 & "." & srvIPo4
			
			Dim fer As FileStream 
			' File.Create truncates any existing file, so the file always holds only the latest
			' address.
			fer = File.Create(JLipFilePath)      
			' GetBytes emits no byte-order mark, whatever the constructor flag; the file holds
			' only the address text.
			Dim inf As Byte() = New UTF8Encoding(True).GetBytes(JLip)
			' Length counts characters, but each digit or dot is one UTF-8 byte, so for a dotted
			' address the byte count and character count match.
			fer.Write(inf, 0, JLip.Length)
			fer.Close()
		End If
	End Sub
	
	
	
	Private Sub Bv4Abutton_Click(sender As Object, e As EventArgs) Handles Bv4Abutton.Click
		' Flips the Bv4A state, then sets Bv4Final and calls CheckPins so the pin check runs
		' against the new state.
		If (Bv4A = False) Then
			Bv4A = True
			Bv4Abutton.BackColor = Color.Lawngreen
		Else
			Bv4A = False
			Bv4Abutton.BackColor = Color.Rosybrown
		End If
		Bv4Final = True
		CheckPins()							'--- Not set for FUT 10! ---------------
	End Sub

	'--- BV4 HELP WINDOW ---
	'-----------------------
	Private Sub Bv4HelpButton_Click(sender As Object, e As EventArgs) Handles Bv4HelpButton.Click
		' A first click opens the help window. A click while it is open only clears Bv4HelpActive
		' and leaves the window and the running flag alone.
		If (Bv4HelpRunning = False) Then
			Bv4HelpRunning = True
			Bv4HelpActive = True
			Dim f as Bv4HELP
			f = New Bv4HELP
			Bv4HELPformCopy = f
			f.Show()
		Else	'it's running -->
			Bv4HelpActive = False
		End If
	End Sub

	''' <summary>
	''' Clears both help flags so the next click on Bv4HelpButton opens a fresh window.
	''' </summary>
	Sub Bv4HELPdone()
		Bv4HelpRunning = False
		bv4HelpActive = False
	End Sub
	
	Private Sub FUT10button_Click(sender As Object, e As EventArgs) handles FUT10button.Click
		If (FUT10 = False) Then
			' FUT10changed is raised only when the new state differs from FUT10prechangedWasFUT10,
			' and it is never cleared here, so toggling twice leaves it true.
			If FUT10prechangedWasFUT10 = False Then
				FUT10changed = True
			End If
			FUT10 = True
			FUT10button.BackColor = Color.LawnGreen
			' Masking with &HFFFE clears bit 0, so the +1 sets exactly that bit: 6 becomes 6 and
			' then 7, and 7 becomes 6 and then 7 again.
			confblock(88) = confblock(88) AND &HFFFE
			confblock(88) += 1
			Me.GBFUT10s.Visible = True
			' The T18MZ option is hidden while FUT10 is on.
			T18MZbutton.Visible = False

		Else
			If FUT10prechangedWasFUT10 = True Then
				FUT10changed = True
			End If
			FUT10 = False
			FUT10button.BackColor = Color.Thistle
			confblock(88) = confblock(88) AND &HFFFE
			Me.GBFUT10s.Visible = False
			T18MZbutton.Visible = True
		End If

		' A manual assignment that already exists must be rebuilt for the new layout, because the
		' six-sensor and ten-sensor tables use different slots and registers.
		SBUSchecksomethingAssigned()
		If SBUSsomethingAssigned = True Then
			' Tells SBUSmanAssign_Click not to click FUT10button in turn. It is cleared at the end
			' of every SBUSmanAssign_Click run, so it is set again before the second click.
			CalledFromFUT10 = True
			If SBUSman = False Then
				' With manual mode off, one click turns it on using the layout that FUT10 selects.
				SBUSmanAssign.PerformClick()
			Else
				' With manual mode on, the first click turns it off and restores the saved tables,
				' and the second click turns it on again in the new layout.
				SBUSmanAssign.PerformClick()
				CalledFromFUT10 = True
				SBUSmanAssign.PerformClick()
			End If
		End If
		' Runs after any reassignment so it sees the final slot tables.
		CorrecUnregSensorSlot()
	End Sub

	Private Sub T18MZbutton_Click(sender As Object, e As EventArgs) Handles T18MZbutton.Click
		If (T18MZ = False) Then
			T18MZ = True
			T18MZbutton.BackColor = Color.Lawngreen
			' Bit 1 of word 88 is handled like FUT10's bit 0: cleared first, then +2 sets it, and
			' FUT10's bit is left untouched.
			confblock(88) = confblock(88) AND &HFFFD
			confblock(88) += 2
		Else
			T18MZ = False
			T18MZbutton.BackColor = diagbackcolor
			confblock(88) = confblock(88) AND &HFFFD
		End If
	End Sub

	Private Sub SBUSmanAssign_Click(sender As Object, e As EventArgs) Handles SBUSmanAssign.Click
		Dim n As System.Int16
		' FUT10didMan is set on every run, whether the click turns manual mode on or off.
		FUT10didMan = True
		If (SBUSman = False) Then
			If (FUT10 = False) Then
				If CalledFromFUT10 = False Then
					' A direct click with FUT10 off first switches FUT10 on, so the ten-sensor
					' branch below runs. The six-sensor branch is reached only when FUT10button's
					' handler calls in after switching FUT10 off.
					FUT10button.PerformClick()
				End If
			End If
			SBUSman = True
			SBUSmanAssign.BackColor = Color.Lawngreen
			SBUSmanESC1.Visible = True
			' The automatic tables are backed up only on the first switch-on; SBUSmanSaved is
			' never cleared here, so later runs keep that first copy for the restore below.
			If (SBUSmanSaved = False) Then
				For i As Integer = 0 To 9
					SBreg_myslotS(i) = SBreg_myslot(i)
					SBreg_regS(i) = SBreg_reg(i)
				Next i
				SBUSmanSaved = True
			End If

			If FUT10 = False Then

				' Values above 16 are clamped, so the Select below only has to handle starts up to
				' 16.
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

				' Each valid start gives ESC-1 at the start, the next four sensors at start+5 to
				' start+8, and the last sensor in a fixed later slot; for example, start 2 gives
				' 2, 7, 8, 9, 10, 16.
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
					' Starts 4–7 are not allowed. s1 still holds the previous start, so stepping
					' down from 8 to 7 snaps to 3 and stepping up from 3 to 4 snaps to 8. s1–s6
					' keep their old values in this run.
					Case 4, 5, 6, 7
						If SBUSmanESC1.Value < s1 Then
							SBUSmanESC1.Value = 3
						Else
							SBUSmanESC1.Value = 8
						End If
					Case 8
						s1 = 8
						s2 = 13
						s3 = 14
						s4 = 15
						s5 = 16
						s6 = 21
					Case 9
						s1 = 9
						s2 = 14
						s3 = 15
						s4 = 16
						s5 = 17
						s6 = 24
					Case 10
						s1 = 10
						s2 = 15
						s3 = 16
						s4 = 17
						s5 = 18
						s6 = 24
					Case 11
						s1 = 11
						s2 = 16
						s3 = 17
						s4 = 18
						s5 = 19
						s6 = 24
					Case 12, 13, 14, 15
						If SBUSmanESC1.Value < s1 Then
							SBUSmanESC1.Value = 11
						Else
							SBUSmanESC1.Value = 16
						End If
					Case 16
						s1 = 16
						s2 = 21
						s3 = 22
						s4 = 23
						s5 = 24
						s6 = 29
				End Select

				'--got it final? Now set them and enjoy: --------------------------------
				SBreg_myslot(0) = s1
				SBreg_myslot(1) = s2
				SBreg_myslot(2) = s3
				SBreg_myslot(3) = s4
				SBreg_myslot(4) = s5
				SBreg_myslot(5) = s6

				SBreg_reg(0) = 15057
				SBreg_reg(1) = 15058
				SBreg_reg(2) = 15059
				SBreg_reg(3) = 15060
				SBreg_reg(4) = 15061
				SBreg_reg(5) = 15062
				For n = 0 To 5
					' AND 255 keeps the low byte; every slot in these tables is 29 or less, so the
					' value goes through unchanged.
					confblock(48 + n) = SBreg_myslot(n) AND 255
					confblock(100 + n) = SBreg_reg(n)
				Next n
				' Green marks the six sensors that are now manually assigned; buttons 7–10 are
				' reset because this layout does not use them.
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
				CorrecUnregSensorSlot()
			Else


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


				' The ten-sensor layout follows the same pattern: for example, start 9 gives 9,
				' 12–17, 20, 21, 24. Starts 4–7 and 12–15 snap the same way as above.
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
					Case 4, 5, 6, 7
						If SBUSmanESC1.Value < s1 Then
							SBUSmanESC1.Value = 3
						Else
							SBUSmanESC1.Value = 8
						End If
					Case 8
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
					Case 10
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
					Case 11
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
					Case 16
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

				'--got it final? Now set them and enjoy: --------------------------------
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

				SBreg_reg(0) = 50529
				SBreg_reg(1) = 50530
				SBreg_reg(2) = 50531
				SBreg_reg(3) = 50532
				SBreg_reg(4) = 50533
				SBreg_reg(5) = 50534
				SBreg_reg(6) = 50535
				SBreg_reg(7) = 50536
				SBreg_reg(8) = 50537
				SBreg_reg(9) = 50538

				' The ten entries are split across confblock: registers 0–5 go to 100–105 and 6–9
				' go to 79–82, and slots 0–7 go to 48–55 and 8–9 go to 77–78.
				For n = 0 To 5
					confblock(100 + n) = SBreg_reg(n)
				Next n
				For n = 0 To 3
					confblock(79 + n) = SBreg_reg(n + 6)
				Next n
				For n = 0 To 7
					confblock(48 + n) = SBreg_myslot(n) AND 255
				Next n
				For n = 0 To 1
					confblock(77 + n) = SBreg_myslot(n + 8) AND 255
				Next n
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
		Else
			' SBUSman is true
			SBUSman = False
			SBUSmanAssign.BackColor = System.Drawing.SystemColors.GradientActiveCaption
			SBUSmanESC1.Visible = False
			' Restores the backup taken on the first switch-on; without a backup the current
			' tables stay as they are.
			If SBUSmanSaved = True Then
				For i = 0 To 9
					SBreg_myslot(i) = SBreg_myslotS(i)
					SBreg_reg(i) = SBreg_regS(i)
				Next i
			End If
			' confblock is rewritten in whichever layout FUT10 now selects, using the same word
			' positions as the assignment code above.
			If FUT10 = False Then

				'--got it final? Now set them and enjoy: --------------------------------
				For n = 0 To 5
					confblock(48 + n) = SBreg_myslot(n) AND 255
					confblock(100 + n) = SBreg_reg(n)
				Next n
			Else
				For n = 0 To 5
					confblock(100 + n) = SBreg_reg(n)
				Next n
				For n = 0 To 3
					confblock(79 + n) = SBreg_reg(n + 6)
				Next n
				For n = 0 To 7
					confblock(48 + n) = SBreg_myslot(n) AND 255
				Next n
				For n = 0 To 1
					confblock(77 + n) = SBreg_myslot(n + 8) AND 255
				Next n

			End If

			' After the restore, a button is green only if its sensor still holds the register
			' code that manual mode writes for that position.
			If FUT10 = False Then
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
			' Both branches show all ten slots the same way, whatever the layout.
			If FUT10 = False Then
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
			Else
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
			End If
			CorrecUnregSensorSlot()
			' Recomputes SBUSsomethingAssigned after the restore, which is the flag
			' FUT10button_Click reads.
			SBUSchecksomethingAssigned()
		End If
		' Cleared on every exit so that later direct clicks can switch FUT10 on again;
		' FUT10button_Click sets it again before each of its PerformClick calls.
		CalledFromFUT10 = False
	End Sub

End Class
