Imports System.IO

''' <summary>
''' Checks that settings entered through the main window's controls land in confblock and that
''' GetConfig turns those words back into the same control states. Two tests set controls, snapshot
''' confblock, move every control they set off its value, then copy the snapshot back through
''' ReadBack and compare. The third clicks both mute buttons and closes the window. In a fresh
''' Ui.Run it expects both flags to come back on, turns them off, and expects no marker file left.
''' </summary>
Public Class HandlerTests

    ' What the handlers wrote to confblock is put back after the controls were changed, and
    ' GetConfig must set the controls as they were.
    Private Shared Sub ReadBack(m As frmUSB, saved As UInt16())
        ' Copies into the form's own array rather than replacing it, so GetConfig decodes the
        ' saved words from the array the form already uses.
        Array.Copy(saved, m.confblock, saved.Length)
        Ui.CallMethod(m, "GetConfig")
    End Sub

    <Fact>
    Public Sub NazaAndGpsSettingsReadBackAsSet()
        Ui.Run(Sub()
                   Dim m As frmUSB = Ui.Connected()
                   Dim tz As ComboBox = Ui.GetField(m, "TZbox")
                   tz.Text = "+5"
                   Ui.Click(m.DSTbutton)
                   m.MagDdegrees.Value = 12 : m.MagDminutes.Value = 30
                   ' The test expects 12°30' as 1250, the angle in hundredths of a degree (12.5 ×
                   ' 100).
                   Assert.Equal(1250, CInt(m.confblock(68)))
                   m.MagDdegrees.Value = -7 : m.MagDminutes.Value = 45
                   m.nazaLubec.Value = 3 : m.nazaLubec01.Value = 7
                   m.nazaLdistance.Value = 800 : m.nazaLalt.Value = 120
                   m.nazaTimerHH.Value = 2 : m.nazaTimerMM.Value = 5
                   ' The snapshot comes before any later change, because changing a control runs
                   ' its handler and rewrites confblock.
                   Dim saved = CType(m.confblock.Clone(), UInt16())
                   ' Expected words: −7°45' as the sign bit plus 775 (7.75 × 100), nazaLubec 3
                   ' with nazaLubec01 7 as 37, and the timer of 2 h 5 min as 125 minutes; distance
                   ' and altitude stay as entered.
                   Assert.Equal({&H15, &H8000 + 775, 37, 800, 120, 125}, {67, 68, 70, 71, 72, 73}.Select(Function(i) CInt(saved(i))))

                   Ui.Click(m.nazaClearAlarms)
                   ' Clearing the alarms must zero words 70 to 73, which ReadBack later refills
                   ' from the snapshot.
                   Assert.Equal({0, 0, 0, 0}, m.confblock.Skip(70).Take(4).Select(Function(v) CInt(v)))
                   ' Each control is moved off its saved state, so the asserts below can pass only
                   ' if GetConfig restores it.
                   tz.Text = "0 GMT" : Ui.Click(m.DSTbutton) : m.MagDdegrees.Value = 1 : m.MagDminutes.Value = 0

                   ReadBack(m, saved)
                   Assert.Equal("+5", tz.Text)
                   Assert.True(Ui.GetField(m, "DST"))
                   Assert.Equal({-7D, 45D, 3D, 7D, 800D, 120D, 2D, 5D}, {m.MagDdegrees.Value, m.MagDminutes.Value, m.nazaLubec.Value, m.nazaLubec01.Value,
                                m.nazaLdistance.Value, m.nazaLalt.Value, m.nazaTimerHH.Value, m.nazaTimerMM.Value})
               End Sub)
    End Sub

    <Fact>
    Public Sub TelemetryOptionsReadBackAsSet()
        Ui.Run(Sub()
                   Dim m As frmUSB = Ui.Connected()
                   Dim sysmode As ComboBox = Ui.GetField(m, "SRXLrrxSysmode")
                   Ui.Click(m.SRXLrrxButton)
                   sysmode.Text = "2048 DSMS"
                   Ui.Click(m.JETIaltAddrButton)
                   m.JETIaltAddr.Value = 42
                   Dim saved = CType(m.confblock.Clone(), UInt16())
                   ' Only bits 2 to 5 of word 117 are compared (mask &H3C); with SRXLrrx on and
                   ' "2048 DSMS" picked they must read &H14.
                   Assert.Equal(&H14, saved(117) And &H3C)
                   ' Word 87 holds the JETI address 42 with &H100 set beside it while the option
                   ' is on.
                   Assert.Equal(&H100 + 42, CInt(saved(87)))

                   ' Both options are switched back and their values changed, so the read-back has
                   ' something to undo.
                   Ui.Click(m.SRXLrrxButton) : sysmode.Text = "2048 DSMX"
                   Ui.Click(m.JETIaltAddrButton) : m.JETIaltAddr.Value = 30
                   saved(12) = 14 ' SPEKTRUM SRXL, the telemetry whose options GetConfig reads
                   ReadBack(m, saved)
                   Assert.True(Ui.GetField(m, "SRXLrrx"))
                   Assert.Equal("2048 DSMS", sysmode.Text)
                   Assert.True(Ui.GetField(m, "JETIaltID"))
                   Assert.Equal(42D, m.JETIaltAddr.Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub MuteAndMusicMuteSurviveARestart()
        ' The marker files are looked for beside the tests, where Ui.Main points the form's paths.
        Dim markers = {"mute.txt", "mutemusic.txt"}.Select(Function(n) Path.Combine(AppDomain.CurrentDomain.BaseDirectory, n)).ToArray()
        Try
            Ui.Run(Sub()
                       Ui.Connected()
                       Ui.Click(Ui.Main.Mute)
                       Ui.Click(Ui.Main.MuteMusic)
                       ' Closing ends the first run; the next Ui.Run uses a new thread with new
                       ' default instances, so it behaves as a restart that must read the markers
                       ' again.
                       Ui.Main.Close()
                   End Sub)
            Ui.Run(Sub()
                       Ui.Connected()
                       Assert.True(Ui.GetField(Ui.Main, "muted"))
                       Assert.True(Ui.GetField(Ui.Main, "NOmusic"))
                       Ui.Click(Ui.Main.Mute)
                       Ui.Click(Ui.Main.MuteMusic)
                   End Sub)
            ' Unmuting in the second run must remove both marker files.
            Assert.False(markers.Any(Function(f) File.Exists(f)))
        Finally
            ' Removes the markers even after a failure, so later tests do not start muted;
            ' File.Delete does not throw on a missing file.
            For Each f In markers
                File.Delete(f)
            Next
        End Try
    End Sub
End Class
