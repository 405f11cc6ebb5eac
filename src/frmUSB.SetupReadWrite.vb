' Moves the 124-word configuration to and from a USB device and a config file. For a read,
' evalreadconf decodes one received packet into confblock or transblock and puts a status in the
' shared fertsch field: 0 means nothing to finish yet, 1 done, 2 fail or unknown reply, 3 bad
' block number. evalreadconffertsch then acts on that status and sets fertsch back to 0. Writes
' work the same way through evalwriteconf and evalwriteconffertsch, so each evaluator must run
' before its handler. ReadConfigfile and WriteConfigfile turn confblock into a 248-byte big-endian
' file and back.
Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form


    Private Sub evalreadconf(ByVal bidread As Boolean)
        Dim ctr As Integer

        ' Starts at 0 so that when no packet has arrived, or a data block was stored, the handler
        ' sees nothing to finish and the exchange goes on.
        fertsch = 0
        ' USBrec is cleared here so the same received packet is never decoded twice.
        If USBrec Then
            USBrec = False
            ' The first byte is an ASCII reply code: 68 is "D" (finished), 70 is "F" (fail) and
            ' 114 is "r" (data block).
            If RxBuffer(0) = 68 Then
                Dim cmd As String = "D" 'debug
                fertsch = 1
            ElseIf RxBuffer(0) = 70 Then
                Dim cmd As String = "F" 'fail
                fertsch = 2
            ElseIf RxBuffer(0) = 114 Then
                ' Only blocks 1 to 4 are accepted, each holding 31 words, which gives 124 words
                ' (indices 0 to &H7B). Any other block number sets status 3.
                If (RxBuffer(1) > 0) And RxBuffer(1) < 5 Then
                    Dim cmd As String = "r" + Chr(48 + RxBuffer(1))
                    ' Bytes 2 to 63 hold 31 big-endian words. The target index is (ctr/2 - 1) +
                    ' (block - 1)*31. For example, block 2 with ctr=10 writes index 4+31=35 from
                    ' RxBuffer(10)*256+RxBuffer(11). ctr is always even, so the / division is
                    ' exact.
                    For ctr = 2 To 62 Step 2
                        ' bidread selects the target: transblock for a BID read, confblock for a
                        ' normal configuration read.
                        If Not bidread Then
                            confblock(((ctr / 2) - 1) + (RxBuffer(1) - 1) * 31) = RxBuffer(ctr) * 256
                            confblock(((ctr / 2) - 1) + (RxBuffer(1) - 1) * 31) += RxBuffer(ctr + 1)
                        Else
                            transblock(((ctr / 2) - 1) + (RxBuffer(1) - 1) * 31) = RxBuffer(ctr) * 256
                            transblock(((ctr / 2) - 1) + (RxBuffer(1) - 1) * 31) += RxBuffer(ctr + 1)
                        End If
                    Next

                Else
                    fertsch = 3
                End If
            Else
                fertsch = 2
            End If
        Else
            'retry!
        End If
    End Sub

    Private Sub evalreadconffertsch(ByVal bidread As Boolean)
        'handle ack
        If fertsch = 2 Then 'NACK
            readconfrunning = False
            If isBID Then
                isBID = False
            End If

        End If

        If fertsch = 3 Then 'wrong packet?..
            readconfrunning = False
            If isBID Then
                isBID = False
            End If
            'GO ON TO NEXT EVALUATION IF ACK
        End If

        ' The device reported it had finished. A BID read goes to evalBID. A config read is
        ' applied through GetConfig, and then the setup panels are shown.
        If fertsch = 1 Then 'ACK
            readconfrunning = False
            If bidread Then
                evalBID()
            End If
            If isBID Then
                isBID = False
            End If
            If Not bidread Then
                GetConfig()
                ' The PT1000 reload is only requested if one is not already pending, so DoReload
                ' is set once per reload.
                If usePT1000 Then
                    If Not doReloadPT Then
                        doReloadPT = True
                        DoReload = 1
                    End If
                End If
                GroupESC.Visible = True
                GBs32.Visible = True
                GBlogging.Visible = True
                GBtelemetry.Visible = True

                If TELtype = 2 Then 'JETI
                    JETIinfo.Visible = True
                End If
                ' An ESCtype of 0 means no ESC, so the ESC info is hidden in that case.
                If Not ESCtype = 0 Then 'not NULL
                    ESCinfo.Visible = True
                Else
                    ESCinfo.Visible = False
                End If
                ExtraHint.Visible = True
                GBdisplaybox.Visible = True

                ' When NAZA is on, ESCtype 11 swaps the normal sensor box for the NAZA sensor box.
                ' In that case AlarmLinesBox is not changed.
                If useNAZA Then
                    If Not (ESCtype = 11) Then
                        GBsensors.Visible = True
                        Bv4Abutton.Visible = True
                        Bv4HelpButton.Visible = True
                        nazaGBsensors.Visible = False
                        AlarmLinesBox.Visible = True
                    Else
                        GBsensors.Visible = False
                        Bv4Abutton.Visible = True
                        Bv4HelpButton.Visible = True
                        nazaGBsensors.Visible = True
                    End If
                Else
                    GBsensors.Visible = True
                    Bv4Abutton.Visible = True
                    Bv4HelpButton.Visible = True
                    AlarmLinesBox.Visible = True
                End If

                GBalarms.Visible = True
                GButilization.Visible = True
                GBusage.Visible = True

                GBsetup.Visible = True

            End If

        End If

        ' This is the timeout. When no final status has come and timectr is past 1000, the read is
        ' stopped and marked as failed (2), so the reset block below still runs.
        If (fertsch = 0) And (timectr > 1000) Then
            readconfrunning = False
            If isBID Then
                isBID = False
            End If
            If CONFrunning Then
                CONFrunning = False
            End If
            timectr = 0
            fertsch = 2
        End If

        'reset!
        If Not fertsch = 0 Then
            If Not bidread Then
                If Not ZEROconfig Then
                    ReadButton.Enabled = True
                End If

                ' Save only becomes available again if it was enabled before the read started.
                If savewasenabled Then
                    If Not ZEROconfig Then
                        SaveButton.Enabled = True
                    End If
                Else
                    SaveButton.Enabled = False
                End If
            End If
            fertsch = 0
            readconfrunning = False
            If isBID Then
                isBID = False
            End If
            If CONFrunning Then
                CONFrunning = False
            End If
        End If

    End Sub


    Private Sub evalwriteconf(ByVal bidwrite As Boolean)
        Dim ctr As Integer

        ' The same status codes as evalreadconf are used. The device sends "w" (119) to ask for a
        ' block, and the host answers each request, so the device drives the order of blocks.
        fertsch = 0
        If USBrec Then
            USBrec = False
            If RxBuffer(0) = 68 Then
                Dim cmd As String = "D" 'debug
                fertsch = 1
            ElseIf RxBuffer(0) = 70 Then
                Dim cmd As String = "F" 'fail
                MsgBox("shit!")
                fertsch = 2
            ElseIf RxBuffer(0) = 119 Then
                ' A block request outside 1 to 4 sets status 3 and nothing is sent.
                If (RxBuffer(1) > 0) And RxBuffer(1) < 5 Then
                    Dim cmd As String = "w" + Chr(48 + RxBuffer(1))
                    ' The reply echoes "w" (&H77) and the block number. It then carries that
                    ' block's 31 words, high byte first, taken from the same indices evalreadconf
                    ' fills.
                    TxBuffer(0) = &H77
                    TxBuffer(1) = RxBuffer(1)
                    ' An I2C test sends transblock even when bidwrite is False.
                    If Not bidwrite And Not I2Ctest Then
                        For ctr = 2 To 62 Step 2
                            TxBuffer(ctr) = confblock(((ctr / 2) - 1) + (RxBuffer(1) - 1) * 31) >> 8
                            TxBuffer(ctr + 1) = confblock(((ctr / 2) - 1) + (RxBuffer(1) - 1) * 31) And &HFF
                        Next
                    Else
                        For ctr = 2 To 62 Step 2
                            TxBuffer(ctr) = transblock(((ctr / 2) - 1) + (RxBuffer(1) - 1) * 31) >> 8
                            TxBuffer(ctr + 1) = transblock(((ctr / 2) - 1) + (RxBuffer(1) - 1) * 31) And &HFF
                        Next
                    End If

                    Send()

                Else
                    fertsch = 3
                End If
            Else
                fertsch = 2
            End If
        Else
            'retry!
        End If
    End Sub

    ''' <summary>
    ''' This acts on the status from evalwriteconf. On "D" it finalises the write, and on fail, bad
    ''' block or timeout it clears the busy flags.
    ''' </summary>
    Private Sub evalwriteconffertsch(ByVal bidwrite As Boolean)
        'handle ack 
        If fertsch = 2 Then 'NACK
            writeconfrunning = False
            If CONFrunning Then
                CONFrunning = False
            End If
            If bidwrite Then
                isBID = False
            End If
        End If

        If fertsch = 3 Then 'wrong packet?..
            writeconfrunning = False
            If CONFrunning Then
                CONFrunning = False
            End If
            If bidwrite Then
                isBID = False
            End If
            'ABBRECHEN!
        End If

        If fertsch = 1 Then 'ACK
            ' This records which FUT10 state was in force when the pending change was written,
            ' then clears the pending flag.
            If FUT10prechanged Then
                If FUT10 Then
                    FUT10prechangedWasFUT10 = True
                Else
                    FUT10prechangedWasFUT10 = False
                End If
                FUT10prechanged = False
            End If

            'SBUS man
            If SBUSman Then
                For ctr As Integer = 0 To 9
                    SBreg_myslotS(ctr) = SBreg_myslot(ctr)
                    SBreg_regS(ctr) = SBreg_reg(ctr)
                Next
                SBUSmanAssign.PerformClick()
            End If


            writeconfrunning = False
            If CONFrunning Then
                CONFrunning = False
            End If
            ' The I2C test branch sits inside the not-muted check, so when muted, a finished I2C
            ' test neither clears I2Ctest nor restarts the loop.
            If Not muted Then
                If Not I2Ctest Then
                    My.Computer.Audio.Play(My.Resources.t3_programmed, AudioPlayMode.Background)
                Else
                    I2Ctest = False
                    If USBconnected Then

                        ' In loop mode, the beep sounds once every 11 completed writes. BeepCtr is
                        ' reset to 10 after a beep and counts down to 0 before the next beep.
                        If I2Cloop Then
                            If BeepCtr = 0 Then
                                BeepCtr = 10
                                Beep()
                            Else
                                BeepCtr -= 1
                            End If

                            ' The I2C parameters are reloaded into words 40 to 43 of transSblock.
                            ' BIDw(63) is then called with the request flags set, which starts the
                            ' next test write straight away.
                            transSblock(40) = i2cMode
                            transSblock(41) = i2cslaveaddr
                            transSblock(42) = i2cregaddr
                            transSblock(43) = i2cnumberofbytes
                            I2Ctest = True
                            WRITEbidREQUEST = True
                            BIDw(63)

                        Else
                            Beep()
                            i2cGo.BackColor = diagbackcolor
                        End If

                    End If
                End If
            End If


            If Not bidwrite Then
                If Not ZEROconfig Then
                    ReadButton.Enabled = True
                    SaveButton.Enabled = True
                End If
            End If

            If bidwrite Then
                isBID = False
            End If

        End If

        ' This is the timeout. When no final status has come and timectr is past 1000, the write
        ' is marked as failed (2) so the reset below runs.
        If fertsch = 0 And timectr > 1000 Then
            writeconfrunning = False
            If CONFrunning Then
                CONFrunning = False
            End If
            timectr = 0
            fertsch = 2
            If bidwrite Then
                isBID = False
            End If
        End If
        If Not fertsch = 0 Then
            If Not bidwrite Then
                ' The buttons are only re-enabled while a device is still connected.
                If devconn Then
                    If Not ZEROconfig Then
                        ReadButton.Enabled = True
                        SaveButton.Enabled = True
                    End If
                End If
            End If
            fertsch = 0
            writeconfrunning = False
            If CONFrunning Then
                CONFrunning = False
            End If
            If bidwrite Then
                isBID = False
            End If
        End If
    End Sub

    Private Sub ReadConfigfile()
        Dim ctr As Integer
        Dim filame As String

        ' ZERO() is only called after the user confirms the dialog, so cancelling keeps the
        ' current configuration.
        ZEROconfig = False
        cfile.Filter = "S32 config file [<SD>:\]S32c.pdf|S32c.pdf|Config files|*.pdf"
        If Not cfile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            ZERO()
            filame = cfile.FileName

            Try

                Using cfile1 As System.IO.FileStream = New System.IO.FileStream(filame, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    fsize = cfile1.Length
                    ' At most conffile.Length bytes are read, so a longer file cannot overflow the
                    ' buffer. Its real length is still kept in fsize for the size check.
                    cfile1.Read(conffile, 0, Math.Min(fsize, conffile.Length))
                    cfile1.Close()
                End Using

            Catch ex As Exception
                ' filehandling error..
                MsgBox(filame + " read error!")
                Exit Sub

            End Try

            ' Only a file of exactly &HF8 (248) bytes is accepted. That is 124 words of 2 bytes,
            ' for indices 0 to &H7B.
            If fsize = &HF8 Then
                conffileloaded = True
                loadedfromSD = True
                ' Each word is rebuilt high byte first. For example, bytes 3 and 5 give
                ' 3*256+5=773.
                For ctr = 0 To &H7B
                    confblock(ctr) = conffile(2 * ctr) * 256
                    confblock(ctr) += conffile(2 * ctr + 1)
                Next
                GetConfig()
                Try

                    ' The file is read and decoded a second time, and GetConfig runs again on the
                    ' result.
                    Using cfile2 As System.IO.FileStream = New System.IO.FileStream(filame, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        fsize = cfile2.Length
                        cfile2.Read(conffile, 0, fsize)
                        cfile2.Close()
                    End Using
                Catch ex As Exception
                    ' filehandling error..
                    MsgBox(filame + " read error!")

                End Try

                For ctr = 0 To &H7B
                    confblock(ctr) = conffile(2 * ctr) * 256
                    confblock(ctr) += conffile(2 * ctr + 1)
                Next
                GetConfig()

            Else
                MsgBox(filame + ": Wrong file size!")
                ' wrong file size
            End If
        End If
    End Sub
    Private Sub WriteConfigfile()
        Dim ctr As Integer
        Dim filame As String

        ' Before encoding, the last word is set to the constant &HCA91. Word 12 holds ESCtype in
        ' the high byte and TELtype in the low byte, so ESCtype 11 with TELtype 2 gives
        ' 11*256+2=2818.
        confblock(&H7B) = &HCA91
        confblock(12) = ((ESCtype And 255) * 256) + (TELtype And 255)

        ' The words are split high byte first into conffile, which is the same layout
        ' ReadConfigfile decodes.
        For ctr = 0 To &H7B
            conffile(2 * ctr) = confblock(ctr) >> 8
            conffile(2 * ctr + 1) = confblock(ctr) And &HFF
        Next

        wfile.Filter = "S32 config file [<SD>:\]S32c.pdf|S32c.pdf|Config files|*.pdf"

        If Not wfile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            filame = wfile.FileName

            Try

                ' FileMode.Create overwrites an existing file. Exactly &HF8 bytes are written, so
                ' the result passes the size check in ReadConfigfile.
                Using cfile1 As System.IO.FileStream = New System.IO.FileStream(filame, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    cfile1.Write(conffile, 0, &HF8)
                    cfile1.Close()
                End Using
            Catch ex As Exception
                ' filehandling error..
                MsgBox(filame + " write error!")

            End Try

        End If

    End Sub

End Class
