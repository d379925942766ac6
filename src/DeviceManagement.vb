Imports System.Runtime.InteropServices

Friend NotInheritable Class DeviceManagement
    Friend Const DBT_DEVICEARRIVAL As Integer = &H8000 ' system detected a new device
    Friend Const DBT_DEVICEREMOVECOMPLETE As Integer = &H8004 ' device is gone
    Friend Const DBT_DEVTYP_DEVICEINTERFACE As Integer = 5 ' device interface class
    Friend Const DBT_DEVNODES_CHANGED As Integer = 7 ' Message indicating that a device was added or removed
    Friend Const DBT_DEVTYP_HANDLE As Integer = 6 ' Handle to an open resource
    Friend Const DEVICE_NOTIFY_ALL_INTERFACE_CLASSES As Integer = 4 ' Notifies about events associated with all interface classes
    Friend Const DEVICE_NOTIFY_SERVICE_HANDLE As Integer = 1
    Friend Const DEVICE_NOTIFY_WINDOW_HANDLE As Integer = 0
    ''' <summary>
    ''' WParam of this message carries DBT_DEVICEARRIVAL or DBT_DEVICEREMOVECOMPLETE, and LParam
    ''' points to a DEV_BROADCAST_HDR.
    ''' </summary>
    Friend Const WM_DEVICECHANGE As Integer = &H219
    Friend Const DIGCF_PRESENT As Integer = 2
    Friend Const DIGCF_DEVICEINTERFACE As Integer = &H10

    ''' <summary>
    ''' Layout passed to RegisterDeviceNotification as a filter. dbcc_name is a single Short because
    ''' the filter carries no name.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Friend Class DEV_BROADCAST_DEVICEINTERFACE
        Friend dbcc_size As Integer
        Friend dbcc_devicetype As Integer
        Friend dbcc_reserved As Integer
        Friend dbcc_classguid As Guid
        Friend dbcc_name As Short
    End Class

    ''' <summary>
    ''' Layout for reading a received interface event, with the name as a fixed array of characters.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> Friend Class DEV_BROADCAST_DEVICEINTERFACE_1
        Friend dbcc_size As Integer
        Friend dbcc_devicetype As Integer
        Friend dbcc_reserved As Integer
        <MarshalAs(UnmanagedType.ByValArray, ArraySubType:=UnmanagedType.U1, SizeConst:=16)> Friend dbcc_classguid() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=255)> Friend dbcc_name() As Char
    End Class

    ''' <summary>
    ''' Common header at the start of every broadcast. It is read first to decide which layout
    ''' follows.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Friend Class DEV_BROADCAST_HDR
        Friend dbch_size As Integer
        Friend dbch_devicetype As Integer
        Friend dbch_reserved As Integer
    End Class


    <StructLayout(LayoutKind.Sequential)> Friend Structure SP_DEVICE_INTERFACE_DATA
        Friend cbSize As Integer
        Friend InterfaceClassGuid As System.Guid
        Friend Flags As Integer
        Friend Reserved As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential)> Friend Structure SP_DEVICE_INTERFACE_DETAIL_DATA
        Friend cbSize As Integer
        Friend DevicePath As String
    End Structure

    <StructLayout(LayoutKind.Sequential)> Friend Structure SP_DEVINFO_DATA
        Friend cbSize As Integer
        Friend ClassGuid As System.Guid
        Friend DevInst As Integer
        Friend Reserved As Integer
    End Structure

    Public Declare Auto Function RegisterDeviceNotification Lib "user32.dll" Alias "RegisterDeviceNotification" (ByVal hRecipient As IntPtr, ByVal NotificationFilter As IntPtr, ByVal Flags As Integer) As IntPtr

    Public Declare Function SetupDiCreateDeviceInfoList Lib "setupapi.dll" Alias "SetupDiCreateDeviceInfoList" (ByRef ClassGuid As System.Guid, ByVal hwndParent As Integer) As Integer

    Public Declare Function SetupDiDestroyDeviceInfoList Lib "setupapi.dll" Alias "SetupDiDestroyDeviceInfoList" (ByVal DeviceInfoSet As IntPtr) As Integer

    Public Declare Function SetupDiEnumDeviceInterfaces Lib "setupapi.dll" Alias "SetupDiEnumDeviceInterfaces" (ByVal DeviceInfoSet As IntPtr, ByVal DeviceInfoData As IntPtr, ByRef InterfaceClassGuid As System.Guid, ByVal MemberIndex As Integer, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA) As Boolean

    Public Declare Auto Function SetupDiGetClassDevs Lib "setupapi.dll" Alias "SetupDiGetClassDevs" (ByRef ClassGuid As System.Guid, ByVal Enumerator As IntPtr, ByVal hwndParent As IntPtr, ByVal Flags As Integer) As IntPtr

    Public Declare Auto Function SetupDiGetDeviceInterfaceDetail Lib "setupapi.dll" Alias "SetupDiGetDeviceInterfaceDetail" (ByVal DeviceInfoSet As IntPtr, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA, ByVal DeviceInterfaceDetailData As IntPtr, ByVal DeviceInterfaceDetailDataSize As Integer, ByRef RequiredSize As Integer, ByVal DeviceInfoData As IntPtr) As Boolean

    Public Declare Function UnregisterDeviceNotification Lib "user32.dll" Alias "UnregisterDeviceNotification" (ByVal Handle As IntPtr) As Boolean

    ''' <summary>
    ''' Returns True only when the message is a device interface event whose name equals
    ''' mydevicePathName, ignoring case. For other device types it returns the default, False.
    ''' </summary>
    Friend Function DeviceNameMatch(ByVal m As Message, ByVal mydevicePathName As String) As Boolean
        Dim deviceNameString As String = ""
        Try
            Dim stringSize As Integer
            Dim devBroadcastDeviceInterface As New DEV_BROADCAST_DEVICEINTERFACE_1
            Dim hdr As New DEV_BROADCAST_HDR

            ' The LParam parameter of Message is a pointer
            ' to a DEV_BROADCAST_HDR structure.

            Marshal.PtrToStructure(m.LParam, hdr)

            ' Obtain the number of characters in dbcc_name by subtracting the 32 bytes
            ' in the strucutre that are not part of dbcc_name and dividing by 2 because there are 2 bytes per character.

            If hdr.dbch_devicetype = DBT_DEVTYP_DEVICEINTERFACE Then

                ' The header ahead of dbcc_name takes 32 bytes and each character takes 2. For
                ' example, a dbch_size of 100 gives (100 - 32) / 2 = 34 characters. The division
                ' yields a Double, so CInt rounds any half to even: 101 also gives 34.
                stringSize = CInt((hdr.dbch_size - 32) / 2)

                ' ReDim takes the upper bound, so the array holds stringSize + 1 elements.
                ReDim devBroadcastDeviceInterface.dbcc_name(stringSize)

                Marshal.PtrToStructure(m.LParam, devBroadcastDeviceInterface)

                ' Only the first stringSize characters form the name, so the extra element from
                ' ReDim is left out.
                deviceNameString = New String(devBroadcastDeviceInterface.dbcc_name, 0, stringSize)

                ' Compare the name of the newly attached or removed device with the name of the device from which you want to receive data.
                ' (Because USB devices can have multiple interfaces, two different devices can have components with the same interface GUID.)
                ' Case does not matter when comparing Unicode strings.

                If String.Compare(deviceNameString, mydevicePathName, True) = 0 Then
                    DeviceNameMatch = True
                Else
                    DeviceNameMatch = False
                End If
            End If

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Walks every present interface of myGuid. Each interface found overwrites devicePathName, so
    ''' it ends as the last one enumerated. Returns True if at least one was found, and leaves
    ''' devicePathName untouched when none is.
    ''' </summary>
    Friend Function FindDeviceFromGuid(ByVal myGuid As System.Guid, ByRef devicePathName As String) As Boolean
        Try

            Dim bytesReturned As Integer
            Dim SPDeviceInterfaceDetailData As IntPtr
            Dim deviceInfoSet As IntPtr
            Dim noMoreInterfaces As Boolean
            Dim success As Boolean
            Dim myDeviceInterfaceData As SP_DEVICE_INTERFACE_DATA

            ' Get basic information about the device.
            ' First call populates the bytesReturned value.

            deviceInfoSet = SetupDiGetClassDevs(myGuid, IntPtr.Zero, IntPtr.Zero, DIGCF_PRESENT Or DIGCF_DEVICEINTERFACE)
            FindDeviceFromGuid = False
            Dim MemberIndex As Integer = 0

            Do

                ' The cbSize element of the MyDeviceInterfaceData structure (DeviceInterfaceData)
                ' must be set to the structure's size in bytes.
                ' The size is 28 bytes on 32-bit systems and 32 bytes on 64-bit systems.
                ' The size is the same before and after Interop.

                myDeviceInterfaceData.cbSize = Marshal.SizeOf(myDeviceInterfaceData)

                'Begin with 0 and increment through the device information until you have enumerated all devices.

                success = SetupDiEnumDeviceInterfaces(deviceInfoSet, IntPtr.Zero, myGuid, MemberIndex, myDeviceInterfaceData)

                ' The first failed enumeration ends the loop. Indexes start at 0 and rise by one
                ' each pass.
                If success = False Then
                    ' No more devices in the device information set.
                    noMoreInterfaces = True

                Else

                    'device is found here

                    SetupDiGetDeviceInterfaceDetail(deviceInfoSet, myDeviceInterfaceData, IntPtr.Zero, 0, bytesReturned, IntPtr.Zero)

                    ' Allocate memory for the FileDetail Structure using the returned buffer size.
                    ' Handle 32 Bit/64Bit
                    SPDeviceInterfaceDetailData = Marshal.AllocHGlobal(bytesReturned)

                    ' Store cbSize in the first bytes of the array.  The number of bytes varies with 32- and 64-bit systems.
                    Dim Setup_Api_Size As Integer = CInt(IIf(IntPtr.Size = 4, 4 + Marshal.SystemDefaultCharSize, 8))
                    ' cbSize holds the size of the fixed part of the detail structure, not
                    ' bytesReturned. With 2-byte characters that is 4 + 2 = 6 on 32-bit and 8 on
                    ' 64-bit.
                    Marshal.WriteInt32(SPDeviceInterfaceDetailData, Setup_Api_Size)

                    'Call the function a second time and supply the pointer to the detailed data block in the deviceDetailData parameter.
                    success = SetupDiGetDeviceInterfaceDetail(deviceInfoSet _
                        , myDeviceInterfaceData _
                        , SPDeviceInterfaceDetailData _
                        , bytesReturned _
                        , bytesReturned _
                        , IntPtr.Zero)

                    ' Skip over cbsize (4 bytes) to get the address of the devicePathName.
                    Dim pDevicePathName As IntPtr = New IntPtr(SPDeviceInterfaceDetailData.ToInt64 + 4)

                    ' Get the String containing the devicePathName.
                    devicePathName = Marshal.PtrToStringAuto(pDevicePathName)

                    ' The buffer is freed only after PtrToStringAuto has copied the path into a
                    ' managed string.
                    Marshal.FreeHGlobal(SPDeviceInterfaceDetailData)
                    FindDeviceFromGuid = True
                End If

                MemberIndex = MemberIndex + 1

            Loop Until noMoreInterfaces

            SetupDiDestroyDeviceInfoList(deviceInfoSet)

            Return FindDeviceFromGuid


        Catch ex As Exception
            Throw
        End Try

    End Function
    ''' <summary>
    ''' Asks Windows to send WM_DEVICECHANGE to formHandle for interfaces of classGuid. Returns
    ''' False when no handle was issued. The handle goes to StopReceivingDeviceNotifications when it
    ''' is no longer wanted.
    ''' </summary>
    Friend Function RegisterForDeviceNotifications(ByVal devicePathName As String, ByVal formHandle As IntPtr, ByVal classGuid As System.Guid, ByRef deviceNotificationHandle As IntPtr) As Boolean
        Try

            Dim devBroadcastDeviceInterface As New DEV_BROADCAST_DEVICEINTERFACE
            Dim devBroadcastDeviceInterfaceBuffer As IntPtr
            Dim size As Integer

            ' A DEV_BROADCAST_DEVICEINTERFACE header holds information about the request.

            size = Marshal.SizeOf(devBroadcastDeviceInterface)
            ' RegisterDeviceNotification reads dbcc_size to learn how many bytes the filter
            ' occupies.
            devBroadcastDeviceInterface.dbcc_size = size
            ' This device type makes the filter select by dbcc_classguid.
            devBroadcastDeviceInterface.dbcc_devicetype = DBT_DEVTYP_DEVICEINTERFACE
            devBroadcastDeviceInterface.dbcc_reserved = 0
            devBroadcastDeviceInterface.dbcc_classguid = classGuid

            ' Allocate memory for the buffer that holds the DEV_BROADCAST_DEVICEINTERFACE structure.

            devBroadcastDeviceInterfaceBuffer = Marshal.AllocHGlobal(size)

            'Copy the DEV_BROADCAST_DEVICEINTERFACE structure to the buffer.

            Marshal.StructureToPtr(devBroadcastDeviceInterface, devBroadcastDeviceInterfaceBuffer, True)

            ' Register for device notifications and get the device-notification handle.
            deviceNotificationHandle = RegisterDeviceNotification(formHandle, devBroadcastDeviceInterfaceBuffer, DEVICE_NOTIFY_WINDOW_HANDLE)

            ' Marshal data from the unmanaged block pointed to by devBroadcastDeviceInterfaceBuffer to the managed object devBroadcastDeviceInterface.

            Marshal.PtrToStructure(devBroadcastDeviceInterfaceBuffer, devBroadcastDeviceInterface)

            ' Free the memory allocated previously by AllocHGlobal.

            Marshal.FreeHGlobal(devBroadcastDeviceInterfaceBuffer)

            If deviceNotificationHandle = IntPtr.Zero Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Takes a handle from RegisterForDeviceNotifications. The Boolean result of
    ''' UnregisterDeviceNotification is discarded.
    ''' </summary>
    Friend Sub StopReceivingDeviceNotifications(ByVal deviceNotificationHandle As IntPtr)

        Try

            ' Stop receiving notifications.

            UnregisterDeviceNotification(deviceNotificationHandle)

        Catch ex As Exception
            Throw
        End Try

    End Sub

End Class
