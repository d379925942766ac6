''' <summary>
''' Tests the USB path end to end: the first finds the instrument by its interface GUID, opens it,
''' sends a 32-byte frame by interrupt transfer and checks the 6-byte bulk reply; the second sets
''' MODEL3800_NO_DEVICE and expects the lookup to fail.
''' </summary>
Public Class UsbTests
    Private Shared ReadOnly InstrumentGuid As New Guid("{9413553c-6004-4109-beab-5823e07ab7ad}")

    <Fact>
    Public Sub TheInstrumentIsFoundOpenedAndAnswersAGetByte()
        Device.Reset()
        Dim path As String = ""
        Assert.True(New DeviceManagement().FindDeviceFromGuid(InstrumentGuid, path))
        Dim usb As New WinUsbDevice()
        Assert.True(usb.GetDeviceHandle(path))
        usb.InitializeDevice()
        Try
            ' D0 "C5" 00: get byte C5 (197), the interface mode.
            Dim frame(31) As Byte
            ' ASCII encoding turns the non-ASCII character D0 into "?", so byte 0 is set
            ' explicitly next; the rest of the frame stays zero.
            Text.Encoding.ASCII.GetBytes(ChrW(&HD0) & "C5").CopyTo(frame, 0)
            frame(0) = &HD0
            Assert.True(usb.SendViaInterruptTransfer(frame, 32UI))
            Dim reply(5) As Byte, length As UInteger, success As Boolean
            usb.ReadViaBulkTransfer(usb.myDevInfo.bulkInPipe, 6UI, reply, length, success)
            Assert.True(success)
            ' The expected reply is E0 followed by ASCII "C501".
            Assert.Equal(&HE0, CInt(reply(0)))
            Assert.Equal("C501", Text.Encoding.ASCII.GetString(reply, 1, 4))
        Finally
            usb.CloseDeviceHandle()
        End Try
    End Sub

    <Fact>
    Public Sub WithNoDeviceAttachedNothingIsFound()
        Environment.SetEnvironmentVariable("MODEL3800_NO_DEVICE", "1")
        Try
            Assert.False(New DeviceManagement().FindDeviceFromGuid(InstrumentGuid, ""))
        Finally
            ' Cleared so later tests, which run one at a time, find the device again.
            Environment.SetEnvironmentVariable("MODEL3800_NO_DEVICE", Nothing)
        End Try
    End Sub
End Class
