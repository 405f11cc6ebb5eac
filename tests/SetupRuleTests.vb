Imports System.IO
Imports System.Reflection

' The setup round trip: what a choice stores in confblock, what a file or a read gives back.
Public Class SetupRuleTests

    ' Save to the S32, let undo alter the screen, then Read.
    Private Shared Sub SaveAndRead(m As frmUSB, undo As Action)
        Answering(Sub()
                      Ui.CallMethod(m, "SaveButton_Click", m.SaveButton, EventArgs.Empty)
                      ' Saving is done only when ReadButton is enabled again and writeconfrunning
                      ' is false; reading before that could fetch the old setup.
                      Assert.True(Ui.WaitFor(Function() m.ReadButton.Enabled AndAlso Not CBool(Ui.GetField(m, "writeconfrunning"))))
                      ' undo changes the screen between save and read, so the read must bring the
                      ' saved values back for the asserts to pass.
                      undo()
                      Ui.CallMethod(m, "ReadButton_Click", m.ReadButton, EventArgs.Empty)
                      ' ReadButton is enabled again once the read has finished and the controls
                      ' are set.
                      Assert.True(Ui.WaitFor(Function() m.ReadButton.Enabled))
                  End Sub)
    End Sub

    ' Answers the modal boxes body opens, as a user would: a file dialog takes the name set on it
    ' before, a message box is read and closed. Returns the messages.
    Private Shared Function Answering(body As Action) As List(Of String)
        ' Collects the text of each message box in the order the timer finds them.
        Dim said As New List(Of String)
        ' A Windows Forms timer ticks on the calling thread while a modal box runs its own message
        ' loop, so it can answer boxes that body is blocked on.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' ToList takes a copy, because closing a form changes
                               ' Application.OpenForms during the loop.
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                   Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                   ' A form with a private msgbox_text field is taken as a message
                                   ' box and closed after its text is kept; any other modal form
                                   ' is accepted with its AcceptButton, as a file dialog's OK.
                                   If text IsNot Nothing Then said.Add(CStr(text.GetValue(f))) : f.Close() Else CType(f.AcceptButton, Button).PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            body()
        Finally
            ' Disposing the timer stops it, so boxes opened after body returns are left for the
            ' test to see.
            t.Dispose()
        End Try
        Return said
    End Function

    Private Shared Function TempFile() As String
        ' A GUID in "N" format, 32 hex digits, gives each test its own file name in the temp
        ' folder.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
    End Function

    ' --- speed sensor ---

    <Fact>
    Public Sub PickingAPitotShowsItsCalibrationGroup()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   ' Changing the sensor can open boxes, so the change runs under Answering.
                   Answering(Sub() m.SpeedSensor.Text = "P1-3")
                   ' showall_Click refreshes which groups are shown; the assert reads GBPitotCal
                   ' after that refresh.
                   Ui.CallMethod(m, "showall_Click", m, EventArgs.Empty)
                   Assert.True(m.GBPitotCal.Visible)
                   Answering(Sub() m.SpeedSensor.Text = "GPS")
                   Ui.CallMethod(m, "showall_Click", m, EventArgs.Empty)
                   Assert.False(m.GBPitotCal.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub PitotPlusGpsWithoutAPinKeepsItsGps()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Ui.SetField(m, "ESCtype", 4)     ' Castle Creations takes the whole OPT port
                   ' With no free pin for the pitot half, the handler must say "Sensor deselected"
                   ' and keep only the GPS part.
                   Dim said = Answering(Sub() m.SpeedSensor.Text = "P0-3+GPS")
                   Assert.Contains(said, Function(s) s.Contains("Sensor deselected"))
                   Assert.Equal("GPS", m.SpeedSensor.Text)
                   ' A nonzero GPS field shows the GPS choice was still applied.
                   Assert.NotEqual(0, CInt(Ui.GetField(m, "GPS")))
               End Sub)
    End Sub

    ' --- GetConfig decoding ---

    <Fact>
    Public Sub UnassignedMultiplexSlotReadsAsDash()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   ' MPXubat starts at "5" so a decoded "-" can only come from GetConfig.
                   m.MPXubat.Text = "5"
                   Dim confblock = CType(Ui.GetField(m, "confblock"), UShort())
                   confblock(12) = 1                 ' Multiplex telemetry
                   ' The test expects a slot word of 16 to decode as unassigned.
                   confblock(31) = 16
                   Answering(Sub() Ui.CallMethod(m, "GetConfig"))
                   Assert.Equal("-", m.MPXubat.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub P1PitotWithAnalogSensorSurvivesSaveAndRead()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Answering(Sub()
                                 m.SpeedSensor.Text = "P1-3"
                                 m.tempSENSORs.Text = "analog"
                             End Sub)
                   SaveAndRead(m, Sub()
                                      m.SpeedSensor.Text = "none"
                                      m.tempSENSORs.Text = "digital"
                                  End Sub)
                   Assert.Equal("P1-3", m.SpeedSensor.Text)
                   Assert.Equal("analog", m.tempSENSORs.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub StandaloneC200SavedReadsBack()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Answering(Sub() m.ESC.Text = "C200 (current sensor standalone)")
                   SaveAndRead(m, Sub() m.ESC.Text = "none")
                   Assert.Equal("C200 (current sensor standalone)", m.ESC.Text)
                   Assert.True(CBool(Ui.GetField(m, "C200")))
                   ' Cfg(26) is read from S32Device after the save, so the assert checks what the
                   ' device got, not only the screen.
                   Assert.Equal(1UI, S32Device.Cfg(26))
               End Sub)
    End Sub

    ' --- file read/write ---

    <Fact>
    Public Sub FileHoldsTheEscTypeAfterHWv460Toggle()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Dim f = TempFile()
                   Answering(Sub()
                                 m.ESC.Text = "Hobbywing Platinum v4"
                                 ' HWv460_Click is toggled after the ESC is picked; the test
                                 ' checks that this toggle does not change the ESC type that gets
                                 ' written.
                                 Ui.CallMethod(m, "HWv460_Click", m, EventArgs.Empty)
                                 ' The dialog's file name is set in advance, and Answering accepts
                                 ' the dialog with it.
                                 m.wfile.FileName = f
                                 Ui.CallMethod(m, "WriteConfigfile")
                             End Sub)
                   ' The file must hold 15 at byte 24.
                   Assert.Equal(15, File.ReadAllBytes(f)(24))       ' confblock(12) high byte
                   Answering(Sub()
                                 m.cfile.FileName = f
                                 Ui.CallMethod(m, "ReadConfigfile")
                             End Sub)
                   File.Delete(f)
                   ' Reading the file back must set HW460 again.
                   Assert.True(CBool(Ui.GetField(m, "HW460")))
               End Sub)
    End Sub

    <Fact>
    Public Sub TooLargeFileGivesWrongFileSize()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Dim f = TempFile()
                   ' New Byte(299) makes 300 zero bytes, a size the reader must refuse.
                   File.WriteAllBytes(f, New Byte(299) {})
                   m.cfile.FileName = f
                   Dim said = Answering(Sub() Ui.CallMethod(m, "ReadConfigfile"))
                   ' The file is deleted before the assert, so a failing assert leaves no file
                   ' behind.
                   File.Delete(f)
                   Assert.Contains(said, Function(s) s.EndsWith("Wrong file size!"))
               End Sub)
    End Sub

    ' --- S.Bus2 planning ---

    <Fact>
    Public Sub TenSensorPlanFromSlot9KeepsThePatternSpacing()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Ui.SetField(m, "SBUSman", True)
                   Ui.SetField(m, "FUT10", True)
                   ' Setting the first ESC slot runs the planning with SBUSman and FUT10 on.
                   m.SBUSmanESC1.Value = 9
                   Dim slots = CType(Ui.GetField(m, "SBreg_myslot"), Byte())
                   ' From slot 9 the ten sensors must take 9, 12 to 17, 20, 21 and 24, with steps
                   ' of 3,1,1,1,1,1,3,1,3.
                   Assert.Equal(New Byte() {9, 12, 13, 14, 15, 16, 17, 20, 21, 24}, slots.Take(10).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub Fut10OffWhileAssigningByHandStaysOff()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Answering(Sub()
                                 m.Telemetry.Text = "Futaba S.Bus2"
                                 Ui.Click(m.SBUSmanAssign)        ' which turns FUT10 on with it
                             End Sub)
                   Assert.True(CBool(Ui.GetField(m, "FUT10")))
                   ' Turning FUT10 off by hand must stick even though the manual assignment turned
                   ' it on.
                   Answering(Sub() Ui.Click(m.FUT10button))
                   Assert.False(CBool(Ui.GetField(m, "FUT10")))
                   ' SBUSman must stay on when FUT10 is turned off.
                   Assert.True(CBool(Ui.GetField(m, "SBUSman")))
               End Sub)
    End Sub

    ' --- alarm lines ---

    <Fact>
    Public Sub SecondAlarmLineWithoutAPinDropsOnlyItself()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Ui.SetField(m, "ESCtype", 4)     ' OPT taken
                   Ui.SetField(m, "TELtype", 6)     ' and COM with it
                   Ui.CallMethod(m, "showall_Click", m, EventArgs.Empty)
                   Dim said = Answering(Sub()
                                            m.tempSENSORs.Text = "analog"   ' leaves one free pin
                                            m.T1select.Value = 50           ' an alarm for the lines
                                            ' With one free pin, the second line must be refused
                                            ' with a message starting "Alarm Line #2", and the
                                            ' count must go back to 1.
                                            m.NumberOfAlarmlines.Value = 2
                                        End Sub)
                   Assert.Contains(said, Function(s) s.StartsWith("Alarm Line #2"))
                   Assert.Equal(1D, m.NumberOfAlarmlines.Value)
                   ' The first line keeps the pin it found.
                   Assert.NotEqual(0, CInt(Ui.GetField(m, "Aline1Pin")))
               End Sub)
    End Sub

    <Fact>
    Public Sub RefusedBackupBufferAlarmLeavesNoPin()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Ui.SetField(m, "ESCtype", 4)     ' OPT taken
                   Ui.SetField(m, "TELtype", 6)     ' and COM with it
                   Answering(Sub()
                                 m.tempSENSORs.Text = "analog"   ' leaves one free pin
                                 Ui.Click(m.Bv4Abutton)         ' which the backup-buffer alarm takes
                             End Sub)
                   ' The low three bits of word 4 hold the backup-buffer alarm's pin, and they
                   ' must be nonzero once it is placed.
                   Assert.NotEqual(0, m.confblock(4) And 7)
                   ' Checking pulse #1 makes the pin go to the pulse, so the backup-buffer alarm
                   ' must be refused.
                   Dim said = Answering(Sub() m.CBpulse1.Checked = True)   ' pulse #1 is placed first
                   Assert.Contains(said, Function(s) s.StartsWith("R2bufferv4"))
                   ' The refused alarm must leave its pin bits at 0 and not hold the pin.
                   Assert.Equal(0, m.confblock(4) And 7)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnidisplayWithoutTheJivePortIsDeselected()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   ' This ESC setup runs under its own Answering, so only the Unidisplay's
                   ' messages are collected next.
                   Answering(Sub() m.ESC.Text = "HiFei KingKong III Pro")   ' its setup leaves no JIVE port
                   Dim said = Answering(Sub() m.Displaybox.Text = "SM Unidisplay")
                   Assert.Contains(said, Function(s) s.EndsWith("Unidisplay deselected"))
                   ' The refused display falls back to "none".
                   Assert.Equal("none", m.Displaybox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SensorWithoutAPinLeavesTheJivePinToItsOwner()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Dim said = Answering(Sub()
                                            m.ESC.Text = "Kontronik JIVE, Heli JIVE"
                                            m.Telemetry.Text = "Futaba S.Bus2"   ' takes the SBUS pin
                                            m.SpeedSensor.Text = "Pitot0"        ' both OPT pins
                                            m.Displaybox.Text = "JETIbox"        ' the COM pin
                                            m.tempSENSORs.Text = "analog"        ' the JIVE pin
                                            m.T1select.Value = 50
                                            ' Every other pin is taken, so the first alarm line
                                            ' finds none.
                                            m.NumberOfAlarmlines.Value = 1       ' finds no pin
                                        End Sub)
                   Assert.Contains(said, Function(s) s.EndsWith("Line deselected"))
                   ' The JIVE pin's label must still name the temperature sensor that owns it.
                   Assert.Equal("analog-active t-sensor", m.Text2jiveSig.Text)
                   ' Aline1Pin 0 means the refused line holds no pin.
                   Assert.Equal(0, CInt(Ui.GetField(m, "Aline1Pin")))
               End Sub)
    End Sub

    ' --- port views ---

    <Fact>
    Public Sub Port6PhotoHidesTheView3Labels()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Ui.CallMethod(m, "showall_Click", m, EventArgs.Empty)
                   ' HelpMe is set to 2 before opening the port views, so S32view_Click shows the
                   ' view with Label60.
                   Ui.SetField(m, "HelpMe", 2)
                   Ui.CallMethod(m, "S32view_Click", m, EventArgs.Empty)
                   Assert.True(m.Label60.Visible)
                   Ui.CallMethod(m, "Label26_Click", m, EventArgs.Empty)
                   ' Or makes the assert fail if any one of the four labels is still shown.
                   Assert.False(m.Label60.Visible Or m.Label61.Visible Or m.Label96.Visible Or m.Label97.Visible)
               End Sub)
    End Sub

    ' --- gear ratio ---

    <Fact>
    Public Sub RatioAboveWhatTheBoxesHoldKeepsTheWholeOldRatio()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   m.Maingear.Value = 68
                   m.Pinion.Value = 7                 ' 9.71
                   ' Word 7 holds the ratio 68/7, shown as 9.71.
                   Dim before As UShort = m.confblock(7)
                   m.Pinion.Value = 1                 ' 68.00
                   ' 68/1 is larger than what the boxes hold, so word 7 must not change at all.
                   Assert.Equal(before, m.confblock(7))
               End Sub)
    End Sub

    ' --- temperature limits ---

    <Fact>
    Public Sub NegativePT1000LimitIsStoredAsSignAndMagnitude()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Answering(Sub() m.tempSENSORs.Text = "analog/PT")
                   m.T1select.Value = -20
                   Dim confblock = CType(Ui.GetField(m, "confblock"), UShort())
                   ' The mask keeps bit 15, bits 9 and 10, and the low byte; −20 must give the
                   ' sign bit plus 20, with bits 9 and 10 clear.
                   Assert.Equal(&H8000 + 20, confblock(17) And &H86FF)
               End Sub)
    End Sub

    <Fact>
    Public Sub TogglingT1DirectionKeepsThePT1000Multiple()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Answering(Sub() m.tempSENSORs.Text = "analog/PT")
                   m.T1select.Value = 600
                   ' Flipping the direction runs its handler, which rewrites word 17; GetConfig
                   ' must then still decode 600.
                   m.T1lt.Checked = Not m.T1lt.Checked
                   Answering(Sub() Ui.CallMethod(m, "GetConfig"))
                   Assert.Equal(600D, m.T1select.Value)
               End Sub)
    End Sub
End Class
