' Stand-in for the Windows HID DLL wrapper module HIDDLLInterface: the members the program calls,
' under the same names and signatures, over the stand-in S32 (stubs/S32Device.vb) instead of USB.
' As the DLL's window messages did, plug, unplug and each incoming report reach the form on the UI
' thread: a WinForms timer made by ConnectToHID calls frmUSB.OnPlugged then OnChanged, OnUnplugged
' and OnRead, one call at a time, never from inside another. A report goes to the form only after
' hidSetReadNotify(h, True), and only once the form has taken the last one from its single receive
' buffer (USBrec False again); one per Timer1 tick for a read or write, at once while flashing.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Threading

Public Module HIDDLLInterface
    Private form As frmUSB
    Private connected As Boolean
    Private everConnected As Boolean
    Private readNotify As Boolean
    Private busy As Boolean
    Private report As Byte()
    Private pump As Windows.Forms.Timer
    Private pumpThread As Thread
    Private ReadOnly events As New Queue(Of Boolean)   ' True = plugged, False = unplugged
    Private ReadOnly usbRec As FieldInfo = GetType(frmUSB).GetField("USBrec", BindingFlags.Instance Or BindingFlags.NonPublic)

    Public Function ConnectToHID(ByRef targetForm As Form) As Boolean
        form = DirectCast(targetForm, frmUSB)
        connected = True
        If pump Is Nothing OrElse pumpThread IsNot Thread.CurrentThread Then
            pump = New Windows.Forms.Timer With {.Interval = 20}
            pumpThread = Thread.CurrentThread
            AddHandler pump.Tick, AddressOf PumpTick
            pump.Start()
        End If
        ' A device already on the bus is reported at once; the first time it is plugged in 2 s later.
        If S32Device.Present Then
            events.Enqueue(True)
        ElseIf Not everConnected Then
            S32Device.PlugAt = S32Device.Watch.ElapsedMilliseconds + 2000
        End If
        everConnected = True
        Return True
    End Function

    Public Function DisconnectFromHID() As Boolean
        connected = False
        readNotify = False
        events.Clear()
        Return True
    End Function

    Public Function hidGetHandle(ByVal pVendorID As Integer, ByVal pProductID As Integer) As Integer
        If S32Device.Present AndAlso pVendorID = S32Device.VendorID AndAlso pProductID = S32Device.ProductID Then Return S32Device.Handle
        Return 0
    End Function

    Public Function hidGetVendorID(ByVal pHandle As Integer) As Integer
        Return If(pHandle = S32Device.Handle, S32Device.VendorID, 0)
    End Function

    Public Function hidGetProductID(ByVal pHandle As Integer) As Integer
        Return If(pHandle = S32Device.Handle, S32Device.ProductID, 0)
    End Function

    Public Sub hidSetReadNotify(ByVal pHandle As Integer, ByVal pValue As Boolean)
        If pHandle = S32Device.Handle Then readNotify = pValue
    End Sub

    ' Writes the waiting report into pData and the 64 bytes after it: report ID 0, then the data.
    Public Function hidRead(ByVal pHandle As Integer, ByRef pData As Byte) As Boolean
        If pHandle <> S32Device.Handle OrElse report Is Nothing Then Return False
        pData = 0
        For i As Integer = 0 To 63
            SetB(Unsafe.Add(pData, i + 1), report(i))
        Next
        report = Nothing
        Return True
    End Function

    ' Hands pData's 64 data bytes (after the report ID) to the device; False when it is not there.
    Public Function hidWriteEx(ByVal pVendorID As Integer, ByVal pProductID As Integer, ByRef pData As Byte) As Boolean
        If hidGetHandle(pVendorID, pProductID) = 0 Then Return False
        Dim p(63) As Byte
        For i As Integer = 0 To 63
            p(i) = Unsafe.Add(pData, i + 1)
        Next
        S32Device.Receive(p)
        Return True
    End Function

    Private Sub SetB(ByRef t As Byte, v As Byte)
        t = v
    End Sub

    ' The device was plugged in (True) or pulled out (False).
    Friend Sub StandInEvent(plugged As Boolean)
        If Not plugged Then readNotify = False
        If connected Then events.Enqueue(plugged)
    End Sub

    ' Back to before the first ConnectToHID (for tests; S32Device.Reset calls it).
    Friend Sub StandInReset()
        If pump IsNot Nothing AndAlso pumpThread Is Thread.CurrentThread Then pump.Dispose()
        pump = Nothing
        form = Nothing
        connected = False
        everConnected = False
        readNotify = False
        report = Nothing
        events.Clear()
    End Sub

    Private Sub PumpTick(sender As Object, e As EventArgs)
        If sender IsNot pump Then DirectCast(sender, Windows.Forms.Timer).Stop() : Return
        If busy Then Return
        busy = True
        Try
            S32Device.Tick()
            Do While connected AndAlso events.Count > 0
                If events.Dequeue() Then
                    form.OnPlugged(S32Device.Handle)
                    form.OnChanged()
                Else
                    form.OnUnplugged(S32Device.Handle)
                End If
            Loop
            Dim n As Integer = 0
            Do While connected AndAlso readNotify AndAlso S32Device.Present AndAlso S32Device.Out.Count > 0 AndAlso n < 64 AndAlso Not CBool(usbRec.GetValue(form))
                report = S32Device.NextReport()
                form.OnRead(S32Device.Handle)
                n += 1
            Loop
        Finally
            busy = False
        End Try
    End Sub
End Module
