Imports System.IO
Imports System.Net

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form


    '/* For LoaderAPI */

    '/* For RAW HID */


    Private Sub check4update2()
        ' Runs only while the device shows as connected. It downloads the firmware image that
        ' matches the selected channel into infile, then downloads the matching version text. It
        ' enables Flash when the server version is newer than the flashed one, or when UAW is set.
        If USBstat.Text <> "Connected" Then Exit Sub
        availableFW.Text = "loading..."
        availableFW.Enabled = True
        ProxyDef.Enabled = True
        Refresh()
        Dim i As Integer
        ' Fills all 983046 entries of infile (indices 0 to 983045) with 255. Any space past the
        ' end of the downloaded image then reads as 255 when evalreceived sends the last, partial
        ' chunk.
        For i = 0 To 983045
            infile(i) = 255
        Next
        Dim ErrChk As Boolean = False
        If ProxyUse Then
            ' One proxy object is built here and used for both requests below.
            proxyObject = New WebProxy(ProxyName, ProxyPort)
            proxyObject.Credentials = New NetworkCredential(ProxyCredUsername, ProxyCredPassword)
        End If
        Dim requestStrm As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/S32.3bin")
        Dim requestStrmM As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/S32M.3bin")
        Dim requestStrmM2 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/S32M2.3bin")
        Dim requestStrmM3 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/S32M3.3bin")
        Dim requestStrmM4 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/S32M4.3bin")
        Dim requestStrmM5 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/S32M5.3bin")
        Dim requestStrmM6 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/S32M6.3bin")
        Dim request As HttpWebRequest
        ' The first DevFW flag that is True picks the image. If none is set, the default S32.3bin
        ' is used. The version request further down follows the same order, so the image and its
        ' version text always come from the same channel.
        If DevFW Then
            request = DirectCast(HttpWebRequest.Create(requestStrmM), System.Net.HttpWebRequest)
        ElseIf DevFW2 Then
            request = DirectCast(HttpWebRequest.Create(requestStrmM2), System.Net.HttpWebRequest)
        ElseIf DevFW3 Then
            request = DirectCast(HttpWebRequest.Create(requestStrmM3), System.Net.HttpWebRequest)
        ElseIf DevFW4 Then
            request = DirectCast(HttpWebRequest.Create(requestStrmM4), System.Net.HttpWebRequest)
        ElseIf DevFW5 Then
            request = DirectCast(HttpWebRequest.Create(requestStrmM5), System.Net.HttpWebRequest)
        ElseIf DevFW6 Then
            request = DirectCast(HttpWebRequest.Create(requestStrmM6), System.Net.HttpWebRequest)
        Else
            request = DirectCast(HttpWebRequest.Create(requestStrm), System.Net.HttpWebRequest)
        End If
        If ProxyUse Then request.Proxy = proxyObject
        Dim response As HttpWebResponse = Nothing
        Try
            ' Timeout is in milliseconds, so each request gets 6 seconds before GetResponse throws
            ' and ErrChk is set.
            request.Timeout = 6000
            response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
            If response.StatusCode = System.Net.HttpStatusCode.OK Then    'test if file exists
                Dim streamReceive As System.IO.Stream = response.GetResponseStream()
                ' buff(1024) declares 1025 elements, and Read may fill all of them. The reset loop
                ' only clears indices 0 to 1023, but only the first bytesRead bytes are copied, so
                ' stale bytes are never used.
                Dim buff(1024) As Byte
                Dim bytesRead As Long
                Dim storloc As UInteger = 0
                fsize = 0
                Do
                    Dim j As Integer
                    For j = 0 To 1023
                        buff(j) = 255
                    Next
                    ' Read returns 0 only at the end of the stream. That 0 ends the loop, so fsize
                    ' is the total number of bytes received. Example: reads of 1025, 1025 and 500
                    ' bytes give fsize = 2550.
                    bytesRead = streamReceive.Read(buff, 0, buff.Length)
                    Dim k As Integer = CInt(bytesRead) - 1
                    For l = 0 To k
                        infile(storloc + l) = buff(l)
                    Next
                    storloc += CUInt(bytesRead)
                    fsize += CUInt(bytesRead)
                Loop While bytesRead > 0
                streamReceive.Close()
            Else 'Print to the user if file does not exist
                MsgBox(String.Format("Server returned: {0} {1}", response.StatusCode, response.StatusDescription))
            End If
        Catch ex As Exception
            ErrChk = True
        Finally
            If response IsNot Nothing Then response.Close()
        End Try
        ' Anything of 1000 bytes or less is treated as a failed download, and the version check is
        ' skipped.
        If fsize <= 1000 Then availableFW.Text = "error" : Exit Sub
        availableFW.Text = "checking..."
        Dim Request2 As HttpWebRequest
        Dim responseN As HttpWebResponse
        Dim requestuversion As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/uversion.txt") ' name file on server here
        Dim requestuversionM As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM.txt") ' name file on server here
        Dim requestuversionM2 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM2.txt") ' name file on server here
        Dim requestuversionM3 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM3.txt") ' name file on server here
        Dim requestuversionM4 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM4.txt") ' name file on server here
        Dim requestuversionM5 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM5.txt") ' name file on server here
        Dim requestuversionM6 As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/uversionM6.txt") ' name file on server here
        Dim strt As String
        If DevFW Then
            ' The cached entry for the version URL is deleted before the request. Otherwise a
            ' stale local copy could report an old version.
            strt = "http://" & JLip & "/wp-content/uploads/S32/uversionM.txt"
            DeleteUrlCacheEntry(strt)
            Request2 = DirectCast(HttpWebRequest.Create(requestuversionM), System.Net.HttpWebRequest) ' look for Beta version
        ElseIf DevFW2 Then
            strt = "http://" & JLip & "/wp-content/uploads/S32/uversionM2.txt"
            DeleteUrlCacheEntry(strt)
            Request2 = DirectCast(HttpWebRequest.Create(requestuversionM2), System.Net.HttpWebRequest) ' look for Beta version
        ElseIf DevFW3 Then
            strt = "http://" & JLip & "/wp-content/uploads/S32/uversionM3.txt"
            DeleteUrlCacheEntry(strt)
            Request2 = DirectCast(HttpWebRequest.Create(requestuversionM3), System.Net.HttpWebRequest) ' look for Beta version
        ElseIf DevFW4 Then
            strt = "http://" & JLip & "/wp-content/uploads/S32/uversionM4.txt"
            DeleteUrlCacheEntry(strt)
            Request2 = DirectCast(HttpWebRequest.Create(requestuversionM4), System.Net.HttpWebRequest) ' look for Beta version
        ElseIf DevFW5 Then
            strt = "http://" & JLip & "/wp-content/uploads/S32/uversionM5.txt"
            DeleteUrlCacheEntry(strt)
            Request2 = DirectCast(HttpWebRequest.Create(requestuversionM5), System.Net.HttpWebRequest) ' look for Beta version
        ElseIf DevFW6 Then
            strt = "http://" & JLip & "/wp-content/uploads/S32/uversionM6.txt"
            DeleteUrlCacheEntry(strt)
            Request2 = DirectCast(HttpWebRequest.Create(requestuversionM6), System.Net.HttpWebRequest) ' look for Beta version
        Else
            strt = "http://" & JLip & "/wp-content/uploads/S32/uversion.txt"
            DeleteUrlCacheEntry(strt)
            Request2 = DirectCast(HttpWebRequest.Create(requestuversion), System.Net.HttpWebRequest) ' look for official version
        End If
        If ProxyUse Then Request2.Proxy = proxyObject
        ' The version text is read into an 8-byte buffer with a single Read call. Only the first 8
        ' bytes of the file are used.
        Dim bver(7) As Byte
        Try
            Request2.Timeout = 6000
            responseN = DirectCast(Request2.GetResponse(), System.Net.HttpWebResponse)
            If responseN.StatusCode = System.Net.HttpStatusCode.OK Then    'test if file exists
                Dim streamReceive As System.IO.Stream = responseN.GetResponseStream()
                Dim bytesRead As Long
                bytesRead = streamReceive.Read(bver, 0, bver.Length)
                streamReceive.Close()
            Else 'Print to the user if file does not exist
                MsgBox(String.Format("Server returned: {0} {1}", responseN.StatusCode, responseN.StatusDescription))
            End If
        Catch ex As Exception
            ErrChk = True
        End Try
        ' ErrChk is set by an exception in either request. Either failure shows "error" and leaves
        ' Flash unchanged.
        If ErrChk Then
            availableFW.Text = "error"
            Exit Sub
        End If
        availableFW.Text = ByteArrayToTextString(bver)
        ' ExtractVersion is called on the displayed text before the comparison below reads Eumajor
        ' and Euminor.
        ExtractVersion(availableFW.Text)
        If USBconnected Then
            ' Example: flashed 2.5 against server 2.7 enables Flash (same major, lower minor).
            ' Flashed 3.0 against server 2.9 does not. A flashedFW of "-----" (nothing read from
            ' the device) always enables it. flashfwCtr is set to 1 only on this path.
            If JLogfwversion_major < Eumajor Or (JLogfwversion_major = Eumajor And JLogfwversion_minor < Euminor) Or flashedFW.Text = "-----" Then
                Flash.Enabled = True
                flashfwCtr = 1
                ProgressBar1.Enabled = True
            Else
                ' When the server version is not newer, UAW ("Update Anyway") still allows
                ' flashing and marks the button yellow. Without UAW, Flash is disabled and its
                ' color is reset.
                If UAW = False Then
                    Flash.BackColor = System.Drawing.SystemColors.Control
                    Flash.Enabled = False
                Else
                    Flash.Enabled = True
                    Flash.BackColor = System.Drawing.Color.Yellow
                    ProgressBar1.Enabled = True
                End If
            End If
        End If
    End Sub
    Private Sub starttransfer()
        ' Prevents a second transfer from starting while one is running.
        If UPDATErunning = True Then Exit Sub
        ' BIDtempstopped makes BIDr and BIDw return at once, so no BID traffic is mixed into the
        ' update. evalfertsch clears it again when the update ends.
        BIDtempstopped = True
        ' If a BID exchange is active, the transfer is not started. UPDATEdelayed only records
        ' that it was requested. UPDATErunning stays False, so started stays False in Flash_Click.
        If isBID Then
            UPDATEdelayed = True
            Exit Sub
        Else
            UPDATErunning = True
        End If
        If muted = False And NOmusic = False Then
            Dim musicfile2 As String
            ' The sound file is copied to the temp folder and opened under musicAlias2 once per
            ' run. FlashSoundRunning skips the reopen if the alias is still open, and the play
            ' command is sent in both cases.
            If FlashSoundRunning = False Then
                FileCopy(afternoonhighwayPath, Path.GetTempPath & "ah.wav")
                musicfile2 = "open " & Chr(34) & Path.GetTempPath & "ah.wav" & Chr(34) & " alias " & musicAlias2
                mciSendString(musicfile2, 0, 0, 0)
            End If
            musicfile2 = "play " & musicAlias2
            mciSendString(musicfile2, 0, 0, 0)
            musicfox.Visible = True
            FlashSoundRunning = True
        End If
        starttransferDO()
    End Sub
    Private Sub starttransferDO()
        ' There are two sources for the image. With FlashFromSD, a .3bin file chosen by the user
        ' is loaded into infile. Otherwise the image already downloaded into infile by
        ' check4update2 or check4update is used, and fsize is kept from that download. Both paths
        ' then build the same header packet.
        If FlashFromSD Then
            rfile.Filter = "S32 firmware|*.3bin"
            If rfile.ShowDialog = DialogResult.Cancel Then
                Exit Sub 'cancelled
            End If
            Dim fname As String = rfile.FileName
            Try
                Using MyReader As New System.IO.FileStream(fname, IO.FileMode.Open, IO.FileAccess.Read)
                    fsize = CUInt(MyReader.Length)
                    Dim i As Integer
                    For i = 0 To 983045
                        infile(i) = 255
                    Next
                    ' The whole file is read into infile starting at index 0, after the array has
                    ' been refilled with 255. Files larger than infile make the read fail, and the
                    ' handler below resets fsize to 0.
                    Dim bytesread As Integer = MyReader.Read(infile, 0, CInt(fsize))
                    MyReader.Close()
                End Using
            Catch ex As Exception
                MsgBox(fname & " read error!")
                fsize = 0
            End Try
            ' The last 6 bytes of the image are a trailer and are not payload. An image of 6 bytes
            ' or less is rejected, and started stays False.
            If fsize > 6 Then started = True Else Exit Sub
            Dim i1 As Integer
            For i1 = 0 To 63
                TxBuffer(i1) = 0
            Next

            ' A single "A" packet is sent before the header packet.
            TxBuffer(0) = CByte(AscW("A"))
            Send()

            ' pnum is the number of address blocks the payload needs. Block 1 holds 65536 bytes
            ' and each later block holds 131072. Example: fsize = 100006 gives (100000 - 65536) /
            ' 131072 + 2 ≈ 2.26, which rounds to 2. fsize = 196614 gives exactly 3.
            If fsize <= 65542 Then
                pnum = CByte(1)
            Else
                pnum = CByte(Math.Round((fsize - 6 - 65536) / 131072 + 2))
            End If
            ' The header packet starts with the four ASCII characters "0", "3", "l", "j", followed
            ' by pnum in byte 4.
            TxBuffer(0) = CByte(AscW("0"))
            TxBuffer(1) = CByte(AscW("3"))
            TxBuffer(2) = CByte(AscW("l"))
            TxBuffer(3) = CByte(AscW("j"))
            TxBuffer(4) = pnum

            Dim nhi As UShort
            ' The trailer is read from the end of the image. Bytes fsize-6 and fsize-5 form nhi,
            ' high byte first. Bytes fsize-4 and fsize-3 form nhi2, which is not sent. The last
            ' two bytes are the version numbers nlo and nlo2.
            nhi = CUShort(infile(CInt(fsize) - 5 - 1) * 256)
            nhi = CUShort(nhi Or infile(CInt(fsize) - 4 - 1))

            Dim nhi2 As UShort
            nhi2 = CUShort(infile(CInt(fsize) - 3 - 1) * 256)
            nhi2 = CUShort(nhi2 Or infile(CInt(fsize) - 2 - 1))

            Dim nlo As UShort
            nlo = infile(CInt(fsize) - 1 - 1)
            Dim nlo2 As UShort
            nlo2 = infile(CInt(fsize) - 1)
            ' info always has at least 10 characters ("0.0." plus six spaces), so bytes 5 to 14
            ' never run past its end. Example: nlo = 2 and nlo2 = 15 give "2.15." followed by
            ' spaces.
            info = nlo.ToString & "." & nlo2.ToString & ".     " & " "
            For i = 5 To 14
                TxBuffer(i) = CByte(AscW(info.Chars(i - 5)))
            Next
            ' Bytes 15 to 18 carry the payload length (fsize - 6), most significant byte first.
            ' Example: fsize = 100006 gives 100000 = 0x000186A0, sent as 00 01 86 A0.
            TxBuffer(15) = CByte(((fsize - 6) >> 24) And &HFF)
            TxBuffer(16) = CByte(((fsize - 6) >> 16) And &HFF)
            TxBuffer(17) = CByte(((fsize - 6) >> 8) And &HFF)
            TxBuffer(18) = CByte((fsize - 6) And &HFF)

            ' Bytes 19 and 20 carry nhi from the trailer, high byte first.
            TxBuffer(19) = CByte(nhi >> 8)
            TxBuffer(20) = CByte(nhi And &HFF)

            Send()
        Else
            ' This is the download path. It uses infile and fsize as left by the last update
            ' check, with the same packet layout as the branch above.
            If fsize > 6 Then started = True Else Exit Sub

            Dim i As Integer

            For i = 0 To 63
                TxBuffer(i) = 0
            Next


            TxBuffer(0) = CByte(AscW("A"))
            Send()

            If fsize <= 65542 Then
                pnum = CByte(1)
            Else
                pnum = CByte(Math.Round((fsize - 6 - 65536) / 131072 + 2))
            End If
            TxBuffer(0) = CByte(AscW("0"))
            TxBuffer(1) = CByte(AscW("3"))
            TxBuffer(2) = CByte(AscW("l"))
            TxBuffer(3) = CByte(AscW("j"))
            TxBuffer(4) = pnum

            Dim nhi As UShort
            nhi = CUShort(infile(CInt(fsize) - 5 - 1) * 256)
            nhi = CUShort(nhi Or infile(CInt(fsize) - 4 - 1))

            Dim nhi2 As UShort
            nhi2 = CUShort(infile(CInt(fsize) - 3 - 1) * 256)
            nhi2 = CUShort(nhi2 Or infile(CInt(fsize) - 2 - 1))

            Dim nlo As UShort
            nlo = infile(CInt(fsize) - 1 - 1)
            Dim nlo2 As UShort
            nlo2 = infile(CInt(fsize) - 1)
            info = nlo.ToString & "." & nlo2.ToString & ".     " & " "
            For i = 5 To 14
                TxBuffer(i) = CByte(AscW(info.Chars(i - 5)))
            Next
            TxBuffer(15) = CByte(((fsize - 6) >> 24) And &HFF)
            TxBuffer(16) = CByte(((fsize - 6) >> 16) And &HFF)
            TxBuffer(17) = CByte(((fsize - 6) >> 8) And &HFF)
            TxBuffer(18) = CByte((fsize - 6) And &HFF)

            TxBuffer(19) = CByte(nhi >> 8)
            TxBuffer(20) = CByte(nhi And &HFF)

            Send()
        End If
    End Sub
    ''' <summary>
    ''' Acts on fertsch. 1 means the device reported the update done ("D"). 2 means the transfer
    ''' ended another way. 0 means it is still running. This method cleans up after the first two
    ''' cases.
    ''' </summary>
    Private Sub evalfertsch()
        ' After a successful update, the device is marked disconnected and the HID link is dropped
        ' and reopened. This lets the device be found again, and reconnectafter records that this
        ' happened.
        If fertsch = 1 Then
            GBinet.Visible = True
            GBsdConfig.Visible = True
            Label19.Visible = True
            DoReload = CUInt(1)
            USBstat.Text = "-------"
            USBstat.BackColor = Color.LightGray
            USBconnected = False
            ReadButton.Enabled = False
            SaveButton.Enabled = False
            Refresh()
            devconn = False
            reconnectafter = True
            HIDDLLInterface.DisconnectFromHID()
            HIDDLLInterface.ConnectToHID(Me)
            started = False
            running = False
            timectr = 0
        End If
        ' evalreceived resets timectr to 0 on every received packet. While fertsch is 0, a count
        ' above 1000 means no request has arrived for that long, and the transfer is ended as if
        ' by fertsch = 2.
        If fertsch = 0 And timectr > 1000 Then
            timectr = 0
            fertsch = 2
        End If
        ' This is the shared end path for both success and abort. Read and Save are re-enabled
        ' unless ZEROconfig is set, and Save only if it was enabled before flashing. The update
        ' flags are then cleared.
        If fertsch <> 0 Then
            If ZEROconfig = False Then
                ReadButton.Enabled = True
            End If
            If savewasenabled Then
                If ZEROconfig = False Then
                    SaveButton.Enabled = True
                End If
            Else
                SaveButton.Enabled = False
            End If
            Me.fertsch = 0
            running = False
            WASupdateRunning = True
            UPDATErunning = False

            ' The looping flash music is stopped and its MCI alias closed, so starttransfer will
            ' reopen it next time. A completion sound is played in the background.
            If muted = False Then
                Dim musicfile2 As String
                musicfile2 = "stop " & musicAlias2
                mciSendString(musicfile2, 0, 0, 0)
                musicfox.Visible = False
                FlashSoundRunning = False

                My.Computer.Audio.Play(My.Resources.yay_z, AudioPlayMode.Background)
                musicfile2 = "close " & musicAlias2
                mciSendString(musicfile2, 0, 0, 0)
            End If
            ' Lets BIDr and BIDw run again.
            BIDtempstopped = False
        End If
    End Sub
    ''' <summary>
    ''' Handles one received packet per call, only when USBrec is set. "D" ends the update, "F" ends
    ''' it with fertsch = 2, and "G" asks for one 64-byte chunk of infile. After every call the
    ''' progress bar is updated from the last requested address.
    ''' </summary>
    Private Sub evalreceived()
        Dim curbank As Byte
        Dim curpag As Byte
        Dim curpkg As UInteger
        Dim curblk As Byte
        Dim addr As UInteger
        If USBrec Then
            USBrec = False
            timectr = 0
            ' The request fields are ASCII characters at fixed positions: bank at 1 ("1"-"4"),
            ' page at 3 ("1"-"4"), package at 5 to 7 as three digits (1-128), and block at 9
            ' ("1"-"8"). Any value out of range sets fertsch to 2.
            If RxBuffer(0) = CByte(AscW("D")) Then
                fertsch = 1
            ElseIf RxBuffer(0) = CByte(AscW("G")) Then
                'check if address is in range
                If RxBuffer(1) < CByte(AscW("1")) Or RxBuffer(1) > CByte(AscW("4")) Then
                    fertsch = 2
                Else
                    curbank = CByte(RxBuffer(1) - CByte(AscW("0")))
                End If
                If RxBuffer(3) < CByte(AscW("1")) Or RxBuffer(3) > CByte(AscW("4")) Then
                    fertsch = 2
                Else
                    curpag = CByte(RxBuffer(3) - CByte(AscW("0")))
                End If
                ' The tens character may run from "0" to ";", so ":" and ";" count as 10 and 11
                ' tens. Example: "0;8" gives 0 + 110 + 8 = 118. The total must still fall within 1
                ' to 128.
                If RxBuffer(5) < CByte(AscW("0")) Or RxBuffer(5) > CByte(AscW("1")) Or RxBuffer(6) < CByte(AscW("0")) Or RxBuffer(6) > CByte(AscW(";")) Or RxBuffer(7) < CByte(AscW("0")) Or RxBuffer(7) > CByte(AscW("9")) Then
                    fertsch = 2
                Else
                    curpkg = CUInt((RxBuffer(5) - CByte(AscW("0"))) * 100)
                    curpkg = CUInt(curpkg + (RxBuffer(6) - CByte(AscW("0"))) * 10)
                    curpkg = CUInt(curpkg + (RxBuffer(7) - CByte(AscW("0"))))
                    If curpkg < 1 Or curpkg > 128 Then
                        fertsch = 2
                    End If
                    lastkrbuff = curpkg
                End If
                If RxBuffer(9) < CByte(AscW("1")) Or RxBuffer(9) > CByte(AscW("8")) Then
                    fertsch = 2
                Else
                    curblk = CByte(RxBuffer(9) - CByte(AscW("0")))
                End If
                ' All four fields are converted from 1-based to 0-based before the address is
                ' built.
                If curbank > 0 Then curbank = CByte(curbank - 1)
                If curpag > 0 Then curpag = CByte(curpag - 1)
                If curpkg > 0 Then curpkg = CUInt(curpkg - 1)
                Dim nbytes As Integer
                Dim i As Integer

                For i = 0 To 63
                    TxBuffer(i) = 255
                Next
                addr = 0
                ' Block 1 starts at 0, and block b (b ≥ 2) starts at 65536 + (b - 2) * 131072.
                ' Each package adds 1024, each page 256 and each bank 64. Example: bank 2, page 3,
                ' package 5, block 3 gives 196608 + 4096 + 512 + 64 = 201280.
                If curblk > 1 Then
                    addr = 65536
                    addr = CUInt(addr + (curblk - 2) * 2 * 65536)
                End If
                addr = CUInt(addr + curpkg * 1024)
                addr = CUInt(addr + curpag * 256)
                addr = CUInt(addr + curbank * 64)

                ' lastaddr is kept for the progress bar below.
                lastaddr = addr


                ' A request below fsize sends 64 bytes, with positions past the image reading as
                ' the 255 fill. A request at or past fsize sends fsize - addr + 64 bytes, clamped
                ' at 0. Example: fsize = 1000 and addr = 1024 give 40 bytes. Positions that are
                ' not filled stay 255 from the loop above.
                nbytes = 64
                If addr >= fsize Then nbytes = CInt(fsize - (addr - 64))
                If nbytes < 0 Then nbytes = 0
                For i = 0 To nbytes - 1
                    TxBuffer(i) = infile(CInt(addr + i))
                Next
                Send()

            ElseIf RxBuffer(0) = CByte(AscW("F")) Then
                'ST Ok
                fertsch = 2
            End If
        End If
        If fsize > 0 Then
            Dim kurs As UShort
            ' Example: lastaddr = 50000 and fsize = 100006 give 49.99, which converts to 50. The
            ' value is capped at 100 because a request can point past the end of the image.
            kurs = CUShort((100 * lastaddr) / fsize)
            If kurs > 100 Then kurs = 100
            ProgressBar1.Value = CInt(kurs)
        End If

    End Sub
    ''' <summary>
    ''' Toggles UAW and its button color. Both states rerun the light update check, chosen by
    ''' IPonly, so that check4update2 (or check4update) can react to the new UAW setting.
    ''' </summary>
    Private Sub UpdateAnyway_Click(sender As Object, e As EventArgs) Handles UpdateAnyway.Click
        If UAW = False Then
            UAW = True
            UpdateAnyway.BackColor = Color.LawnGreen
            If IPonly Then check4updateLight2() Else check4updateLight()
        Else
            UAW = False
            UpdateAnyway.BackColor = diagbackcolor
            If IPonly Then check4updateLight2() Else check4updateLight()
        End If
    End Sub
    ''' <summary>
    ''' Starts an update. The check first downloads the image and its version into infile and fsize.
    ''' On success, the panels are hidden and starttransfer is called. If no transfer started, the
    ''' controls are restored.
    ''' </summary>
    Private Sub Flash_Click(sender As Object, e As EventArgs) Handles Flash.Click
        If IPonly Then
            check4update2()
        Else
            check4update()
        End If
        If availableFW.Text = "error" Or fsize <= 1000 Then Exit Sub ' the download failed: nothing to flash
        ' With BID enabled, the first click only shows the warning and sets BIDenaWarn. The next
        ' click finds it at 1, resets it, and goes ahead with the update.
        If BIDena And BIDenaWarn = 0 Then
            If language = "EN" Then
                MsgBox("Better to remove BID from setup before updating the S32. Not necessary to save it to S32." & vbLf &
                       "Reason: Although in rare cases the parallelism of both protocols," & vbLf &
                       "terminal through S32 to BID, terminal to S32 for update, could hang the update." & vbLf &
                       "(Should it happen, it is not bad. Just connect S32 to USB again and start the update." & vbLf &
                       "Only S32 has already noticed the new version, an update is no longer offered." & vbLf &
                       "Drag down the lower edge of the main application's window and press the ""Update Anyway"" button, then ""Update"" again.)" & vbLf &
                       "The update will start anyway if you hit ""Update"" another time.")
            Else
                MsgBox("Besser, BID aus dem Setup zu entfernen vor Update von S32. Nicht nötig, das auf den S32 zu schreiben." & vbLf &
                       "Grund: Obwohl in seltenen Fällen, die Parallelität beider Protokolle," & vbLf &
                       "Terminal durch S32 hindurch zu BID, Terminal zu S32 für Update, könnte das Update aufhängen" & vbLf &
                       "(Sollte es passieren, ist es nicht schlimm. Verbinden Sie einfach S32 erneut mit USB und starten das Update." & vbLf &
                       "Nur hat er sich bereits die neue Version gemerkt, ein Update wird nicht mehr angeboten." & vbLf &
                       "Ziehen Sie die untere Kante des Windows der Hauptanwendung etwas herunter und drücken Sie den erscheinenden Knopf ""Update Anyway"", dann noch mal ""Update"".)" & vbLf &
                       "Das Update wird trotzdem starten, wenn Sie ""Update"" ein weiteres Mal klicken")
            End If
            BIDenaWarn = 1
            Exit Sub
        End If
        BIDenaWarn = 0
        NoCure = True

        beenfertsch = False
        reconnectafter = False

        ReadButton.Enabled = False
        ' Remembers whether Save was available, so evalfertsch and the restore branch below can
        ' re-enable it.
        If SaveButton.Enabled = True Then savewasenabled = True
        SaveButton.Enabled = False
        GBusb.Visible = True
        GBinet.Visible = False
        GBsdConfig.Visible = False
        Label19.Visible = False
        GroupESC.Visible = False
        GBs32.Visible = False
        GBlogging.Visible = False
        GBtelemetry.Visible = False
        JETIinfo.Visible = False
        ExtraHint.Visible = False
        ESCinfo.Visible = False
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
        GroupHelp.Visible = False

        Flash.Enabled = False
        started = False
        starttransfer()

        ' started is set to True only by starttransferDO after the header was sent. running then
        ' marks the transfer as in progress for the packet handling.
        If started Then
            started = False
            running = True
        Else
            If ZEROconfig = False Then
                ReadButton.Enabled = True 'ending Flashing
            End If
            If savewasenabled Then
                GBusb.Visible = True
                GBinet.Visible = True
                GBsdConfig.Visible = True
                Label19.Visible = True
                GroupESC.Visible = False
                GBs32.Visible = False
                GBlogging.Visible = False
                GBtelemetry.Visible = False
                JETIinfo.Visible = False
                ExtraHint.Visible = False
                ESCinfo.Visible = False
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
            End If
        End If
    End Sub

    ''' <summary>
    ''' While a BID exchange runs, the read is only queued by setting CONFdelayed to 3. Otherwise
    ''' CONFrunning makes BIDr and BIDw return early during the read.
    ''' </summary>
    Private Sub ReadButton_Click(sender As Object, e As EventArgs) Handles ReadButton.Click
        If isBID Then
            CONFdelayed = CUShort(3)
        Else
            CONFrunning = True
            ReadButtonDO()
        End If
    End Sub
    ''' <summary>
    ''' Starts reading the configuration from the device. It sends a "C" packet, waits 20 ms, then
    ''' sends an "R" packet. Read, Save and Flash are disabled while the read is pending.
    ''' </summary>
    Private Sub ReadButtonDO()
        ' ZEROconfig is cleared before ZERO() and tested after it. Whatever ZERO leaves there
        ' decides whether Save is offered.
        ZEROconfig = False
        conffileloaded = False
        ZERO()
        DoAgain = CUShort(1)
        If ZEROconfig = False Then
            SaveButton.Enabled = True
        End If
        ReadButton.Enabled = False
        ' Captures whether Save was enabled just above, then disables it while the read is
        ' pending.
        savewasenabled = SaveButton.Enabled
        SaveButton.Enabled = False
        Flash.Enabled = False
        Dim i As Integer
        For i = 0 To 63
            TxBuffer(i) = 0
        Next
        TxBuffer(0) = CByte(AscW("C"))
        Send()
        System.Threading.Thread.Sleep(20)
        TxBuffer(0) = CByte(AscW("R"))   'FW3
        Send()

        started = False
        running = False
        timectr = 0

        fertsch = 0

        readconfrunning = True

        If SpeedSensor.Text.StartsWith("P") Then GBPitotCal.Visible = True Else GBPitotCal.Visible = False
        GBlogging.Visible = True
    End Sub
    ''' <summary>
    ''' Requests the configuration for BID with a "B" packet followed by "R". It does nothing while
    ''' a USB/SD read or write, an update, or the update's BID pause is active. It sets isBID, which
    ''' makes starttransfer and ReadButton_Click defer their work.
    ''' </summary>
    Public Sub BIDr()
        If CONFrunning = True Then Exit Sub 'CONFrunning is set, when a read or write command is issued on USB/SD
        If UPDATErunning = True Then Exit Sub
        If BIDtempstopped = True Then Exit Sub
        isBID = True
        Dim i As Integer
        For i = 0 To 63
            TxBuffer(i) = 0
        Next
        TxBuffer(0) = CByte(AscW("B"))
        Send()
        System.Threading.Thread.Sleep(20)
        TxBuffer(0) = CByte(AscW("R"))   'FW3
        Send()

        started = False
        running = False
        timectr = 0

        fertsch = 0

        readconfrunning = True
    End Sub
    ''' <summary>
    ''' Writes the configuration for BID, using the same guards as BIDr. First, bytes 40 to 72 of
    ''' transSblock are copied into transblock. Then a mode packet is sent, followed 20 ms later by
    ''' a "W" packet.
    ''' </summary>
    Public Sub BIDw(ByVal mode As Byte)

        If CONFrunning = True Then Exit Sub 'CONFrunning is set, when a read or write command is issued on USB/SD
        If UPDATErunning = True Then Exit Sub
        If BIDtempstopped = True Then Exit Sub

        For i As Integer = 40 To 72
            transblock(i) = transSblock(i)
        Next

        Dim i1 As Integer
        For i1 = 0 To 63
            TxBuffer(i1) = 0
        Next
        isBID = True
        ' Modes 0 to 3 select "U", "V", "Y" or "Z". Mode 63 sends "I" and clears isBID, so
        ' deferred reads and updates are no longer held back. Any other mode leaves byte 0 at 0,
        ' and the "W" packet is still sent.
        Select Case mode
            Case 0
                TxBuffer(0) = CByte(AscW("U"))   'flash
            Case 1
                TxBuffer(0) = CByte(AscW("V"))   'ram
            Case 2
                TxBuffer(0) = CByte(AscW("Y"))   'flash
            Case 3
                TxBuffer(0) = CByte(AscW("Z"))   'ram
            Case 63
                TxBuffer(0) = CByte(AscW("I"))     'BID disable (not a Setup setting, just interrupt BID
                isBID = False
        End Select
        Send()
        System.Threading.Thread.Sleep(20)
        TxBuffer(0) = CByte(AscW("W"))   'wfr
        Send()
        started = False
        running = False
        timectr = 0
        fertsch = 0
        writeconfrunning = True

    End Sub
End Class
