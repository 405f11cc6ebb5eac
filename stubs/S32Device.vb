' Stand-in for the S32 itself (USB HID, VID &H574 PID &HBC01), the device behind HIDDLLInterface.
' It holds a setup (124 words), a battery-ID tag and a clock, and answers the host's 64-byte reports
' as the program's code expects them: 'T' clock; 'C','R' and 'B','R' four 'r' blocks then 'D';
' 'C'/'U'/'V'/'Y'/'Z'/'I','W' asks for blocks 1 to 4 with 'w', stores them, then 'D'; 'A' + "03lj"
' header, a 'G' request for each 64-byte chunk, 'D', then it restarts with the flashed version.
' It sends nothing unasked. HIDDLLInterface delivers its replies one at a time to the form.
Public Class S32Device
    Public Const VendorID As Integer = &H574
    Public Const ProductID As Integer = &HBC01
    Public Const Handle As Integer = 32

    Public Shared Cfg(123) As UInteger         ' setup: 0 firmware, 119 hardware/bootloader, 120/121 serial, 123 marker
    Public Shared Bid(123) As UInteger         ' battery-ID tag as 'B','R' reads it
    Public Shared Clock(7) As Byte             ' last 'T'
    Public Shared I2c(3) As UInteger           ' last 'I','W': mode, slave, register, count
    Public Shared Flashed As Byte()            ' image of the last flash
    Public Shared Present As Boolean           ' on the bus
    Friend Shared ReadOnly Out As New Queue(Of Byte())
    Friend Shared PlugAt As Long               ' ms on Watch when it plugs itself in, 0 = not pending
    Friend Shared ReadOnly Watch As Stopwatch = Stopwatch.StartNew()

    Private Enum Modes
        Idle
        Writing
        FlashHeader
        Flashing
    End Enum
    Private Shared mode As Modes
    Private Shared sel As Byte
    Private Shared block As Integer
    Private Shared stage(123) As UInteger
    Private Shared flashLen As Integer, flashAddr As Integer, flashVer As UInteger

    Shared Sub New()
        Factory()
    End Sub

    ' Back to the state it leaves the factory in, unplugged, and HIDDLLInterface to before its first
    ' ConnectToHID, after which the device plugs itself in again (for tests).
    Public Shared Sub Reset()
        Factory()
        HIDDLLInterface.StandInReset()
    End Sub

    Private Shared Sub Factory()
        Present = False
        PlugAt = 0
        Out.Clear()
        mode = Modes.Idle
        sel = 0
        Flashed = Nothing
        Array.Clear(Cfg, 0, 124)
        Cfg(0) = &H219                          ' firmware 2.25
        Cfg(119) = &H506                        ' bootloader 1.5, hardware code 2 = 3.0.5
        Cfg(120) = &H12 : Cfg(121) = &H3456     ' serial R2123456
        Cfg(123) = &HCA91
        Array.Clear(Bid, 0, 124)
        Dim charger() As UInteger = {2200, 1800, 2200, 1000, 1500, 2100, 2000, 2, 3, 12, 24, 5, 17}
        Array.Copy(charger, 0, Bid, 2, charger.Length)
        Dim name As String = "Pack 1"
        Bid(40) = CUInt(name.Length)
        For i As Integer = 0 To name.Length - 1
            Bid(41 + i) = CUInt(AscW(name(i)))
        Next
        Dim obe() As UInteger = {2200, 2, 3, 0, &H272B, 330, 126, 80, &H1805, &H110C, &H1E00, 12, 1800, 90, 2, &HF14}
        Array.Copy(obe, 0, Bid, 57, obe.Length)
        Bid(120) = 1
    End Sub

    ' Plug and Unplug are for tests, called on the program's UI thread (as inside Ui.Run).
    ' Plugs it in (the form hears OnPlugged, then OnChanged).
    Public Shared Sub Plug()
        PlugAt = 0
        Present = True
        HIDDLLInterface.StandInEvent(True)
    End Sub

    ' Pulls it out (the form hears OnUnplugged); whatever it was doing is dropped.
    Public Shared Sub Unplug()
        PlugAt = 0
        Present = False
        Out.Clear()
        mode = Modes.Idle
        HIDDLLInterface.StandInEvent(False)
    End Sub

    ' Plugs itself in once PlugAt has passed.
    Friend Shared Sub Tick()
        If PlugAt > 0 AndAlso Watch.ElapsedMilliseconds >= PlugAt Then Plug()
    End Sub

    ' The next report to the host; after the flash's 'D' it restarts: off the bus, back in 1.5 s.
    Friend Shared Function NextReport() As Byte()
        Dim p As Byte() = Out.Dequeue()
        If p(0) = AscW("D") AndAlso mode = Modes.Flashing Then
            Cfg(0) = flashVer
            Unplug()
            PlugAt = Watch.ElapsedMilliseconds + 1500
        End If
        Return p
    End Function

    ' One report from the host (64 bytes, without the report ID).
    Friend Shared Sub Receive(p As Byte())
        If mode = Modes.FlashHeader Then
            flashLen = (CInt(p(15)) << 24) Or (CInt(p(16)) << 16) Or (CInt(p(17)) << 8) Or p(18)
            If Text.Encoding.ASCII.GetString(p, 0, 4) = "03lj" AndAlso flashLen >= 0 Then
                Dim ver() As String = Text.Encoding.ASCII.GetString(p, 5, 10).Split("."c)
                flashVer = CUInt((CInt(ver(0)) << 8) Or CInt(ver(1)))
                Flashed = New Byte(flashLen - 1) {}
                flashAddr = 0
                mode = Modes.Flashing
                Out.Enqueue(G(0))
            Else
                mode = Modes.Idle   ' no reply: the host has not started its flash (fsize <= 6)
            End If
            Return
        End If
        If mode = Modes.Flashing Then
            Array.Copy(p, 0, Flashed, flashAddr, Math.Min(64, flashLen - flashAddr))
            flashAddr += 64
            Out.Enqueue(If(flashAddr < flashLen, G(flashAddr), Report(AscW("D"))))
            Return
        End If
        Select Case ChrW(p(0))
            Case "T"c
                Array.Copy(p, 1, Clock, 1, 7)
            Case "C"c, "B"c, "U"c, "V"c, "Y"c, "Z"c, "I"c
                sel = p(0)
            Case "R"c
                Out.Clear()
                mode = Modes.Idle
                Dim src As UInteger() = If(sel = AscW("C"), Cfg, If(sel = AscW("B"), Bid, Nothing))
                If src Is Nothing Then Out.Enqueue(Report(AscW("F"))) : Return
                For n As Integer = 1 To 4
                    Dim r As Byte() = Report(AscW("r"), n)
                    For k As Integer = 0 To 30
                        r(2 + 2 * k) = CByte(src((n - 1) * 31 + k) >> 8)
                        r(3 + 2 * k) = CByte(src((n - 1) * 31 + k) And &HFF)
                    Next
                    Out.Enqueue(r)
                Next
                Out.Enqueue(Report(AscW("D")))
            Case "W"c
                Out.Clear()
                If "CUVYZI".Contains(ChrW(sel)) Then
                    mode = Modes.Writing
                    block = 1
                    Out.Enqueue(Report(AscW("w"), 1))
                End If
            Case "w"c
                If mode <> Modes.Writing OrElse p(1) <> block Then Return
                For k As Integer = 0 To 30
                    stage((block - 1) * 31 + k) = (CUInt(p(2 + 2 * k)) << 8) Or p(3 + 2 * k)
                Next
                If block < 4 Then
                    block += 1
                    Out.Enqueue(Report(AscW("w"), block))
                Else
                    Commit()
                    mode = Modes.Idle
                    Out.Enqueue(Report(AscW("D")))
                End If
            Case "A"c
                Out.Clear()
                mode = Modes.FlashHeader
        End Select
    End Sub

    ' Takes the written blocks: the setup keeps its identity words (0, 119-121); a tag keeps its
    ' charger part, a format ('Y'/'Z') dates it by the clock; 'I' only notes the I2C request.
    Private Shared Sub Commit()
        Select Case ChrW(sel)
            Case "C"c
                For k As Integer = 0 To 123
                    If k <> 0 AndAlso (k < 119 OrElse k > 121) Then Cfg(k) = stage(k)
                Next
            Case "I"c
                Array.Copy(stage, 40, I2c, 0, 4)
            Case Else
                For k As Integer = 40 To 72
                    If k < 60 OrElse (k > 60 AndAlso k < 65) OrElse k > 70 Then Bid(k) = stage(k)
                Next
                Bid(120) = Bid(120) Or 1UI
                If sel = AscW("Y") OrElse sel = AscW("Z") Then
                    Bid(60) = 0 : Bid(68) = 0 : Bid(70) = 90
                    Bid(65) = (CUInt(Clock(1)) << 8) Or Clock(2)
                    Bid(66) = (CUInt(Clock(3)) << 8) Or Clock(5)
                    Bid(67) = (CUInt(Clock(6)) << 8) Or Clock(7)
                End If
        End Select
    End Sub

    ' 'G' request for the chunk at addr: bank, page, package (3 digits) and block, as ASCII.
    Private Shared Function G(addr As Integer) As Byte()
        Dim b As Integer = If(addr < 65536, 1, 2 + (addr - 65536) \ 131072)
        Dim off As Integer = addr - If(b = 1, 0, 65536 + (b - 2) * 131072)
        Dim s As String = "G" & ((off Mod 256) \ 64 + 1) & "," & ((off Mod 1024) \ 256 + 1) & "," & (off \ 1024 + 1).ToString("000") & "," & b
        Dim r As Byte() = Report(0)
        Text.Encoding.ASCII.GetBytes(s, 0, s.Length, r, 0)
        Return r
    End Function

    Private Shared Function Report(code As Integer, Optional n As Integer = 0) As Byte()
        Dim r(63) As Byte
        r(0) = CByte(code)
        r(1) = CByte(n)
        Return r
    End Function
End Class
