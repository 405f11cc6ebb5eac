' One round trip for each dialog that frmUSB opens: opened through the program's own opener, used
' through its own controls, closed, what reached frmUSB checked, opened again, never twice.
Public Class DialogTests

    Private Shared Function Shown() As frmUSB
        Dim m As frmUSB = Ui.Main
        m.Show()
        Assert.True(Ui.WaitFor(Function() m.Visible, 10000))
        Return m
    End Function

    ' Raises the control's Click as a user's click does, also while its group is not on show.
    Private Shared Sub Click(c As Control)
        Ui.Click(c)
        Ui.Pump(100)
    End Sub

    Private Shared Function Open(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T)().ToList()
    End Function

    <Fact>
    Public Sub BidShowsTheTagAndWritesItsChanges()
        Ui.Run(Sub()
                   Dim m = Shown()
                   Dim tag As UInt16() = Ui.GetField(m, "transblock")
                   tag(40) = 3 : tag(41) = AscW("O") : tag(42) = AscW("l") : tag(43) = AscW("d")
                   tag(57) = 2200 : tag(59) = 3 : tag(71) = 4 : tag(70) = 90 : tag(120) = 1
                   m.evalBID()
                   m.DataBusDevices.Text = "BID"                  ' calls BIDhandling twice
                   Dim b As BID = Global.S32Terminal.My.MyProject.Forms.BID
                   Assert.True(Ui.WaitFor(Function() b.BOCbidname.Text = "Old"))
                   Assert.Single(Open(Of BID)())
                   b.BOCbidname.Text = "New" : b.BOCcellnum.Value = 4 : b.BOCcapa.Value = 3300
                   Click(b.BwriteBID)
                   Assert.True(m.WRITEbidREQUEST)
                   For i = 40 To 72 : tag(i) = m.transSblock(i) : Next   ' what BIDw sends comes back
                   m.evalBID()
                   Assert.Equal(4, CInt(m.BOCsetup1))                    ' the tag's auto-charge bit kept
                   Click(b.Bexit)
                   Assert.Empty(Open(Of BID)())
                   Click(m.BIDconfig)
                   b = Global.S32Terminal.My.MyProject.Forms.BID
                   Assert.True(Ui.WaitFor(Function() b.BOCbidname.Text = "New" And b.BOCcellnum.Value = 4 And b.BOCcapa.Value = 3300))
                   Click(m.BIDconfig)                               ' the icon again closes it
                   Assert.True(Ui.WaitFor(Function() Open(Of BID)().Count = 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub CvsDonePutsItsLimitsIntoTheSetup()
        Ui.Run(Sub()
                   Dim m = Shown()
                   m.DataBusDevices.Text = "CVS16"
                   Dim c = Open(Of CVS)().Single()
                   Ui.CallMethod(m, "CVShandling")
                   Assert.Single(Open(Of CVS)())
                   Ui.GetField(c, "TMVbox").Text = "3.5"
                   Ui.GetField(c, "OOIRDbox").Text = "30"
                   Click(c.Done)
                   Assert.Equal(35, CInt(m.confblock(63)))
                   Assert.Equal(30, CInt(m.confblock(66)))
                   Assert.Empty(Open(Of CVS)())
                   Click(m.CVSconfig)
                   Assert.Single(Open(Of CVS)())
                   Click(m.CVSconfig)
                   Assert.True(Ui.WaitFor(Function() Open(Of CVS)().Count = 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub LedLimitsLandInTheSetup()
        Ui.Run(Sub()
                   Dim m = Shown()
                   m.rpmSENSOR.Value = 2
                   Dim l = Open(Of LED)().Single()
                   l.MaxeRPMselect.Value = 300 : l.MineRPMSelect.Value = 100
                   Click(l.Done)
                   Dim alarms As Byte() = Ui.GetField(m, "ALARMatall")
                   Assert.Equal({100, 300, 1, 1}, {CInt(m.confblock(112)), CInt(m.confblock(113)), CInt(alarms(16)), CInt(alarms(17))})
                   Assert.Empty(Open(Of LED)())
                   Click(m.rpmSENSOR)
                   Click(m.rpmSENSOR)
                   l = Open(Of LED)().Single()
                   Assert.Equal(100, CInt(l.MineRPMSelect.Value))
                   l.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SpeedSensorShowsItsHint()
        Ui.Run(Sub()
                   Dim m = Shown()
                   m.SpeedSensor.Text = "Pitot0"
                   Dim h = Open(Of extMB)().Single()
                   Assert.Contains("#2560", h.MBb.Text)
                   m.SpeedSensor.Text = "GPS"
                   Assert.Single(Open(Of extMB)())
                   Assert.Contains("GPS-Logger", h.MBb.Text)
                   Click(h.MBb)
                   Assert.Empty(Open(Of extMB)())
                   m.SpeedSensor.Text = "P0-3"
                   Assert.Single(Open(Of extMB)())
               End Sub)
    End Sub

    <Fact>
    Public Sub SBus2HelpButtonShowsFUThelp()
        Ui.Run(Sub()
                   Dim m = Shown()
                   Click(m.FUTsensorHelpButton)
                   Assert.Single(Open(Of FUThelp)())
                   Click(m.FUTsensorHelpButton)                     ' a second click closes it
                   Assert.True(Ui.WaitFor(Function() Open(Of FUThelp)().Count = 0))
                   Click(m.FUTsensorHelpButton)
                   Click(Open(Of FUThelp)().Single().DoneFUThelp)
                   Assert.Empty(Open(Of FUThelp)())
                   Assert.False(m.FUThelpactive)
               End Sub)
    End Sub
End Class
