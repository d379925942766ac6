Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Media


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Private Methods"

#Region "USB Device Change and Properties"

    ''' <summary>
    ''' Every message still reaches MyBase.WndProc after device-change handling. Exceptions are
    ''' shown here rather than allowed to escape the message loop.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The OS sends WM_DEVICECHANGE messages to notify apps of hardware changes.
        ' Overrides WndProc to handle device change messages.
        Try
            If m.Msg = DeviceManagement.WM_DEVICECHANGE Then

                OnDeviceChange(m)
            End If
            ' Let the base form process the message.
            MyBase.WndProc(m)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Friend Sub OnDeviceChange(ByVal m As Message)
        ' Called when WndProc receives WM_DEVICECHANGE messages.
        Try
            ' The WParam value identifies what is occurring.
            ' The LParam value points to a DBT_DEV_BROADCAST_HDR structure

            '
            'A device has been attached
            '

            If (m.WParam.ToInt32() = DeviceManagement.DBT_DEVICEARRIVAL) Then
                ' DeviceNameMatch against myDevicePathName filters out notifications for other USB
                ' devices, so only this instrument changes the state.
                If (myDeviceManagement.DeviceNameMatch(m, myDevicePathName)) Then
                    AccessForm("Find", "USB device attached." & vbNewLine)
                    myDeviceDetected = True
                End If
                '
                'A device has been removed
                '
            ElseIf (m.WParam.ToInt32() = DeviceManagement.DBT_DEVICEREMOVECOMPLETE) Then
                If (myDeviceManagement.DeviceNameMatch(m, myDevicePathName)) Then
                    ' On removal of this instrument, the status label and Enable/Disable buttons
                    ' are reset so nothing can be sent to a missing device.
                    AccessForm("Red", "USB device removed." & vbNewLine)
                    myDeviceDetected = False
                    statUSB.ForeColor = System.Drawing.Color.DarkRed
                    statUSB.Text = "No Connection"
                    Enable.Enabled = False
                    Disable.Enabled = False
                End If

            ElseIf (m.WParam.ToInt32() = DeviceManagement.DBT_DEVNODES_CHANGED And myUSB.myDevInfo.deviceHandle Is Nothing) Then
                ' Traps this condition to keep from looping when the device handle is not set.
                Connected = Find3800()
                ' wParam 7 is DBT_DEVNODES_CHANGED. A search only runs while deviceHandle is
                ' Nothing, so a connected instrument is not searched for again.
                If Connected Then
                    Enable.Enabled = True
                    Disable.Enabled = True
                    ' endLoad is cleared before GetAllData runs, so the settings read from the
                    ' newly found instrument are loaded.
                    wait(50)
                    endLoad = False
                    GetAllData()
                End If
            End If

        Catch ex As Exception
            ' Rethrown so the WndProc handler reports it in a message box.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns True if the USB device handle is closed.
    ''' </summary>

    Friend Function UsbIsClosed() As Boolean

        ' Requires deviceHandle to be set, because IsClosed is read on it directly.
        If (myUSB.myDevInfo.deviceHandle.IsClosed = False) Then
            Return False

        Else
            'normally, the device is closed when program begins.
            'maybe because a connection hasn't been made yet.
            myDeviceDetected = False
            ' Clearing myDeviceDetected here makes callers such as ReadDataViaBulkTransfer search
            ' for the device again.
            Return True
        End If

    End Function

    ''' <summary>
    ''' Close the USB interface and references to it.
    ''' </summary>

    Friend Sub CloseUSB()
        Try

            '
            ' Close the USB interface.
            '
            With myUSB
                ' Closing and stopping notifications happen only while the handle is open, so a
                ' second call does nothing.
                If myUSB.myDevInfo.deviceHandle IsNot Nothing AndAlso myUSB.myDevInfo.deviceHandle.IsClosed = False Then

                    myUSB.CloseDeviceHandle()

                    myDeviceManagement.StopReceivingDeviceNotifications(deviceNotificationHandle)
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

#End Region

#Region "Read and Write Functions"

    ''' <summary>
    ''' bytesToRead defaults to 64 unless frmCommButton is set, then frmComm.nmReadBytes decides.
    ''' buff is always resized to bytesToRead, even when nothing is read.
    ''' </summary>
    Friend Function ReadDataViaBulkTransfer(ByRef buff() As Byte, Optional ByVal bytesToRead As UInt32 = 64) As Boolean
        ' Read data using a bulk transfer and display the contents.

        Dim lengthTransferred As UInt32
        Dim success As Boolean
        Dim s As String = ""
        Dim dat(63) As Byte

        If frmCommButton = True Then
            bytesToRead = frmComm.nmReadBytes.Value
        End If

        ' Both buffers are sized to the exact count requested, so the bulk read fills dat with no
        ' leftover bytes.
        ReDim dat(bytesToRead - 1)
        ReDim buff(bytesToRead - 1)

        '
        ' Read data into the buffer via a Read bulk transfer.
        ' Returns True if successful; False if unsuccessful.
        '

        ' If the device is not detected or its handle is closed, look for the USB device.
        If myDeviceDetected = False OrElse UsbIsClosed() = True Then
            ' If the search fails, the read is skipped and the function returns False.
            myDeviceDetected = FindMyDevice()
        End If

        Try
            '
            ' Do nothing if no device is found.
            '
            If (myDeviceDetected) Then
                '
                ' Transfer data from the device.
                '
                myUSB.ReadViaBulkTransfer(myUSB.myDevInfo.bulkInPipe, bytesToRead, dat, lengthTransferred, success)

                ' dat is copied into buff whether or not the transfer succeeded.
                dat.CopyTo(buff, 0)
                If (success = True) Then

                    '
                    ' Transfer succeeded.
                    '
                    s = "Bulk In: "
                    AccessForm("Blue", s & ByteToHex(dat))
                Else

                    '
                    ' Transfer failed.
                    '
                    s = "Bulk In FAILED:  "
                    AccessForm("Red", s)
                    ' After a failed transfer, the next call searches for the device before
                    ' reading.
                    myDeviceDetected = False
                End If
            Else
                success = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return success
    End Function

#End Region

#End Region

    Private Sub MnuCopyChan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCopyChan.Click
        Dim nChan As Integer
        For Each pnlChan As Panel In frmPanel.Controls
            If pnlChan.BackColor = SystemColors.ControlDark Then
                ' Only the last character of the panel name gives the channel, e.g. "Chan3" gives
                ' 3. A name ending in a non-digit throws FormatException.
                nChan = Convert.ToInt32(Microsoft.VisualBasic.Right(pnlChan.Name, 1))
                frmPanel.CopyPanelData(nChan)
                ' The paste items stay disabled until something has been copied.
                MnuPasteAllChan.Enabled = True
                MnuPasteChan.Enabled = True
                frmPanel.PasteChannel.Enabled = True
                frmPanel.PasteAll.Enabled = True
                ' Only the first highlighted panel is copied.
                Exit For
            End If
        Next
    End Sub

    Private Sub MnuPasteChan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPasteChan.Click
        frmPanel.PasteHighlightedPanels()
    End Sub

    Private Sub MnuPasteAllChan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPasteAllChan.Click
        frmPanel.PasteAllPanels()
    End Sub

    Private Sub numGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numGo.Click
        'converts time value to seconds
        'gets the units and then converts to seconds.
        'sets the value of the nmupdown control.
        Dim nTime As Decimal = (nDays.Value * 24 * 60 * 60) + (nHours.Value * 60 * 60) + (nMin.Value * 60) + (nSec.Value) + (nmSec.Value / 1000) + (nuSec.Value / 1000000) 'nTime is in seconds
        ' nTime is in seconds, e.g. 1 day, 2 hours and 500 mSec is 86400 + 7200 + 0.5 = 93600.5.
        ' In unit 1 that becomes 93600500, capped at the box Maximum. Any unit other than 0, 1 or
        ' 2 leaves the box unchanged.
        Select Case frmPanel.GetUnits(lastnmbox)
            Case 0 'seconds
                If nTime < lastnmbox.Maximum Then
                    lastnmbox.Value = nTime

                Else
                    lastnmbox.Value = lastnmbox.Maximum

                End If
            Case 1 ' milliseconds
                If nTime * 1000 < lastnmbox.Maximum Then
                    lastnmbox.Value = nTime * 1000

                Else
                    lastnmbox.Value = lastnmbox.Maximum

                End If
            Case 2 'microseconds
                If nTime * 1000000 < lastnmbox.Maximum Then
                    lastnmbox.Value = nTime * 1000000
                Else
                    lastnmbox.Value = lastnmbox.Maximum
                End If
        End Select

    End Sub

    Private Sub MenuStrip_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MenuStrip.Paint
        Using drawFont As New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            ' Both strips draw the same unit labels. Only the vertical offset differs.
            e.Graphics.DrawString("Days    Hours    Min.     Sec.     mSec.     uSec.", drawFont, Brushes.Black, 318, 16)
        End Using

    End Sub

    Private Sub ToolStrip1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ToolStrip1.Paint
        Using drawFont As New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            e.Graphics.DrawString("Days    Hours    Min.     Sec.     mSec.     uSec.", drawFont, Brushes.Black, 318, -8)
        End Using

    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        ' Under the File menu,  to clear the form for a new file
        lastFile = String.Empty
        Text = "PelraNo Model 3800 MultiStim -- Untitled "

        ' This draws the form independently of whether different instruments
        ' were connected to the computer. there can only be 1 instrument.
        frmUnitsRes.MdiParent = Me
        frmUnitsRes.Visible = False
        frmPanel.MdiParent = Me
        frmPanel.Visible = False

        ' Defaults are loaded before SendAllData, so a connected instrument receives the reset
        ' values and not the previous ones.
        LoadData(0) ' reset all vars to default conditions that are not
        'initialized in the the Integer, Double, Boolean, String, and Enumeration declaraions.
        If Connected = True Then
            mnuSaveFlash.Enabled = True
            mnuLoad.Enabled = True
            ' The two buttons are swapped so Enable shows after a reset.
            Disable.Visible = False
            Enable.Visible = True
            Sendbyte(CommandList.SendPWMData, 0)  'go to flash
            endLoad = False
            SendAllData(0)

        Else
            mnuSaveFlash.Enabled = False
            mnuLoad.Enabled = False
        End If

        ' Both child forms are hidden while they reload. Only the panel is shown again, at the
        ' top-left of the parent.
        frmUnitsRes.LoadForm()
        frmPanel.LoadForm()
        UnitsAndResolutionToolStripMenuItem.Checked = False
        frmUnitsRes.MdiParent = Me
        frmUnitsRes.Visible = False

        ' show the instrument controls
        InstrumentControlsToolStripMenuItem.Checked = True
        frmPanel.MdiParent = Me
        frmPanel.Visible = True
        frmPanel.Location = New Point(0, 0)

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        If frmOptions.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If

    End Sub

    Private Sub btConnected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConnected.Click
        ' Only the controls change here. Connected keeps its value.
        If Connected Then
            Sendbyte(CommandList.Reset, 0) 'disconnect
            btConnected.Visible = False
            btDisconnected.Visible = True
            btDownload.Enabled = False
            btUpload.Enabled = False
            Enable.Enabled = False
            Disable.Enabled = False
            statUSB.ForeColor = System.Drawing.Color.DarkRed
            statUSB.Text = "No Instrument Communication"

            mnuLoad.Enabled = False
            mnuSaveFlash.Enabled = False
        End If
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        Help.ShowHelp(Me, helpfilepath, HelpNavigator.TableOfContents)
    End Sub

    Private Function helpfilepath() As String
        Dim s As String
        ' The help file is expected in the application startup folder.
        s = Application.StartupPath + "\Model3800.chm"

        Return s
    End Function

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Help.ShowHelp(Me, helpfilepath, HelpNavigator.Find, String.Empty)

    End Sub

End Class
