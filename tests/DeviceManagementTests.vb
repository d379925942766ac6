Imports System.Runtime.InteropServices

Public Class DeviceManagementTests
    ''' <summary>
    ''' The GUID in this path is the same one Device uses to find the instrument.
    ''' </summary>
    Private Const Path As String = "\\?\usb#vid_1234&pid_3800#1#{9413553c-6004-4109-beab-5823e07ab7ad}"

    ''' <summary>
    ''' A device-change broadcast as Windows hands it in LParam: the header, the class GUID, then
    ''' the name in the platform's default characters.
    ''' </summary>
    Friend Shared Function Broadcast(ByVal deviceType As Integer, ByVal name As String) As Message
        ' The whole block is zeroed so that the copied name always ends in zero characters.
        Dim p = Marshal.AllocHGlobal(1024)
        For i = 0 To 1023
            Marshal.WriteByte(p, i, 0)
        Next
        ' The size field counts the header and GUID as 32 bytes, plus two bytes for each
        ' character.
        Marshal.WriteInt32(p, 0, 32 + 2 * name.Length)
        Marshal.WriteInt32(p, 4, deviceType)
        Dim chars = If(Marshal.SystemDefaultCharSize = 1, Text.Encoding.ASCII.GetBytes(name), Text.Encoding.Unicode.GetBytes(name))
        ' Offset 28 follows three 4-byte header fields and the 16-byte class GUID.
        Marshal.Copy(chars, 0, p + 28, chars.Length)
        Return Message.Create(IntPtr.Zero, DeviceManagement.WM_DEVICECHANGE, New IntPtr(DeviceManagement.DBT_DEVICEARRIVAL), p)
    End Function

    <Fact>
    Public Sub DeviceNameMatchComparesTheInterfaceNameIgnoringCase()
        Dim dm As New DeviceManagement()
        ' Matching ignores case, a different product number does not match, and a handle broadcast
        ' does not match even when the name is right.
        Assert.True(dm.DeviceNameMatch(Broadcast(DeviceManagement.DBT_DEVTYP_DEVICEINTERFACE, Path.ToUpper()), Path))
        Assert.False(dm.DeviceNameMatch(Broadcast(DeviceManagement.DBT_DEVTYP_DEVICEINTERFACE, Path.Replace("3800", "3801")), Path))
        Assert.False(dm.DeviceNameMatch(Broadcast(DeviceManagement.DBT_DEVTYP_HANDLE, Path), Path))
    End Sub
End Class
