Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

''' <summary>
''' The instrument through WinUSB: opens the device path that DeviceManagement found, writes
''' commands to the interrupt-OUT pipe and reads replies from the bulk-IN pipe.
''' </summary>
Friend NotInheritable Class WinUsbDevice
    Private Const FILE_ATTRIBUTE_NORMAL As Integer = &H80
    Private Const FILE_FLAG_OVERLAPPED As Integer = &H40000000
    Private Const FILE_SHARE_READ As Integer = 1
    Private Const FILE_SHARE_WRITE As Integer = 2
    Private Const GENERIC_READ As UInteger = &H80000000UI
    Private Const GENERIC_WRITE As UInteger = &H40000000
    Private Const OPEN_EXISTING As Integer = 3
    Private Const PIPE_TRANSFER_TIMEOUT As Integer = 3
    Private Const UsbdPipeTypeBulk As Integer = 2
    Private Const UsbdPipeTypeInterrupt As Integer = 3

    Friend Structure DeviceInfo
        ''' <summary>Nothing until GetDeviceHandle runs; closed, not cleared, by CloseDeviceHandle.</summary>
        Friend deviceHandle As SafeFileHandle
        Friend winUsbHandle As IntPtr
        Friend bulkInPipe As Byte
        Friend interruptOutPipe As Byte
    End Structure

    <StructLayout(LayoutKind.Sequential)> Friend Structure USB_INTERFACE_DESCRIPTOR
        Friend bLength As Byte
        Friend bDescriptorType As Byte
        Friend bInterfaceNumber As Byte
        Friend bAlternateSetting As Byte
        Friend bNumEndpoints As Byte
        Friend bInterfaceClass As Byte
        Friend bInterfaceSubClass As Byte
        Friend bInterfaceProtocol As Byte
        Friend iInterface As Byte
    End Structure

    <StructLayout(LayoutKind.Sequential)> Friend Structure WINUSB_PIPE_INFORMATION
        Friend PipeType As Integer
        Friend PipeId As Byte
        Friend MaximumPacketSize As UShort
        Friend Interval As Byte
    End Structure

    Friend myDevInfo As DeviceInfo

    ' "kernel32" rather than "kernel32.dll": Windows adds the ".dll" itself, while Mono's own
    ' configuration sends every "kernel32.dll" import into Mono itself, which has no CreateFile.
    Public Declare Auto Function CreateFile Lib "kernel32" Alias "CreateFile" (ByVal lpFileName As String, ByVal dwDesiredAccess As UInteger, ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As SafeFileHandle

    Public Declare Function WinUsb_Free Lib "winusb.dll" Alias "WinUsb_Free" (ByVal InterfaceHandle As IntPtr) As Boolean

    Public Declare Function WinUsb_Initialize Lib "winusb.dll" Alias "WinUsb_Initialize" (ByVal DeviceHandle As SafeFileHandle, ByRef InterfaceHandle As IntPtr) As Boolean

    Public Declare Function WinUsb_QueryInterfaceSettings Lib "winusb.dll" Alias "WinUsb_QueryInterfaceSettings" (ByVal InterfaceHandle As IntPtr, ByVal AlternateInterfaceNumber As Byte, ByRef UsbAltInterfaceDescriptor As USB_INTERFACE_DESCRIPTOR) As Boolean

    Public Declare Function WinUsb_QueryPipe Lib "winusb.dll" Alias "WinUsb_QueryPipe" (ByVal InterfaceHandle As IntPtr, ByVal AlternateInterfaceNumber As Byte, ByVal PipeIndex As Byte, ByRef PipeInformation As WINUSB_PIPE_INFORMATION) As Boolean

    Public Declare Function WinUsb_ReadPipe Lib "winusb.dll" Alias "WinUsb_ReadPipe" (ByVal InterfaceHandle As IntPtr, ByVal PipeID As Byte, ByVal Buffer() As Byte, ByVal BufferLength As UInteger, ByRef LengthTransferred As UInteger, ByVal Overlapped As IntPtr) As Boolean

    Public Declare Function WinUsb_SetPipePolicy Lib "winusb.dll" Alias "WinUsb_SetPipePolicy" (ByVal InterfaceHandle As IntPtr, ByVal PipeID As Byte, ByVal PolicyType As Integer, ByVal ValueLength As Integer, ByRef Value As UInteger) As Boolean

    Public Declare Function WinUsb_WritePipe Lib "winusb.dll" Alias "WinUsb_WritePipe" (ByVal InterfaceHandle As IntPtr, ByVal PipeID As Byte, ByVal Buffer() As Byte, ByVal BufferLength As UInteger, ByRef LengthTransferred As UInteger, ByVal Overlapped As IntPtr) As Boolean

    ''' <summary>
    ''' Opens devicePathName for reading and writing, after closing any handle held before.
    ''' Returns False when the device cannot be opened.
    ''' </summary>
    Friend Function GetDeviceHandle(ByVal devicePathName As String) As Boolean
        CloseDeviceHandle()
        myDevInfo.deviceHandle = CreateFile(devicePathName, GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, IntPtr.Zero, OPEN_EXISTING, FILE_ATTRIBUTE_NORMAL Or FILE_FLAG_OVERLAPPED, IntPtr.Zero)
        Return Not myDevInfo.deviceHandle.IsInvalid
    End Function

    ''' <summary>
    ''' Starts WinUSB on the open device handle, finds the bulk-IN and interrupt-OUT pipes of the
    ''' first interface setting and gives them the timeout myPipeTimeout.
    ''' </summary>
    Friend Function InitializeDevice() As Boolean
        Dim ifaceDescriptor As USB_INTERFACE_DESCRIPTOR
        Dim pipeInfo As WINUSB_PIPE_INFORMATION

        If Not WinUsb_Initialize(myDevInfo.deviceHandle, myDevInfo.winUsbHandle) Then Return False
        If Not WinUsb_QueryInterfaceSettings(myDevInfo.winUsbHandle, 0, ifaceDescriptor) Then Return False

        For i As Integer = 0 To ifaceDescriptor.bNumEndpoints - 1
            If WinUsb_QueryPipe(myDevInfo.winUsbHandle, 0, CByte(i), pipeInfo) Then
                ' Bit 7 of the pipe id is set for an IN pipe.
                Dim isIn As Boolean = (pipeInfo.PipeId And &H80) <> 0
                If pipeInfo.PipeType = UsbdPipeTypeBulk AndAlso isIn Then
                    myDevInfo.bulkInPipe = pipeInfo.PipeId
                ElseIf pipeInfo.PipeType = UsbdPipeTypeInterrupt AndAlso Not isIn Then
                    myDevInfo.interruptOutPipe = pipeInfo.PipeId
                End If
            End If
        Next

        SetTimeout(myPipeTimeout)
        Return True
    End Function

    ''' <summary>
    ''' Sets how long, in ms, a transfer on either pipe may take before it fails.
    ''' </summary>
    Friend Sub SetTimeout(ByVal timeout As Integer)
        Dim value As UInteger = CUInt(timeout)
        WinUsb_SetPipePolicy(myDevInfo.winUsbHandle, myDevInfo.bulkInPipe, PIPE_TRANSFER_TIMEOUT, 4, value)
        WinUsb_SetPipePolicy(myDevInfo.winUsbHandle, myDevInfo.interruptOutPipe, PIPE_TRANSFER_TIMEOUT, 4, value)
    End Sub

    Friend Function SendViaInterruptTransfer(ByVal buffer() As Byte, ByVal bytesToWrite As UInteger) As Boolean
        Dim bytesWritten As UInteger
        Return WinUsb_WritePipe(myDevInfo.winUsbHandle, myDevInfo.interruptOutPipe, buffer, bytesToWrite, bytesWritten, IntPtr.Zero)
    End Function

    ''' <summary>
    ''' Reads up to bytesToRead bytes from pipeID into buffer, which must hold that many.
    ''' </summary>
    Friend Sub ReadViaBulkTransfer(ByVal pipeID As Byte, ByVal bytesToRead As UInteger, ByRef buffer() As Byte, ByRef bytesRead As UInteger, ByRef success As Boolean)
        success = WinUsb_ReadPipe(myDevInfo.winUsbHandle, pipeID, buffer, bytesToRead, bytesRead, IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Frees WinUSB and closes the device handle. Safe to call when nothing is open.
    ''' </summary>
    Friend Sub CloseDeviceHandle()
        If myDevInfo.winUsbHandle <> IntPtr.Zero Then
            WinUsb_Free(myDevInfo.winUsbHandle)
            myDevInfo.winUsbHandle = IntPtr.Zero
        End If
        If myDevInfo.deviceHandle IsNot Nothing Then myDevInfo.deviceHandle.Close()
    End Sub
End Class
