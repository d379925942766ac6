''' <summary>
''' The instrument as a test sees it: its memory read and set over a connection of the test's own,
''' beside the program's.
''' </summary>
Friend Module Device
    ''' <summary>
    ''' This is the test's own USB connection. It is opened on the first call to Ask and then reused
    ''' by every later call.
    ''' </summary>
    Private usb As WinUsbDevice

    ''' <summary>
    ''' Ask sends the frame as one 32-byte interrupt transfer, then reads exactly length bytes by
    ''' bulk transfer. Any failure fails the test instead of returning a short reply.
    ''' </summary>
    Private Function Ask(ByVal frame() As Byte, ByVal length As UInteger) As Byte()
        If usb Is Nothing Then
            Dim path As String = ""
            Assert.True(New DeviceManagement().FindDeviceFromGuid(New Guid("{9413553c-6004-4109-beab-5823e07ab7ad}"), path))
            usb = New WinUsbDevice()
            usb.GetDeviceHandle(path)
            usb.InitializeDevice()
        End If
        ' ReDim Preserve pads the frame with zero bytes up to 32.
        ReDim Preserve frame(31)
        Assert.True(usb.SendViaInterruptTransfer(frame, 32UI))
        Dim reply(CInt(length) - 1) As Byte, got As UInteger, success As Boolean
        usb.ReadViaBulkTransfer(usb.myDevInfo.bulkInPipe, length, reply, got, success)
        Assert.True(success)
        Return reply
    End Function

    Private Function Frame(ByVal code As Byte, ByVal pos As Integer, Optional ByVal value As String = "") As Byte()
        ' For example, Frame(&HD0, 17) encodes " 11" and then overwrites the leading space with
        ' the code, giving D0 31 31.
        Dim f() As Byte = Text.Encoding.ASCII.GetBytes(" " & pos.ToString("X2") & value)
        f(0) = code
        Return f
    End Function

    Friend Function GetByte(ByVal pos As Integer) As Integer
        ' The reply is 6 bytes long, and its two hex digits start at offset 3. E0 31 31 30 39
        ' reads as "09", which is 9.
        Return Convert.ToInt32(Text.Encoding.ASCII.GetString(Ask(Frame(&HD0, pos), 6), 3, 2), 16)
    End Function

    Friend Function GetWord(ByVal pos As Integer) As Integer
        Return Convert.ToInt32(Text.Encoding.ASCII.GetString(Ask(Frame(&HD1, pos), 8), 3, 4), 16)
    End Function

    Friend Function GetString(ByVal pos As Integer) As String
        ' The 21 characters after the three-byte head are read, and the zero padding is trimmed
        ' from the end.
        Return Text.Encoding.ASCII.GetString(Ask(Frame(&HD2, pos), 24), 3, 21).TrimEnd(ChrW(0))
    End Function

    Friend Sub SetByte(ByVal pos As Integer, ByVal value As Integer)
        Ask(Frame(&HD5, pos, value.ToString("X2")), 6)
    End Sub

    Friend Sub SetWord(ByVal pos As Integer, ByVal value As Integer)
        Ask(Frame(&HD6, pos, value.ToString("X4")), 8)
    End Sub

    ''' <summary>The instrument's memory as when it is switched on; its flash slots stay.</summary>
    Friend Sub Reset()
        For pos = 0 To 199
            ' Byte 197 is the only one set to 1. The other tests show that a 0 there means the
            ' instrument no longer talks to the computer.
            SetByte(pos, If(pos = 197, 1, 0))
        Next
        For pos = 0 To 39
            SetWord(pos, 32768)
        Next
        For pos = 100 To 189
            SetString(pos, "")
        Next
    End Sub

    Friend Sub SetString(ByVal pos As Integer, ByVal value As String)
        ' The reply length grows with the string: a 4-character value expects 9 bytes.
        Ask(Frame(&HD7, pos, value), CUInt(value.Length + 5))
    End Sub
End Module
