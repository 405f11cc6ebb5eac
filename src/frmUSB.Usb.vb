Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only the first space-separated token of the file is kept, so a file holding "host extra"
    ''' yields just "host". JLip is the host that check4updateLight2 builds its version-file
    ''' addresses from. When the file is missing, a fixed address literal is used instead.
    ''' </summary>
    Private Sub ReadJLipFile()
        If File.Exists(JLipFilePath) Then
            Dim text As String = File.ReadAllText(JLipFilePath)
            Dim textarr As String() = Split(text, " ")
            JLip = textarr(0)
        Else
            JLip = "203.0.113.10"
        End If
    End Sub

    ''' <summary>
    ''' TerminalStartedAfterPlugging is set only when OnPlugged asks for a replug, and it is cleared
    ''' on later plugs and by OnUnplugged. DisconnectFromHID is therefore skipped on close only
    ''' while that replug request is pending.
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not TerminalStartedAfterPlugging Then DisconnectFromHID()
    End Sub

    ''' <summary>
    ''' Runs for each device arrival that reaches this handler. When WIN8up is set, it may first ask
    ''' for a replug and stop. Otherwise, for a device matching VendorID and ProductID, it plays the
    ''' connect sound, resets connection state and hands over to USB_InitialWithS32, which sends the
    ''' clock and requests the configuration.
    ''' </summary>
    Public Sub OnPlugged(pHandle As Integer)
        ' This is set before any ID check, so a non-matching device also sets it.
        FUT10prechanged = True

        If WIN8up Then
            If hidGetVendorID(pHandle) = VendorID And hidGetProductID(pHandle) = ProductID Then
                ' With TimeToChanged under 50 and no unplug seen since start, the replug prompt is
                ' shown and Exit Sub skips the whole connect sequence below. Once
                ' UnpluggedAfterStart is set, or once TimeToChanged reaches 50, the prompt is
                ' hidden and the normal connect path runs.
                If TimeToChanged < 50 Then
                    If Not UnpluggedAfterStart Then
                        TerminalStartedAfterPlugging = True
                        ' ErrorShown limits the panel and the sound to the first such plug event
                        ' while the flag stays set.
                        If Not ErrorShown Then
                            ErrorShown = True
                            REPLUG.Visible = True
                            REPLUG.BringToFront()
                            If Not muted Then
                                ' The sound file is copied to the temp folder and opened through
                                ' MCI under musicAlias. Chr(34) quotes the path so a folder name
                                ' with spaces stays one argument. OnUnplugged stops and closes the
                                ' same alias.
                                FileCopy(musicPath, Path.GetTempPath() & "t.wav")
                                mciSendString("Open " & Chr(34) & Path.GetTempPath() & "t.wav" & Chr(34) & " alias " & musicAlias, 0, 0, 0)
                                mciSendString("play " & musicAlias, 0, 0, 0)
                            End If
                        End If
                        Exit Sub
                    Else
                        TerminalStartedAfterPlugging = False
                        REPLUG.Visible = False
                    End If
                Else
                    TerminalStartedAfterPlugging = False
                    REPLUG.Visible = False
                End If
            End If
        End If

        ' Everything below applies only to a device matching both VendorID and ProductID.
        If hidGetVendorID(pHandle) = VendorID And hidGetProductID(pHandle) = ProductID Then
            ' When WASupdateRunning is set, this one arrival plays no connect sound and the flag
            ' is cleared, so the next arrival sounds again.
            If Not WASupdateRunning Then
                If Not muted Then
                    If language = "EN" Then
                        My.Computer.Audio.Play(My.Resources.connected, AudioPlayMode.Background)
                    Else
                        My.Computer.Audio.Play(My.Resources.verbunden, AudioPlayMode.Background)
                    End If
                End If
            Else
                WASupdateRunning = False
            End If

            ZEROconfig = False
            ' The one-second pause blocks the calling thread before any report is sent to the
            ' device.
            System.Threading.Thread.Sleep(1000)
            If Not Initial2 Then
                Initial2 = True
                Initial3 = True
            End If
            If reconnectafter Then reconnectafter = False
            devconn = True
            ReadButton.Enabled = False
            SaveButton.Enabled = False
            Flash.Enabled = False
            ' USBconnected must be False here. USB_InitialWithS32 sends the clock report only when
            ' it finds USBconnected False. Otherwise it takes its other branch, which hides the
            ' configuration panels and clears the flag.
            USBconnected = False

            CUSBgb.Enabled = False
            CUSBgb.Visible = False

            Call USB_InitialWithS32()
        End If
    End Sub

    ''' <summary>
    ''' Cleanup of the flash sound and the replug state runs for each removal. The rest runs only
    ''' for a matching device: it turns off read notification, stops the I2C loop, resets buttons
    ''' and version readouts, rebuilds the HID link and raises the not-seen flags.
    ''' </summary>
    Public Sub OnUnplugged(pHandle As Integer)
        BLupdateShown = False
        FUT10didMan = False
        If SBUSman Then SBUSmanAssign.PerformClick()
        UPDATErunning = False
        ' The flash sound has its own alias, musicAlias2, separate from the replug prompt sound
        ' closed below.
        If FlashSoundRunning Then
            mciSendString("stop " & musicAlias2, 0, 0, 0)
            mciSendString("close " & musicAlias2, 0, 0, 0)
            musicfox.Visible = False
            FlashSoundRunning = False
        End If
        If WIN8up Then
            ' Once UnpluggedAfterStart is set, later plug events in OnPlugged skip the replug
            ' prompt and connect normally.
            UnpluggedAfterStart = True
            TerminalStartedAfterPlugging = False
            REPLUG.Visible = False
            If Not muted Then mciSendString("stop " & musicAlias, 0, 0, 0)
            mciSendString("close " & musicAlias, 0, 0, 0)
        End If
        If hidGetVendorID(pHandle) = VendorID And hidGetProductID(pHandle) = ProductID Then
            ' Read notification stays off until OnChanged turns it back on for the same IDs.
            hidSetReadNotify(hidGetHandle(VendorID, ProductID), False)
            If I2Cloop Then
                i2cLoopButton.PerformClick()
                i2cGo.BackColor = diagbackcolor
                I2Ctest = False
                WRITEbidREQUEST = False
                writeconfrunning = False
            End If
            If Not muted Then
                If language = "EN" Then
                    My.Computer.Audio.Play(My.Resources.disconnected, AudioPlayMode.Background)
                Else
                    My.Computer.Audio.Play(My.Resources.getrennt, AudioPlayMode.Background)
                End If
            End If
            ZEROconfig = False
            SaveButton.Enabled = False
            ReadButton.Enabled = False
            flashedFW.Enabled = False
            Flash.BackColor = SystemColors.Control
            ProgressBar1.Value = 0
            ProgressBar1.Enabled = False

            ' DisconnectFromHID comes first and ConnectToHID(Me) straight after, so the form is
            ' handed back to the HID layer before devconn and USBconnected are cleared.
            Call DisconnectFromHID()
            Call ConnectToHID(Me)
            devconn = False
            USBconnected = False
            ' Each flag is raised here and lowered again in USB_InitialWithS32 on the next
            ' connect. A flag still True therefore means no connect has happened since this
            ' removal.
            USBdisconotseenbyLED = True
            USBdisconotseenbyCVS = True
            USBdisconotseenbyCVSBID = True
            USBdisconotseenbyBID = True
            USBdisconotseenbyMB = True
            USBdisconotseenbyESCinfoEN = True
            USBdisconotseenbyESCinfoDE = True
            USBdisconotseenbyBv4HELP = True
            USBdisconotseenbyBIDhelpEN = True
            USBdisconotseenbyBIDhelpDE = True
            USBdisconotseenbyFUThelp = True
            USBstat.Text = "-------"
            USBstat.BackColor = Color.LightGray
            ' PerformClick runs showall_Click, which sets SA to True and resets the mode buttons.
            ' Because USBstat no longer reads "Connected", the panels are shown only when SDloaded
            ' is set.
            showall.PerformClick()
            BIDok = False
            BOCformatted = False
            clearBID()

            ' These are the same placeholders SDload_Click shows for a setup loaded from a file.
            R2SNbutton.Text = "?"
            HWversionButton.Text = "?.?.?"
            BLversionButton.Text = "??.???"
            APPversionButton.Text = "???.???"

            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' This is the counterpart of OnUnplugged, which turns notification off. The handle is looked
    ''' up again by vendor and product ID on each call.
    ''' </summary>
    Public Sub OnChanged()
        Dim devhandle As Integer = hidGetHandle(VendorID, ProductID)
        hidSetReadNotify(hidGetHandle(VendorID, ProductID), True)
    End Sub

    Public Sub OnRead(pHandle As Integer)
        ' A False result from hidRead leaves RxBuffer and the flags below untouched.
        If hidRead(pHandle, BufferIn(0)) Then
            Dim i As Integer
            For i = 0 To 63
                ' Byte 0 of BufferIn is skipped, matching the leading zero byte that Send puts in
                ' front of its payload. RxBuffer(0) takes BufferIn(1) and RxBuffer(63) takes
                ' BufferIn(64).
                RxBuffer(i) = BufferIn(i + 1)
            Next i
            USBrec = True
            ' Reports reach evalreceived only while running is set and no config read or write is
            ' in progress. USB_ReadConfigFromS32DO clears running and sets readconfrunning, so
            ' after a read request, reports are only buffered until those flags change.
            If running And Not readconfrunning And Not writeconfrunning Then
                timectr += 1
                ' Because of beenfertsch, the buttons are locked on the first evaluated report
                ' only, while timectr counts every evaluated report.
                If beenfertsch = False Then
                    beenfertsch = True
                    ReadButton.Enabled = False 'dont accept more until finished
                    SaveButton.Enabled = False
                    Flash.Enabled = False
                End If
                Call evalreceived()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Brings the status label and buttons in line with USBconnected. When connected, it also takes
    ''' ESCtype and TELtype from a configuration marked loadedfromSD. When not connected, it
    ''' disables Flash, Read and Save and clears savewasenabled.
    ''' </summary>
    Private Sub UpdateControls()
        If USBconnected Then
            USBstat.Text = "Connected"
            USBstat.BackColor = Color.LawnGreen
            ' The button for the mode already active is disabled, the same pairing showall_Click
            ' and stepbystep_Click keep.
            If SA Then
                stepbystep.Enabled = True
                showall.Enabled = False
            Else
                showall.Enabled = True
                stepbystep.Enabled = False
            End If

            SDsave.Enabled = True

            ' While ZEROconfig is set, Read and Save stay disabled even with a device connected.
            If Not ZEROconfig Then ReadButton.Enabled = True
            If loadedfromSD = True Then
                Dim savebyte1 As UInt16
                ' confblock(12) is saved before and restored after the two Text assignments, so
                ' any change made to it while those texts are set is undone before it is decoded.
                savebyte1 = confblock(12)
                ESC.Text = "none"
                Telemetry.Text = "none"
                confblock(12) = savebyte1
                ' The high byte gives ESCtype and the low byte TELtype. A value of &H0B02 gives
                ' ESCtype 11 and TELtype 2.
                ESCtype = confblock(12) >> 8
                TELtype = confblock(12) And 255
                Call GetConfig()
                If Not ZEROconfig Then SaveButton.Enabled = True
            Else
                SaveButton.Enabled = False
            End If
        Else
            Flash.Enabled = False
            ReadButton.Enabled = False
            SaveButton.Enabled = False
            savewasenabled = False
        End If
    End Sub

#Region "USB"
    ''' <summary>
    ''' First step after a connect. If USBconnected is still False, it marks the link up, lowers the
    ''' not-seen flags and sends the PC clock in one report. Otherwise it hides the configuration
    ''' panels and clears USBconnected. Either way it refreshes the controls and requests the
    ''' configuration.
    ''' </summary>
    Private Sub USB_InitialWithS32()
        Dim dateyear As Integer
        Dim datemonth As Integer
        Dim dateday As Integer
        Dim weekday As Integer
        Dim timehour As Integer
        Dim timeminute As Integer
        Dim timesecond As Integer
        Dim i As Integer

        ' devconn is raised by OnPlugged and lowered by OnUnplugged, so a call after removal does
        ' nothing.
        If Not devconn Then Exit Sub

        Flash.BackColor = SystemColors.Control
        Flash.Enabled = False
        flashedFW.Text = "?.?"
        APPversionButton.Text = "???.???"
        flashedFW.Enabled = False
        availableFW.Text = "-----"

        availableFW.Enabled = False
        ProxyDef.Enabled = False
        ' This first UpdateControls still sees the state before the branch below. The call after
        ' the branch shows the new USBconnected value.
        Call UpdateControls()
        Me.Refresh()

        conffileloaded = False

        If Not USBconnected Then
            USBconnected = True
            USBdisconotseenbyLED = False
            USBdisconotseenbyCVS = False
            USBdisconotseenbyCVSBID = False
            USBdisconotseenbyBID = False
            USBdisconotseenbyMB = False
            USBdisconotseenbyESCinfoEN = False
            USBdisconotseenbyESCinfoDE = False
            USBdisconotseenbyBv4HELP = False
            USBdisconotseenbyBIDhelpEN = False
            USBdisconotseenbyBIDhelpDE = False
            USBdisconotseenbyFUThelp = False
            dateyear = DateTime.Now.Year
            datemonth = DateTime.Now.Month

            dateday = DateTime.Now.Day
            weekday = DateTime.Now.DayOfWeek
            timehour = DateTime.Now.Hour
            timeminute = DateTime.Now.Minute
            timesecond = DateTime.Now.Second
            ' The report is 64 bytes, so unused bytes are cleared to zero first.
            For i = 0 To 63
                TxBuffer(i) = 0
            Next i
            TxBuffer(0) = &H54
            ' The year goes out as its offset from 2000. DayOfWeek gives 0 for Sunday up to 6 for
            ' Saturday. Each field is masked to one byte before CByte.
            TxBuffer(1) = CByte(dateyear - 2000 And 255)
            TxBuffer(2) = CByte(datemonth And 255)
            TxBuffer(3) = CByte(dateday And 255)
            TxBuffer(4) = CByte(weekday And 255)
            TxBuffer(5) = CByte(timehour And 255)
            TxBuffer(6) = CByte(timeminute And 255)
            TxBuffer(7) = CByte(timesecond And 255)

            Call Send()
            ' The 20 ms pause keeps a gap between this report and the first one sent by
            ' USB_ReadConfigFromS32DO.
            Thread.Sleep(20)
        Else
            ' Reached when USBconnected was already True. USBconnected is cleared at the end, so
            ' the next call takes the clock branch.
            GBusb.Visible = True
            GBinet.Visible = True
            GBsdConfig.Visible = True
            Label19.Visible = True
            GroupESC.Visible = False
            GBs32.Visible = False
            GBlogging.Visible = False
            GBtelemetry.Visible = False
            JETIinfo.Visible = False
            ESCinfo.Visible = False
            ExtraHint.Visible = False
            GBdisplaybox.Visible = False
            GBsensors.Visible = False
            Bv4Abutton.Visible = False
            Bv4HelpButton.Visible = False
            If useNAZA Then nazaGBsensors.Visible = False
            GBPitotCal.Visible = False
            AlarmLinesBox.Visible = False
            GBalarms.Visible = False
            GButilization.Visible = False
            GBusage.Visible = False
            GBsetup.Visible = False
            USBconnected = False
        End If
        Call UpdateControls()

        Call USB_ReadConfigFromS32()
    End Sub

    Private Sub USB_ReadConfigFromS32()
        ' With isBID set, the read is not started here. CONFdelayed records it, and CONFrunning
        ' stays unchanged.
        If isBID Then
            CONFdelayed = 1
        Else
            CONFrunning = True
            Call USB_ReadConfigFromS32DO()
        End If
    End Sub
    Private Sub USB_ReadConfigFromS32DO()
        ' ZEROconfig is cleared before ZERO and GetConfig run, so the Save check below reflects
        ' only what they set.
        ZEROconfig = False
        Call ZERO()
        ' NoCure skips GetConfig for a single call and is cleared at once, so the next read calls
        ' GetConfig again.
        If Not NoCure Then
            Call GetConfig()
        Else
            NoCure = False
        End If
        DoAgain = 1

        If Not ZEROconfig Then SaveButton.Enabled = True

        ReadButton.Enabled = False
        ' savewasenabled keeps whether Save would be allowed, because Save itself is disabled
        ' during the read.
        savewasenabled = SaveButton.Enabled
        SaveButton.Enabled = False
        Flash.Enabled = False

        Dim i As Integer
        For i = 0 To 63
            TxBuffer(i) = 0
        Next i
        ' Two single-byte commands go out 20 ms apart. The buffer is zeroed once, and only byte 0
        ' changes between them.
        TxBuffer(0) = &H43
        Call Send()
        Thread.Sleep(20)
        TxBuffer(0) = &H52
        Call Send()

        ' After these resets, OnRead buffers reports but does not evaluate them, since running is
        ' False and readconfrunning is True.
        started = False
        running = False
        timectr = 0
        fertsch = 0
        readconfrunning = True

        ' This is the same SpeedSensor test showall_Click uses for the pitot calibration panel.
        If SpeedSensor.Text.StartsWith("P") Then
            GBPitotCal.Visible = True
        Else
            GBPitotCal.Visible = False
        End If

        GBlogging.Visible = True
    End Sub

    ''' <summary>
    ''' Frames TxBuffer as a 65-byte report with a zero byte first, so BufferOut(1) holds
    ''' TxBuffer(0). TxBuffer itself is not modified, so a caller can change one byte and call Send
    ''' again.
    ''' </summary>
    Private Sub Send()
        Dim i As Integer

        BufferOut(0) = 0
        For i = 0 To 63
            BufferOut(i + 1) = TxBuffer(i)
        Next i
        hidWriteEx(VendorID, ProductID, BufferOut(0))
    End Sub

    ''' <summary>
    ''' Encoding.Default depends on the runtime and system settings, so the decoded text can differ
    ''' between machines.
    ''' </summary>
    Function ByteArrayToTextString(ByRef Barr() As Byte) As String
        Dim Enc As Encoding = Encoding.Default
        Return Enc.GetString(Barr)
    End Function

    ''' <summary>
    ''' Splits on dots, stores each trimmed part in column 0 of VersionArray and converts the first
    ''' two parts. Results go to Eumajor and Euminor rather than a return value, which is why
    ''' callers use Call. For "2.07" this gives Eumajor 2 and Euminor 7.
    ''' </summary>
    Private Function ExtractVersion(ByVal str As String) As Integer
        'extracts version sent by eu controller from received bytes.
        Dim sVersionItems() As String = str.Split(CChar("."))
        Dim VersionArray(3, 3) As String
        Dim count As Integer = 0
        For Each item As String In sVersionItems
            VersionArray(count, 0) = item.Trim
            count += 1
        Next
        Eumajor = CInt(VersionArray(0, 0))
        Euminor = CInt(VersionArray(1, 0))
    End Function

    ''' <summary>
    ''' Works like ExtractVersion but writes BLmajor and BLminor. For " 1.3", trimming gives BLmajor
    ''' 1 and BLminor 3.
    ''' </summary>
    Private Function ExtractBLversion(ByVal str As String) As Integer
        'extracts version sent by eu controller from received bytes.
        Dim sVersionItems() As String = str.Split(CChar("."))
        Dim VersionArray(2, 3) As String
        Dim count As Integer = 0
        For Each item As String In sVersionItems
            VersionArray(count, 0) = item.Trim
            count += 1
        Next
        BLmajor = CInt(VersionArray(0, 0))
        BLminor = CInt(VersionArray(1, 0))
    End Function

    ''' <summary>
    ''' Asks the update server for the newest firmware version and sets Flash from the answer. The
    ''' version file is chosen by the first set flag among DevFW to DevFW6, otherwise the release
    ''' file. On failure, IPontop hands over to check4updateLight2, which retries through the JLip
    ''' host.
    ''' </summary>
    Private Sub check4updateLight()
        ' Get a stream on a particular file at a Web site. 
        DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32terminaldeploy/*")
        Dim errorocc As Boolean = False
        ' "checking..." is painted by Me.Refresh before GetResponse blocks the thread for up to
        ' the timeout.
        availableFW.Text = "checking..."
        availableFW.Enabled = True
        ProxyDef.Enabled = True
        Me.Refresh()
        ' A new WebProxy is built on each call from the current proxy fields, so values saved by
        ' ProxyOutcome apply to the next check.
        If ProxyUse = True Then
            proxyObject = New WebProxy(ProxyName, ProxyPort)
            proxyObject.Credentials = New NetworkCredential(ProxyCredUsername, ProxyCredPassword)
        End If
        Dim URIstring As Uri = New Uri("http://updates.example/wp-content/uploads/S32/uversion.txt")
        Dim URIstringM As Uri = New Uri("http://updates.example/wp-content/uploads/S32/uversionM.txt")
        Dim URIstringM2 As Uri = New Uri("http://updates.example/wp-content/uploads/S32/uversionM2.txt")
        Dim URIstringM3 As Uri = New Uri("http://updates.example/wp-content/uploads/S32/uversionM3.txt")
        Dim URIstringM4 As Uri = New Uri("http://updates.example/wp-content/uploads/S32/uversionM4.txt")
        Dim URIstringM5 As Uri = New Uri("http://updates.example/wp-content/uploads/S32/uversionM5.txt")
        Dim URIstringM6 As Uri = New Uri("http://updates.example/wp-content/uploads/S32/uversionM6.txt")
        Dim Request As HttpWebRequest
        ' Only the first flag set in this order counts: with DevFW2 and DevFW5 both set, the M2
        ' file is requested. The chosen file's cache entry is deleted just before its request is
        ' created.
        If DevFW Then
            DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32/uversionM.txt")
            Request = CType(WebRequest.Create(URIstringM), HttpWebRequest)
        Else
            If DevFW2 Then
                DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32/uversionM2.txt")
                Request = CType(WebRequest.Create(URIstringM2), HttpWebRequest)
            Else
                If DevFW3 Then
                    DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32/uversionM3.txt")
                    Request = CType(WebRequest.Create(URIstringM3), HttpWebRequest)
                Else
                    If DevFW4 Then
                        DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32/uversionM4.txt")
                        Request = CType(WebRequest.Create(URIstringM4), HttpWebRequest)
                    Else
                        If DevFW5 Then
                            DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32/uversionM5.txt")
                            Request = CType(WebRequest.Create(URIstringM5), HttpWebRequest)
                        Else
                            If DevFW6 Then
                                DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32/uversionM6.txt")
                                Request = CType(WebRequest.Create(URIstringM6), HttpWebRequest)
                            Else
                                DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32/uversion.txt")
                                Request = CType(WebRequest.Create(URIstring), HttpWebRequest)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If ProxyUse = True Then Request.Proxy = proxyObject
        ' Eight bytes, indexes 0 to 7, receive the reply. One Read fills at most that many, and
        ' any byte it leaves keeps its initial zero.
        Dim version(7) As Byte

        Try
            ' The 1500 ms timeout covers GetResponse. A timeout, refused connection or proxy
            ' failure throws and sets errorocc.
            Request.Timeout = 1500
            Dim response As HttpWebResponse = CType(Request.GetResponse(), HttpWebResponse)
            If response.StatusCode = HttpStatusCode.OK Then
                Dim receiveStream As Stream = response.GetResponseStream()
                Dim read As Long = receiveStream.Read(version, 0, version.Length)
                receiveStream.Close()
            Else
                MsgBox(String.Format("Server returned {0} {1}", response.StatusCode, response.StatusDescription))
            End If
        Catch ex As Exception
            errorocc = True
        End Try
        If Not errorocc Then
            availableFW.Text = ByteArrayToTextString(version)
            Call ExtractVersion(availableFW.Text)
            ' The comparison runs only while USBstat reads "Connected", as set by UpdateControls.
            If USBstat.Text = "Connected" Then
                ' The server version is newer when its major is higher, or when the majors match
                ' and its minor is higher. Device 3.10 against server 3.12 counts as newer, but
                ' device 4.0 against server 3.20 does not. A flashedFW text of "-----" also
                ' counts.
                If JLogfwversion_major < Eumajor Or (JLogfwversion_major = Eumajor And JLogfwversion_minor < Euminor) Or flashedFW.Text = "-----" Then

                    ' Flashing is offered only for a connected device whose setup was not loaded
                    ' from a file.
                    If Not conffileloaded And USBconnected Then
                        Flash.Enabled = True
                        flashfwCtr = 1
                        ProgressBar1.Enabled = True

                    End If
                Else
                    ' With no newer version, UAW still enables Flash and marks it yellow.
                    If Not UAW Then
                        Flash.BackColor = SystemColors.Control
                        Flash.Enabled = False
                    Else
                        Flash.Enabled = True
                        Flash.BackColor = Color.Yellow
                        ProgressBar1.Enabled = True
                    End If
                End If
            Else
                Flash.BackColor = SystemColors.Control
                Flash.Enabled = False
            End If

        Else
            ' The fallback runs once, because check4updateLight2 shows "error" on its own failure
            ' and does not call back here.
            If IPontop Then
                Call check4updateLight2()
            Else
                availableFW.Text = "error"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same check as check4updateLight, but every version file is fetched from the JLip host read
    ''' by ReadJLipFile. It runs as the IPontop fallback, or directly from availableFW_Click when
    ''' IPonly is set. A failure here ends with "error".
    ''' </summary>
    Private Sub check4updateLight2()
        ' Get a stream on a particular file at a Web site. 
        DeleteUrlCacheEntry("http://updates.example/wp-content/uploads/S32terminaldeploy/*")
        Dim errorocc As Boolean = False
        availableFW.Text = "checking..."
        availableFW.Enabled = True
        ProxyDef.Enabled = True
        Me.Refresh()
        If ProxyUse = True Then
            proxyObject = New WebProxy(ProxyName, ProxyPort)
            proxyObject.Credentials = New NetworkCredential(ProxyCredUsername, ProxyCredPassword)
        End If
        Dim URIstring As Uri = New Uri("http://" & JLip & "/wp-content/uploads/S32/uversion.txt")
        Dim URIstringM As Uri = New Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM.txt")
        Dim URIstringM2 As Uri = New Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM2.txt")
        Dim URIstringM3 As Uri = New Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM3.txt")
        Dim URIstringM4 As Uri = New Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM4.txt")
        Dim URIstringM5 As Uri = New Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM5.txt")
        Dim URIstringM6 As Uri = New Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM6.txt")
        Dim Request As HttpWebRequest
        ' The same flag order picks the file, so both checks request the same version file from
        ' their different hosts.
        If DevFW Then
            DeleteUrlCacheEntry("http://" & JLip & "/wp-content/uploads/S32/uversionM.txt")
            Request = CType(WebRequest.Create(URIstringM), HttpWebRequest)
        Else
            If DevFW2 Then
                DeleteUrlCacheEntry("http://" & JLip & "/wp-content/uploads/S32/uversionM2.txt")
                Request = CType(WebRequest.Create(URIstringM2), HttpWebRequest)
            Else
                If DevFW3 Then
                    DeleteUrlCacheEntry("http://" & JLip & "/wp-content/uploads/S32/uversionM3.txt")
                    Request = CType(WebRequest.Create(URIstringM3), HttpWebRequest)
                Else
                    If DevFW4 Then
                        DeleteUrlCacheEntry("http://" & JLip & "/wp-content/uploads/S32/uversionM4.txt")
                        Request = CType(WebRequest.Create(URIstringM4), HttpWebRequest)
                    Else
                        If DevFW5 Then
                            DeleteUrlCacheEntry("http://" & JLip & "/wp-content/uploads/S32/uversionM5.txt")
                            Request = CType(WebRequest.Create(URIstringM5), HttpWebRequest)
                        Else
                            If DevFW6 Then
                                DeleteUrlCacheEntry("http://" & JLip & "/wp-content/uploads/S32/uversionM6.txt")
                                Request = CType(WebRequest.Create(URIstringM6), HttpWebRequest)
                            Else
                                DeleteUrlCacheEntry("http://" & JLip & "/wp-content/uploads/S32/uversion.txt")
                                Request = CType(WebRequest.Create(URIstring), HttpWebRequest)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If ProxyUse = True Then Request.Proxy = proxyObject
        Dim version(7) As Byte

        Try
            Request.Timeout = 1500
            Dim response As HttpWebResponse = CType(Request.GetResponse(), HttpWebResponse)
            If response.StatusCode = HttpStatusCode.OK Then
                Dim receiveStream As Stream = response.GetResponseStream()
                Dim read As Long = receiveStream.Read(version, 0, version.Length)
                receiveStream.Close()
            Else
                MsgBox(String.Format("Server returned {0} {1}", response.StatusCode, response.StatusDescription))
            End If
        Catch ex As Exception
            errorocc = True
        End Try
        If Not errorocc Then
            availableFW.Text = ByteArrayToTextString(version)
            Call ExtractVersion(availableFW.Text)
            If USBstat.Text = "Connected" Then
                If JLogfwversion_major < Eumajor Or (JLogfwversion_major = Eumajor And JLogfwversion_minor < Euminor) Or flashedFW.Text = "-----" Then

                    If Not conffileloaded And USBconnected Then
                        Flash.Enabled = True
                        flashfwCtr = 1
                        ProgressBar1.Enabled = True

                    End If
                Else
                    If Not UAW Then
                        Flash.BackColor = SystemColors.Control
                        Flash.Enabled = False
                    Else
                        Flash.Enabled = True
                        Flash.BackColor = Color.Yellow
                        ProgressBar1.Enabled = True
                    End If
                End If
            Else
                Flash.BackColor = SystemColors.Control
                Flash.Enabled = False
            End If

        Else
            availableFW.Text = "error"
        End If
    End Sub
#End Region

End Class
