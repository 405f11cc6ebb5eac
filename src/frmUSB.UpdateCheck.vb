Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form


#Region "Updates"

    Private Sub check4BLupdate()

        ' Set to True only in the Catch below. True means the request or the read failed, and all
        ' parsing after the Try is skipped.
        Dim BLdownlOK As Boolean = False
        ' Counts the bytes read so far. It is the write offset for the next Read and later marks
        ' where the description copy ends.
        Dim fsizei As Int64
        Dim requestObjectBL As System.Net.HttpWebRequest
        Dim responseObjectBL As System.Net.HttpWebResponse
        Dim blurlEN As New System.Uri("http://updates.example/wp-content/uploads/S32/blversionEN.txt")
        Dim blurlDE As New System.Uri("http://updates.example/wp-content/uploads/S32/blversionDE.txt")
        ' infileBL holds up to 501 bytes of the downloaded file, and JLblversion gets its first
        ' line in 7 bytes. Both start as zeros, so any position that is not read stays zero.
        Dim JLblversion(6), infileBL(500) As Byte                  'data is stored here

        Dim BLurlEN2Delete As String = "http://updates.example/wp-content/uploads/S32/blversionEN.txt"
        ' Both language URLs are passed to DeleteUrlCacheEntry before the request, whichever
        ' language is chosen below.
        DeleteUrlCacheEntry(BLurlEN2Delete)
        Dim BLurlDE2Delete As String = "http://updates.example/wp-content/uploads/S32/blversionDE.txt"
        DeleteUrlCacheEntry(BLurlDE2Delete)

        ' Any language value other than "EN" gets the German file.
        If language = "EN" Then
            requestObjectBL = CType(System.Net.WebRequest.Create(blurlEN), System.Net.HttpWebRequest)
        Else
            requestObjectBL = CType(System.Net.WebRequest.Create(blurlDE), System.Net.HttpWebRequest)
        End If

        ' proxyObject is assigned in check4update in this file. With ProxyUse on, that method has
        ' to have run before this one.
        If ProxyUse Then requestObjectBL.Proxy = proxyObject   'for Aero3

        Dim a As Integer

        Try
            ' GetResponse blocks the calling thread. With a 1500 ms timeout, an unreachable server
            ' throws into the Catch after about that long.
            requestObjectBL.Timeout = 1500
            responseObjectBL = CType(requestObjectBL.GetResponse, System.Net.HttpWebResponse)

            ' Only status OK reads any data. Any other status shows a box and leaves fsizei at 0
            ' and BLdownlOK False, so the parsing below still runs on an all-zero buffer.
            If responseObjectBL.StatusCode = Net.HttpStatusCode.OK Then
                Dim stream As System.IO.Stream = responseObjectBL.GetResponseStream
                Dim n As Integer
                Do
                    ' Each Read appends at offset fsizei into the room that is left. The loop ends
                    ' when the stream returns 0 bytes or the 501-byte buffer is full, so a longer
                    ' file is cut at 501 bytes.
                    n = stream.Read(infileBL, CInt(fsizei), infileBL.Length - CInt(fsizei))
                    fsizei += n
                Loop While n > 0 And fsizei < infileBL.Length
                stream.Close()
            Else : MsgBox(String.Format("Server returned {0} {1}", responseObjectBL.StatusCode, responseObjectBL.StatusDescription))
            End If
        Catch ex As Exception
            ' Any exception lands here, including a timeout or an error status raised by
            ' GetResponse. No message is shown.
            BLdownlOK = True
        End Try

        If Not BLdownlOK Then
            ' InStr is 1-based, so InStr - 1 is the zero-based index of the first LF, and the loop
            ' copies everything up to and including that LF. Example: "1.5" & vbLf & text gives
            ' InStr 4, so bytes 0..3 are copied. With no LF, InStr returns 0 and nothing is
            ' copied.
            For a = 0 To InStr(ByteArrayToTextString(infileBL), vbLf) - 1
                JLblversion(a) = infileBL(a)
            Next
            ' availableBL keeps the raw first line, with its trailing LF included.
            availableBL = ByteArrayToTextString(JLblversion)
            ' ExtractBLversion is called twice, and the values it leaves in BLmajor and BLminor
            ' are read in between. The first call is for the downloaded line, copied into
            ' tmpBLmajor/tmpBLminor on the next two lines. The second call, for the button text,
            ' overwrites them with the installed version. Swapping the order would compare the
            ' wrong pair.
            ExtractBLversion(ByteArrayToTextString(JLblversion))
            Dim tmpBLmajor As UInt32 = BLmajor
            Dim tmpBLminor As UInt32 = BLminor
            Dim updatepossible As Boolean = False
            Dim updateanyway As Boolean = False

            ' When the button shows "??.???" or "0.0", no comparison is made. Both flags stay
            ' False, BLmajor/BLminor keep the downloaded values, and no prompt appears.
            If BLversionButton.Text <> "??.???" And BLversionButton.Text <> "0.0" Then
                ExtractBLversion(BLversionButton.Text)
                If Not UAW Then
                    ' The comparison is numeric, major first. Available 2.0 against installed 1.9
                    ' qualifies, and so does 1.10 against 1.9, because minor 10 > 9. An equal or
                    ' older version does not qualify.
                    If tmpBLmajor > BLmajor Or (BLmajor = tmpBLmajor And tmpBLminor > BLminor) Then updatepossible = True
                Else
                    ' With UAW set, any difference qualifies, including an older available version
                    ' (1.5 offered over 1.7). updateanyway then selects the "Different version"
                    ' wording.
                    If (tmpBLmajor <> BLmajor) Or (tmpBLminor <> BLminor) Then
                        updatepossible = True
                        updateanyway = True
                    End If
                End If
            End If

            ' While UPDATErunning is set, no prompt is shown, even though the comparison above has
            ' already run and overwritten BLmajor/BLminor.
            If Not UPDATErunning Then
                If updatepossible Then
                    If Not BLupdateShown Then           'now let's see if we already updated #256
                        ' BLupdateShown is set before the box appears. So the prompt is offered at
                        ' most once while the flag stays set, whatever the user answers.
                        BLupdateShown = True
                        Dim clicked As MsgBoxResult
                        ' 494 bytes equals the 501-byte download buffer minus a first line of 7
                        ' bytes, the size of JLblversion.
                        Dim bldescr(493) As Byte
                        Dim bldescrctr As UInt16 = 0
                        Dim bldescrBig, bldescrSma As String

                        ' InStr's 1-based result is the zero-based index just past the first LF.
                        ' So the copy starts at the description and runs to the last byte read.
                        ' Example: 20 bytes read with the LF at index 3 copies indices 4..19,
                        ' leaving bldescrctr at 16.
                        For a = InStr(ByteArrayToTextString(infileBL), vbLf) To fsizei - 1
                            bldescr(bldescrctr) = infileBL(a)
                            bldescrctr = bldescrctr + 1
                        Next
                        bldescrBig = ByteArrayToTextString(bldescr)                                 'text is accepted byte by byte
                        ' The last copied byte is dropped (bldescrctr - 1 characters), which
                        ' removes a trailing line end. Math.Max keeps the length at 0 when nothing
                        ' was copied. With bldescrctr at 16, the box shows 15 characters framed by
                        ' line feeds.
                        bldescrSma = vbLf & bldescrBig.Substring(0, Math.Max(bldescrctr - 1, 0)) & vbLf & vbLf

                        ' Each language has two wordings: "New" for a normal upgrade and
                        ' "Different" when UAW accepted any mismatch.
                        If Not updateanyway Then 'Normal case
                            If language = "EN" Then
                                clicked = MsgBox("New S32 bootloader version " & tmpBLmajor & "." & tmpBLminor & " available!" & vbLf &
                                "          ------------------------------" & vbLf &
                                bldescrSma & "          ------------------------------" & vbLf &
                                "To update Download From http: //updates.example/wp-content/uploads/S32/S32bl.3bin, copy to a SD card, start S32 with it." & vbLf &
                                "Your browser will be automatically used for the download as soon as you click ""Yes""" & vbLf &
                                    "Flashing of a bootloader Is generally a bit ""risky"" because the device could be bricked." & vbLf &
                                    "Therefore provide a clean And stable operating voltage to S32 for that. Do Not use the USB port for that than port 3, 4 Or 8!" & vbLf &
                                    "Flashing needs only few milliseconds. The progress Is shown by the 4 LEDs: red..+orange..+green..+blue +100ms" & vbLf & "----------" & vbLf &
                                    "Minimum required app firmware version for bootloader flashing from file Is 1.23. Update through terminal first!" & vbLf &
                                    "Why from file? It's more ""secure"" because much faster.", vbYesNo, "Bootloader")
                            Else
                                clicked = MsgBox("Neuer S32 Bootloader Version" & tmpBLmajor & "." & tmpBLminor & " verfügbar!" & vbLf &
                                            "          ------------------------------" & vbLf &
                                            bldescrSma & "          ------------------------------" & vbLf &
                                            "Zum Updaten: Download von http://updates.example/wp-content/uploads/S32/S32bl.3bin, auf eine SD-Karte kopieren, S32 damit starten." & vbLf &
                                            "Ihr Browser wird automatisch für den Download verwendet, sobald Sie ""Ja"" drücken." & vbLf &
                                            "Das Flashen eines Bootloaders is generell etwas ""riskant"", weil das Device dadurch ""bricked"" werden könnte." & vbLf &
                                            "Deshalb versorgen Sie S32 mit einer sauberen und stabilen Betriebsspannung dafür. Verwenden Sie dazu nicht die USB-Buchse, sondern Port 3, 4 oder 8!" & vbLf &
                                            "Das Flashen dauert nur ein paar Millisekunden. Der Fortschritt wird angezeigt durch die 4 LEDs: rot..+orange..+grün..+blau +100ms" & vbLf & "----------" & vbLf &
                                            "Im Minimum erforderliche App Firmware Version für Bootloader Flashing vom File ist 1.23. Erst per Terminal updaten!" & vbLf &
                                            "Warum vom File? Es ist ""sicherer"", weil viel schneller.", vbYesNo, "Bootloader")
                            End If
                        Else 'Case U2
                            If language = "EN" Then
                                clicked = MsgBox("Different S32 bootloader version " & tmpBLmajor & "." & tmpBLminor & " available!" & vbLf &
                                "          ------------------------------" & vbLf &
                                bldescrSma & "          ------------------------------" & vbLf &
                                "To update: Download from http://updates.example/wp-content/uploads/S32/S32bl.3bin, copy to a SD card, start S32 with it." & vbLf &
                                "Your browser will be automatically used for the download as soon as you click ""Yes""" & vbLf &
                                    "Flashing of a bootloader is generally a bit ""risky"" because the device could be bricked." & vbLf &
                                    "Therefore provide a clean and stable operating voltage to S32 for that. Do NOT use the USB port for that than port 3, 4 or 8!" & vbLf &
                                    "Flashing needs only few milliseconds. The progress is shown by the 4 LEDs: red..+orange..+green..+blue +100ms" & vbLf & "----------" & vbLf &
                                    "Minimum required app firmware version for bootloader flashing from file is 1.23. Update through terminal first!" & vbLf &
                                    "Why from file? It's more ""secure"" because much faster.", vbYesNo, "Bootloader")
                            Else
                                clicked = MsgBox("Anderer S32 Bootloader Version " & tmpBLmajor & "." & tmpBLminor & " verfügbar!" & vbLf &
                                            "          ------------------------------" & vbLf &
                                            bldescrSma & "          ------------------------------" & vbLf &
                                            "Zum Updaten: Download von http://updates.example/wp-content/uploads/S32/S32bl.3bin, auf eine SD-Karte kopieren, S32 damit starten." & vbLf &
                                            "Ihr Browser wird automatisch für den Download verwendet, sobald Sie ""Ja"" drücken." & vbLf &
                                            "Das Flashen eines Bootloaders is generell etwas ""riskant"", weil das Device dadurch ""bricked"" werden könnte." & vbLf &
                                            "Deshalb versorgen Sie S32 mit einer sauberen und stabilen Betriebsspannung dafür. Verwenden Sie dazu nicht die USB-Buchse, sondern Port 3, 4 oder 8!" & vbLf &
                                            "Das Flashen dauert nur ein paar Millisekunden. Der Fortschritt wird angezeigt durch die 4 LEDs: rot..+orange..+grün..+blau +100ms" & vbLf & "----------" & vbLf &
                                            "Im Minimum erforderliche App Firmware Version für Bootloader Flashing vom File ist 1.23. Erst per Terminal updaten!" & vbLf &
                                            "Warum vom File? Es ist ""sicherer"", weil viel schneller.", vbYesNo, "Bootloader")
                            End If
                        End If

                        ' Yes hands the image URL to the shell, which normally opens the browser.
                        ' No does nothing further, and BLupdateShown stays set either way.
                        If clicked = vbYes Then System.Diagnostics.Process.Start("http://updates.example/wp-content/uploads/S32/S32bl.3bin")
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the same check as check4BLupdate, but every URL is built from the host in JLip,
    ''' including the one in the message and the one opened on Yes. There is no UPDATErunning test
    ''' before the prompt.
    ''' </summary>
    Private Sub check4BLupdate2()

        Dim BLdownlOK As Boolean = False
        Dim fsizei As Int64
        Dim requestObjectBL As System.Net.HttpWebRequest
        Dim responseObjectBL As System.Net.HttpWebResponse
        Dim blurlEN As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/blversionEN.txt")
        Dim blurlDE As New System.Uri("http://" & JLip & "/wp-content/uploads/S32/blversionDE.txt")
        Dim JLblversion(6), infileBL(500) As Byte

        Dim BLurlEN2Delete As String = "http://" & JLip & "/wp-content/uploads/S32/blversionEN.txt"
        DeleteUrlCacheEntry(BLurlEN2Delete)
        Dim BLurlDE2Delete As String = "http://" & JLip & "/wp-content/uploads/S32/blversionDE.txt"
        DeleteUrlCacheEntry(BLurlDE2Delete)

        If language = "EN" Then
            requestObjectBL = CType(System.Net.WebRequest.Create(blurlEN), System.Net.HttpWebRequest)
        Else
            requestObjectBL = CType(System.Net.WebRequest.Create(blurlDE), System.Net.HttpWebRequest)
        End If

        ' Reuses the proxyObject built in check4update, as check4BLupdate does.
        If ProxyUse Then requestObjectBL.Proxy = proxyObject   'for Aero3

        Dim a As Integer

        Try
            requestObjectBL.Timeout = 1500
            responseObjectBL = CType(requestObjectBL.GetResponse, System.Net.HttpWebResponse)

            If responseObjectBL.StatusCode = Net.HttpStatusCode.OK Then
                Dim stream As System.IO.Stream = responseObjectBL.GetResponseStream
                Dim n As Integer
                Do
                    n = stream.Read(infileBL, CInt(fsizei), infileBL.Length - CInt(fsizei))
                    fsizei += n
                Loop While n > 0 And fsizei < infileBL.Length
                stream.Close()
            Else : MsgBox(String.Format("Server returned: {0} {1}", responseObjectBL.StatusCode, responseObjectBL.StatusDescription))
            End If
        Catch ex As Exception
            BLdownlOK = True
        End Try

        If Not BLdownlOK Then
            ' Copies the same first line: bytes up to and including the first LF go to
            ' JLblversion. With no LF, nothing is copied.
            For a = 0 To InStr(ByteArrayToTextString(infileBL), vbLf) - 1
                JLblversion(a) = infileBL(a)
            Next
            availableBL = ByteArrayToTextString(JLblversion)
            ExtractBLversion(ByteArrayToTextString(JLblversion))
            Dim tmpBLmajor As UInt32 = BLmajor
            Dim tmpBLminor As UInt32 = BLminor
            Dim updatepossible As Boolean = False
            Dim updateanyway As Boolean = False
            Dim clicked As MsgBoxResult

            If BLversionButton.Text <> "??.???" And BLversionButton.Text <> "0.0" Then
                ' The second ExtractBLversion call replaces the downloaded version in
                ' BLmajor/BLminor with the installed one. tmpBLmajor/tmpBLminor keep the
                ' downloaded values.
                ExtractBLversion(BLversionButton.Text)
                If Not UAW Then
                    If tmpBLmajor > BLmajor Or (BLmajor = tmpBLmajor And tmpBLminor > BLminor) Then updatepossible = True
                Else
                    If (tmpBLmajor <> BLmajor) Or (tmpBLminor <> BLminor) Then
                        updatepossible = True
                        updateanyway = True
                    End If
                End If
            End If

            If updatepossible Then
                ' Shares BLupdateShown with check4BLupdate. Whichever of the two prompts first
                ' blocks the other's prompt while the flag stays set.
                If Not BLupdateShown Then           'now let's see if we already updated #256
                    BLupdateShown = True
                    Dim bldescr(493) As Byte
                    Dim bldescrctr As UInt16 = 0
                    Dim bldescrBig, bldescrSma As String

                    For a = InStr(ByteArrayToTextString(infileBL), vbLf) To fsizei - 1
                        bldescr(bldescrctr) = infileBL(a)
                        bldescrctr = bldescrctr + 1
                    Next
                    bldescrBig = ByteArrayToTextString(bldescr)                                 'text is accepted byte by byte
                    ' Drops the last copied byte and frames the text with line feeds, as
                    ' check4BLupdate does.
                    bldescrSma = vbLf & bldescrBig.Substring(0, Math.Max(bldescrctr - 1, 0)) & vbLf & vbLf

                    If Not updateanyway Then 'Normal case
                        If language = "EN" Then

                            clicked = MsgBox("New S32 bootloader version " & tmpBLmajor & "." & tmpBLminor & " available!" & vbLf &
                            "          ------------------------------" & vbLf &
                            bldescrSma & "          ------------------------------" & vbLf &
                            "To update: Download from http://" & JLip & "/wp-content/uploads/S32/S32bl.3bin, copy to a SD card, start S32 with it." & vbLf &
                            "Your browser will be automatically used for the download as soon as you click ""Yes""" & vbLf &
                                "Flashing of a bootloader is generally a bit ""risky"" because the device could be bricked." & vbLf &
                                "Therefore provide a clean and stable operating voltage to S32 for that. Do NOT use the USB port for that than port 3, 4 or 8!" & vbLf &
                                "Flashing needs only few milliseconds. The progress is shown by the 4 LEDs: red..+orange..+green..+blue +100ms" & vbLf & "----------" & vbLf &
                                "Minimum required app firmware version for bootloader flashing from file is 1.23. Update through terminal first!" & vbLf &
                                "Why from file? It's more ""secure"" because much faster.", vbYesNo, "Bootloader")
                        Else
                            clicked = MsgBox("Neuer S32 Bootloader Version" & tmpBLmajor & "." & tmpBLminor & " verfügbar!" & vbLf &
                                        "          ------------------------------" & vbLf &
                                        bldescrSma & "          ------------------------------" & vbLf &
                                        "Zum Updaten: Download von http://" & JLip & "/wp-content/uploads/S32/S32bl.3bin, auf eine SD-Karte kopieren, S32 damit starten." & vbLf &
                                        "Ihr Browser wird automatisch für den Download verwendet, sobald Sie ""Ja"" drücken." & vbLf &
                                        "Das Flashen eines Bootloaders is generell etwas ""riskant"", weil das Device dadurch ""bricked"" werden könnte." & vbLf &
                                        "Deshalb versorgen Sie S32 mit einer sauberen und stabilen Betriebsspannung dafür. Verwenden Sie dazu nicht die USB-Buchse, sondern Port 3, 4 oder 8!" & vbLf &
                                        "Das Flashen dauert nur ein paar Millisekunden. Der Fortschritt wird angezeigt durch die 4 LEDs: rot..+orange..+grün..+blau +100ms" & vbLf & "----------" & vbLf &
                                        "Im Minimum erforderliche App Firmware Version für Bootloader Flashing vom File ist 1.23. Erst per Terminal updaten!" & vbLf &
                                        "Warum vom File? Es ist ""sicherer"", weil viel schneller.", vbYesNo, "Bootloader")
                        End If
                    Else 'Case U2
                        If language = "EN" Then
                            clicked = MsgBox("Different S32 bootloader version " & tmpBLmajor & "." & tmpBLminor & " available!" & vbLf &
                            "          ------------------------------" & vbLf &
                            bldescrSma & "          ------------------------------" & vbLf &
                            "To update: Download from http://" & JLip & "/wp-content/uploads/S32/S32bl.3bin, copy to a SD card, start S32 with it." & vbLf &
                            "Your browser will be automatically used for the download as soon as you click ""Yes""" & vbLf &
                                "Flashing of a bootloader is generally a bit ""risky"" because the device could be bricked." & vbLf &
                                "Therefore provide a clean and stable operating voltage to S32 for that. Do NOT use the USB port for that than port 3, 4 or 8!" & vbLf &
                                "Flashing needs only few milliseconds. The progress is shown by the 4 LEDs: red..+orange..+green..+blue +100ms" & vbLf & "----------" & vbLf &
                                "Minimum required app firmware version for bootloader flashing from file is 1.23. Update through terminal first!" & vbLf &
                                "Why from file? It's more ""secure"" because much faster.", vbYesNo, "Bootloader")
                        Else
                            clicked = MsgBox("Anderer S32 Bootloader Version " & tmpBLmajor & "." & tmpBLminor & " verfügbar!" & vbLf &
                                        "          ------------------------------" & vbLf &
                                        bldescrSma & "          ------------------------------" & vbLf &
                                        "Zum Updaten: Download von http://" & JLip & "/wp-content/uploads/S32/S32bl.3bin, auf eine SD-Karte kopieren, S32 damit starten." & vbLf &
                                        "Ihr Browser wird automatisch für den Download verwendet, sobald Sie ""Ja"" drücken." & vbLf &
                                        "Das Flashen eines Bootloaders is generell etwas ""riskant"", weil das Device dadurch ""bricked"" werden könnte." & vbLf &
                                        "Deshalb versorgen Sie S32 mit einer sauberen und stabilen Betriebsspannung dafür. Verwenden Sie dazu nicht die USB-Buchse, sondern Port 3, 4 oder 8!" & vbLf &
                                        "Das Flashen dauert nur ein paar Millisekunden. Der Fortschritt wird angezeigt durch die 4 LEDs: rot..+orange..+grün..+blau +100ms" & vbLf & "----------" & vbLf &
                                        "Im Minimum erforderliche App Firmware Version für Bootloader Flashing vom File ist 1.23. Erst per Terminal updaten!" & vbLf &
                                        "Warum vom File? Es ist ""sicherer"", weil viel schneller.", vbYesNo, "Bootloader")
                        End If
                    End If

                    ' On Yes, the image link on the JLip host is opened.
                    If clicked = vbYes Then System.Diagnostics.Process.Start("http://" & JLip & "/wp-content/uploads/S32/S32bl.3bin")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs only while USBstat shows "Connected". It downloads the firmware image chosen by the
    ''' DevFW flags into infile, then the matching version file. It enables or disables Flash by
    ''' comparing that version with the device's. On failure it either hands over to check4update2
    ''' or shows "error".
    ''' </summary>
    Private Sub check4update()

        If USBstat.Text = "Connected" Then
            ' availableFW shows progress: "loading..." now, "checking..." once the image has
            ' arrived, then the version text or "error".
            availableFW.Text = "loading..."
            availableFW.Enabled = True
            ProxyDef.Enabled = True
            ' Refresh repaints the form so "loading..." is visible before the blocking downloads
            ' below.
            Me.Refresh()
            Dim fwdownlOK As Boolean = False
            Dim requestObject As System.Net.HttpWebRequest
            Dim responseObject As System.Net.HttpWebResponse
            Dim fwrurlDEV As New System.Uri("http://updates.example/wp-content/uploads/S32/S32.3bin")
            Dim fwrurlDEV2 As New System.Uri("http://updates.example/wp-content/uploads/S32/S32M.3bin")
            Dim fwrurlDEV3 As New System.Uri("http://updates.example/wp-content/uploads/S32/S32M2.3bin")
            Dim fwrurlDEV4 As New System.Uri("http://updates.example/wp-content/uploads/S32/S32M3.3bin")
            Dim fwrurlDEV5 As New System.Uri("http://updates.example/wp-content/uploads/S32/S32M4.3bin")
            Dim fwrurlDEV6 As New System.Uri("http://updates.example/wp-content/uploads/S32/S32M5.3bin")
            Dim fwrurlDEV7 As New System.Uri("http://updates.example/wp-content/uploads/S32/S32M6.3bin")
            Dim a As Integer

            ' Fills 983046 positions of infile with 255, so any byte past the end of the
            ' downloaded image reads as 255.
            For a = 0 To 983045                 'full image is expected
                infile(a) = 255
            Next

            ' proxyObject is rebuilt on each call from the stored proxy settings. The bootloader
            ' checks reuse this object.
            If ProxyUse Then
                proxyObject = New System.Net.WebProxy(ProxyName, ProxyPort)
                proxyObject.Credentials = New System.Net.NetworkCredential(ProxyCredUsername, ProxyCredPassword)
            End If

            ' The first DevFW flag that is set wins, checked in order from DevFW to DevFW6. With
            ' none set, the default image is used. The version file below follows the same order,
            ' so the image and its version file come from the same variant.
            If DevFW Then
                requestObject = CType(System.Net.WebRequest.Create(fwrurlDEV2), System.Net.HttpWebRequest)
            ElseIf DevFW2 Then
                requestObject = CType(System.Net.WebRequest.Create(fwrurlDEV3), System.Net.HttpWebRequest)
            ElseIf DevFW3 Then
                requestObject = CType(System.Net.WebRequest.Create(fwrurlDEV4), System.Net.HttpWebRequest)
            ElseIf DevFW4 Then
                requestObject = CType(System.Net.WebRequest.Create(fwrurlDEV5), System.Net.HttpWebRequest)
            ElseIf DevFW5 Then
                requestObject = CType(System.Net.WebRequest.Create(fwrurlDEV6), System.Net.HttpWebRequest)
            ElseIf DevFW6 Then
                requestObject = CType(System.Net.WebRequest.Create(fwrurlDEV7), System.Net.HttpWebRequest)
            Else
                requestObject = CType(System.Net.WebRequest.Create(fwrurlDEV), System.Net.HttpWebRequest)
            End If

            If ProxyUse Then requestObject.Proxy = proxyObject   'for Aero3

            'download of DEV FW file starts here
            Dim dummy As Int64
            Dim ctr As UInt32
            Dim buffer(1024) As Byte

            Try
                ' The request gets a 6000 ms timeout, and a timeout throws into the Catch.
                requestObject.Timeout = 6000
                responseObject = CType(requestObject.GetResponse, System.Net.HttpWebResponse)

                If responseObject.StatusCode = Net.HttpStatusCode.OK Then
                    Dim stream As System.IO.Stream = responseObject.GetResponseStream
                    ' ctr is the write offset into infile and fsize the shared total. Both restart
                    ' at 0, so an earlier download's size cannot pass the fsize > 1000 test.
                    ctr = 0
                    fsize = 0
                    Do
                        For a = 0 To 1023
                            buffer(a) = 255
                        Next
                        ' Read returns how many bytes arrived, or 0 at end of stream. Only that
                        ' many are copied into infile at offset ctr. Example: reads of 1025, 1025
                        ' and 300 bytes fill infile 0..2349 and leave fsize at 2350.
                        dummy = stream.Read(buffer, 0, buffer.Length)
                        For a = 0 To dummy - 1
                            infile(ctr + a) = buffer(a)
                        Next
                        ctr += dummy
                        fsize += dummy
                    Loop While dummy > 0
                    stream.Close()
                Else : MsgBox(String.Format("Server returned: {0} {1}", responseObject.StatusCode, responseObject.StatusDescription))
                End If
            Catch ex As Exception
                ' Any exception during the image download sets fwdownlOK, which here means
                ' failure. Bytes already read stay in infile and are counted in fsize.
                fwdownlOK = True
            Finally
                ' The response is closed in Finally, so it is released even when reading throws.
                If responseObject IsNot Nothing Then responseObject.Close()
            End Try

            ' More than 1000 bytes counts as an image. A failed or empty download, or a non-OK
            ' status, leaves fsize at or below that and goes to the fallback at the end.
            If fsize > 1000 Then
                availableFW.Text = "checking..."
                Dim fwversionDEV(7) As Byte
                Dim requestObjectfw As System.Net.HttpWebRequest
                Dim responseObjectfw As System.Net.HttpWebResponse
                Dim fwversiondat12url As New System.Uri("http://updates.example/wp-content/uploads/S32/uversion.txt")
                Dim fwversiondat12url2 As New System.Uri("http://updates.example/wp-content/uploads/S32/uversionM.txt")
                Dim fwversiondat12url3 As New System.Uri("http://updates.example/wp-content/uploads/S32/uversionM2.txt")
                Dim fwversiondat12url4 As New System.Uri("http://updates.example/wp-content/uploads/S32/uversionM3.txt")
                Dim fwversiondat12url5 As New System.Uri("http://updates.example/wp-content/uploads/S32/uversionM4.txt")
                Dim fwversiondat12url6 As New System.Uri("http://updates.example/wp-content/uploads/S32/uversionM5.txt")
                Dim fwversiondat12url7 As New System.Uri("http://updates.example/wp-content/uploads/S32/uversionM6.txt")

                ' Each variant's version file URL is passed to DeleteUrlCacheEntry just before its
                ' request.
                If DevFW Then
                    Dim fwversiondat12url2String As String = "http://updates.example/wp-content/uploads/S32/uversionM.txt"
                    DeleteUrlCacheEntry(fwversiondat12url2String)
                    requestObjectfw = CType(System.Net.WebRequest.Create(fwversiondat12url2), System.Net.HttpWebRequest)
                ElseIf DevFW2 Then
                    Dim fwversiondat12url3String As String = "http://updates.example/wp-content/uploads/S32/uversionM2.txt"
                    DeleteUrlCacheEntry(fwversiondat12url3String)
                    requestObjectfw = CType(System.Net.WebRequest.Create(fwversiondat12url3), System.Net.HttpWebRequest)
                ElseIf DevFW3 Then
                    Dim fwversiondat12url4String As String = "http://updates.example/wp-content/uploads/S32/uversionM3.txt"
                    DeleteUrlCacheEntry(fwversiondat12url4String)
                    requestObjectfw = CType(System.Net.WebRequest.Create(fwversiondat12url4), System.Net.HttpWebRequest)
                ElseIf DevFW4 Then
                    Dim fwversiondat12url5String As String = "http://updates.example/wp-content/uploads/S32/uversionM4.txt"
                    DeleteUrlCacheEntry(fwversiondat12url5String)
                    requestObjectfw = CType(System.Net.WebRequest.Create(fwversiondat12url5), System.Net.HttpWebRequest)
                ElseIf DevFW5 Then
                    Dim fwversiondat12url6String As String = "http://updates.example/wp-content/uploads/S32/uversionM5.txt"
                    DeleteUrlCacheEntry(fwversiondat12url6String)
                    requestObjectfw = CType(System.Net.WebRequest.Create(fwversiondat12url6), System.Net.HttpWebRequest)
                ElseIf DevFW6 Then
                    Dim fwversiondat12url7String As String = "http://updates.example/wp-content/uploads/S32/uversionM6.txt"
                    DeleteUrlCacheEntry(fwversiondat12url7String)
                    requestObjectfw = CType(System.Net.WebRequest.Create(fwversiondat12url7), System.Net.HttpWebRequest)
                Else
                    Dim fwversiondat12urlString As String = "http://updates.example/wp-content/uploads/S32/uversion.txt"
                    DeleteUrlCacheEntry(fwversiondat12urlString)
                    requestObjectfw = CType(System.Net.WebRequest.Create(fwversiondat12url), System.Net.HttpWebRequest)
                End If

                'download of FW version file starts here
                Dim dummyfw As Int64
                Try
                    requestObjectfw.Timeout = 6000
                    responseObjectfw = CType(requestObjectfw.GetResponse, System.Net.HttpWebResponse)

                    If responseObjectfw.StatusCode = Net.HttpStatusCode.OK Then
                        Dim streamfw As System.IO.Stream = responseObjectfw.GetResponseStream
                        ' Makes a single Read of at most 8 bytes. Whatever arrives is taken as the
                        ' version text, and the rest of fwversionDEV stays zero.
                        dummyfw = streamfw.Read(fwversionDEV, 0, fwversionDEV.Length)
                        streamfw.Close()
                    Else : MsgBox(String.Format("Server returned: {0} {1}", responseObjectfw.StatusCode, responseObjectfw.StatusDescription))
                    End If
                Catch ex As Exception
                    fwdownlOK = True
                End Try

                ' fwdownlOK is shared by both downloads. An exception during the image read
                ' therefore also sends this branch to the fallback, even if the version file
                ' arrived.
                If Not fwdownlOK Then
                    availableFW.Text = ByteArrayToTextString(fwversionDEV)
                    ' Eumajor/Euminor are read after ExtractVersion parses the shown text. They
                    ' are compared with the device's JLogfwversion_major/minor.
                    ExtractVersion(availableFW.Text)

                    If USBconnected Then
                        ' Flash is enabled when the device firmware is older (1.22 against 1.23,
                        ' or 0.99 against 1.0) or when flashedFW shows "-----". flashfwCtr is set
                        ' to 1 only in this branch.
                        If JLogfwversion_major < Eumajor Or (JLogfwversion_major = Eumajor And JLogfwversion_minor < Euminor) Or flashedFW.Text = "-----" Then
                            'we are coming here with an empty array if USB was newly connected
                            Flash.Enabled = True  'enable flash button
                            flashfwCtr = 1
                            ProgressBar1.Enabled = True
                        Else
                            ' When the device has the same or newer firmware, without UAW the
                            ' Flash button is disabled and its colour reset. With UAW it stays
                            ' usable and turns yellow for a reflash.
                            If Not UAW Then
                                Flash.BackColor = SystemColors.Control
                                Flash.Enabled = False
                            Else
                                Flash.Enabled = True
                                Flash.BackColor = Color.Yellow
                                ProgressBar1.Enabled = True
                            End If
                        End If
                    End If

                Else
                    ' When IPontop is set, the check is repeated through check4update2. Otherwise
                    ' the field shows "error".
                    If IPontop Then
                        check4update2()
                    Else
                        availableFW.Text = "error"
                    End If

                End If
                'download of S32.3bin is finally finished
            Else
                ' Uses the same fallback when the image was 1000 bytes or fewer.
                If IPontop Then
                    check4update2()
                Else
                    availableFW.Text = "error"
                End If
            End If

        End If

    End Sub

#End Region

End Class
