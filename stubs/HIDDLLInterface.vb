' Stand-in for the Windows HID DLL wrapper module HIDDLLInterface (skeleton, to be completed).
Public Module HIDDLLInterface
    Public Function ConnectToHID(ByRef targetForm As Form) As Boolean
        Return False
    End Function
    Public Function DisconnectFromHID() As Boolean
        Return True
    End Function
    Public Function hidGetHandle(ByVal pVendorID As Integer, ByVal pProductID As Integer) As Integer
        Return 0
    End Function
    Public Function hidGetVendorID(ByVal pHandle As Integer) As Integer
        Return 0
    End Function
    Public Function hidGetProductID(ByVal pHandle As Integer) As Integer
        Return 0
    End Function
    Public Sub hidSetReadNotify(ByVal pHandle As Integer, ByVal pValue As Boolean)
    End Sub
    Public Function hidRead(ByVal pHandle As Integer, ByRef pData As Byte) As Boolean
        Return False
    End Function
    Public Function hidWriteEx(ByVal pVendorID As Integer, ByVal pProductID As Integer, ByRef pData As Byte) As Boolean
        Return False
    End Function
End Module
