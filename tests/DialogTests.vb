' One round trip for each dialog that frmUSB opens: opened through the program's own opener, used
' through its own controls, closed, what reached frmUSB checked, opened again, never twice.
Public Class DialogTests

    ' Raises the control's Click as a user's click does, also while its group is not on show.
    Private Shared Sub Click(c As Control)
        Ui.Click(c)
        Ui.Pump(100)
    End Sub

    ''' <summary>
    ''' Application.OpenForms lists forms that are shown and not yet closed. Its count tells whether
    ''' a dialog is on screen and whether a second copy was opened.
    ''' </summary>
    Private Shared Function Open(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T)().ToList()
    End Function

    <Fact>
    Public Sub BidShowsTheTagAndWritesItsChanges()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   m.DataBusDevices.Text = "BID"                  ' calls BIDhandling twice
                   ' This is the My.Forms default instance of BID, so its controls show what the
                   ' program loaded into the dialog it opened.
                   Dim b As BID = Global.S32Terminal.My.MyProject.Forms.BID
                   Assert.True(Ui.WaitFor(Function() b.BOCbidname.Text = "Pack 1"))   ' the S32's tag, as the program polls it
                   Assert.Single(Open(Of BID)())
                   b.BOCbidname.Text = "New" : b.BOCcellnum.Value = 4 : b.BOCcapa.Value = 3300
                   Click(b.BwriteBID)
                   Assert.True(m.WRITEbidREQUEST)
                   Assert.True(Ui.WaitFor(Function() S32Device.Bid(41) = AscW("N")))  ' written at the next poll
                   ' Word 40 is the name length (3 for "New"), 59 the cell count and 57 the
                   ' capacity. Commit copies words 40-59, 61-64 and 71-72 from what was sent, so
                   ' word 71 reading 2, the factory value, shows that the form sent back the value
                   ' it had read.
                   Assert.Equal({3, 4, 3300, 2}, {40, 59, 57, 71}.Select(Function(i) CInt(S32Device.Bid(i))))  ' the tag's own setup bits kept
                   Click(b.Bexit)
                   Assert.Empty(Open(Of BID)())
                   Assert.True(Ui.WaitFor(Function() m.BOCbidnameStr.StartsWith("New")))   ' read back at the next poll
                   Click(m.BIDconfig)
                   b = Global.S32Terminal.My.MyProject.Forms.BID
                   Assert.True(Ui.WaitFor(Function() b.BOCbidname.Text = "New" And b.BOCcellnum.Value = 4 And b.BOCcapa.Value = 3300))
                   b.Location = New Drawing.Point(-1000, 300)          ' on a screen left of the main one
                   Assert.True(Ui.WaitFor(Function() b.BIDoutside))
                   Click(m.BIDconfig)                               ' the icon again closes it
                   Assert.True(Ui.WaitFor(Function() Open(Of BID)().Count = 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub CvsDonePutsItsLimitsIntoTheSetup()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   m.DataBusDevices.Text = "CVS16"
                   Dim c = Open(Of CVS)().Single()
                   ' Calling CVShandling while the dialog is open must leave exactly one CVS form.
                   Ui.CallMethod(m, "CVShandling")
                   Assert.Single(Open(Of CVS)())
                   Ui.GetField(c, "TMVbox").Text = "3.5"
                   Ui.GetField(c, "OOIRDbox").Text = "30"
                   Click(c.Done)
                   ' "3.5" lands as 35 in word 63, i.e. in tenths; "30" lands unchanged in word
                   ' 66.
                   Assert.Equal(35, CInt(m.confblock(63)))
                   Assert.Equal(30, CInt(m.confblock(66)))
                   Assert.Empty(Open(Of CVS)())
                   Click(m.CVSconfig)
                   ' The top item under a comma culture whose group separator is no dot; it shows again.
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
                   Ui.GetField(Open(Of CVS)().Single(), "TMVbox").Text = "4.2"
                   Click(Open(Of CVS)().Single().Done)
                   ' "4.2" still gives 42 under fr-FR, so the dot is read the same way whatever
                   ' the thread culture is.
                   Assert.Equal(42, CInt(m.confblock(63)))
                   Click(m.CVSconfig)
                   ' Reopened under fr-FR, the box shows the value with a dot, not "4,2".
                   Assert.Equal("4.2", Ui.GetField(Open(Of CVS)().Single(), "TMVbox").Text)
                   Click(m.CVSconfig)
                   Assert.True(Ui.WaitFor(Function() Open(Of CVS)().Count = 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub LedLimitsLandInTheSetup()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   m.rpmSENSOR.Value = 2
                   Dim l = Open(Of LED)().Single()
                   l.MaxeRPMselect.Value = 300 : l.MineRPMSelect.Value = 100
                   Click(l.Done)
                   Dim alarms As Byte() = Ui.GetField(m, "ALARMatall")
                   ' The minimum 100 goes to word 112 and the maximum 300 to word 113, and bytes
                   ' 16 and 17 of ALARMatall both become 1.
                   Assert.Equal({100, 300, 1, 1}, {CInt(m.confblock(112)), CInt(m.confblock(113)), CInt(alarms(16)), CInt(alarms(17))})
                   Assert.Empty(Open(Of LED)())
                   Click(m.rpmSENSOR)
                   Click(m.rpmSENSOR)
                   ' After the two clicks exactly one LED form is open, and it shows the saved
                   ' minimum.
                   l = Open(Of LED)().Single()
                   Assert.Equal(100, CInt(l.MineRPMSelect.Value))
                   l.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SpeedSensorShowsItsHint()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   m.SpeedSensor.Text = "Pitot0"
                   Dim h = Open(Of extMB)().Single()
                   Assert.Contains("#2560", h.MBb.Text)
                   m.SpeedSensor.Text = "GPS"
                   Assert.Single(Open(Of extMB)())
                   ' Switching to GPS reuses the open hint form h and only changes its text.
                   Assert.Contains("GPS-Logger", h.MBb.Text)
                   Click(h.MBb)
                   Assert.Empty(Open(Of extMB)())
                   m.SpeedSensor.Text = "P0-3"
                   ' A later sensor choice opens the hint again after it was closed by a click on
                   ' its text.
                   Assert.Single(Open(Of extMB)())
               End Sub)
    End Sub

    <Fact>
    Public Sub EscInfoButtonShowsTheEscFcInformation()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Click(m.ESCinfo)
                   Click(Open(Of ESCdataInfoEN)().Single().Done)
                   Assert.Empty(Open(Of ESCdataInfoEN)())
                   ' The second click must open exactly one info form again after Done closed the
                   ' first.
                   Click(m.ESCinfo)
                   Assert.Single(Open(Of ESCdataInfoEN)())
               End Sub)
    End Sub

    <Fact>
    Public Sub SBus2HelpButtonShowsFUThelp()
        Ui.Run(Sub()
                   Dim m = Ui.Connected()
                   Click(m.FUTsensorHelpButton)
                   Assert.Single(Open(Of FUThelp)())
                   Click(m.FUTsensorHelpButton)                     ' a second click closes it
                   Assert.True(Ui.WaitFor(Function() Open(Of FUThelp)().Count = 0))
                   Click(m.FUTsensorHelpButton)
                   Click(Open(Of FUThelp)().Single().DoneFUThelp)
                   Assert.Empty(Open(Of FUThelp)())
                   ' Closing through Done must also clear frmUSB's FUThelpactive flag, not only
                   ' close the form.
                   Assert.False(m.FUThelpactive)
               End Sub)
    End Sub
End Class
