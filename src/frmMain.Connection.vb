' Handles the main form's instrument connection over a WinUSB handle, plus the menu actions that
' depend on it: channel panel layout, output enable and disable, DAC and ADC calibration,
' reconnecting, and sending or fetching settings. Discovery runs Find3800, then FindMyDevice to
' open the handle and register for device notifications, then Test3800connection, which asks the
' firmware for data. The shared fields connected and myDeviceDetected gate nearly every path, and
' AccessForm is the single place where status colours, the log and the connected flag change
' together. DAC calibration runs on a BackgroundWorker while the UI thread polls endback, which
' only the worker's completion handler sets.
Imports System
Imports System.Math
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32.SafeHandles

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Showing channel 6 pushes every column to its right (panels 7 and 8 and the right labels) 110
    ''' pixels right and widens the form by the same amount. Hiding it reverses each step, so
    ''' repeated toggles return to the same layout. For example, checking channel 6 and then channel
    ''' 7 moves Panel8 right by 220 in total.
    ''' </summary>
    Private Sub Ch6TsMnuItem_Click(sender As Object, e As EventArgs) Handles Ch6TsMnuItem.Click
        If Ch6TsMnuItem.Checked Then
            frmPanel.Panel6.Show()
            frmPanel.Panel7.Left = frmPanel.Panel7.Left + 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left + 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left + 110
            frmPanel.Size = New System.Drawing.Size(frmPanel.Size.Width + 110, frmPanel.Size.Height)
        Else
            frmPanel.Panel6.Hide()
            frmPanel.Panel7.Left = frmPanel.Panel7.Left - 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left - 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left - 110
            frmPanel.Size = New System.Drawing.Size(frmPanel.Size.Width - 110, frmPanel.Size.Height)
        End If
    End Sub

    ''' <summary>
    ''' Same 110-pixel shift as channel 6, but only the columns right of Panel7 move.
    ''' </summary>
    Private Sub Ch7TsMnuItem_Click(sender As Object, e As EventArgs) Handles Ch7TsMnuItem.Click
        If Ch7TsMnuItem.Checked Then
            frmPanel.Panel7.Show()
            frmPanel.Panel8.Left = frmPanel.Panel8.Left + 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left + 110
            frmPanel.Size = New System.Drawing.Size(frmPanel.Size.Width + 110, frmPanel.Size.Height)
        Else
            frmPanel.Panel7.Hide()
            frmPanel.Panel8.Left = frmPanel.Panel8.Left - 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left - 110
            frmPanel.Size = New System.Drawing.Size(frmPanel.Size.Width - 110, frmPanel.Size.Height)
        End If
    End Sub

    ''' <summary>
    ''' Only the right-label column sits right of Panel8, so only it and the form width change.
    ''' </summary>
    Private Sub Ch8TsMnuItem_Click(sender As Object, e As EventArgs) Handles Ch8TsMnuItem.Click
        If Ch8TsMnuItem.Checked Then
            frmPanel.Panel8.Show()
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left + 110
            frmPanel.Size = New System.Drawing.Size(frmPanel.Size.Width + 110, frmPanel.Size.Height)
        Else
            frmPanel.Panel8.Hide()
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left - 110
            frmPanel.Size = New System.Drawing.Size(frmPanel.Size.Width - 110, frmPanel.Size.Height)
        End If
    End Sub

    ''' <summary>
    ''' The label column is 70 pixels wide rather than 110, and nothing sits to its right, so only
    ''' the form width changes.
    ''' </summary>
    Private Sub RightLabelsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RightLabelsToolStripMenuItem.Click
        If RightLabelsToolStripMenuItem.Checked Then
            frmPanel.PanelLblR.Show()
            frmPanel.Size = New System.Drawing.Size(frmPanel.Size.Width + 70, frmPanel.Size.Height)
        Else
            frmPanel.PanelLblR.Hide()
            frmPanel.Size = New System.Drawing.Size(frmPanel.Size.Width - 70, frmPanel.Size.Height)
        End If
    End Sub

    ''' <summary>
    ''' Enable and Disable share one screen slot, with only one of them visible at a time. Both
    ''' click handlers are detached while the slot flips and the command is sent, then attached
    ''' again.
    ''' </summary>
    Private Sub Enable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enable.Click
        RemoveHandler Enable.Click, AddressOf Enable_Click
        RemoveHandler Disable.Click, AddressOf Disable_Click

        Disable.Visible = True
        Enable.Visible = False

        ' A value of 1 turns the outputs on; Disable_Click sends 0 with the same command.
        comm.Sendbyte(CommandList.SendPWMData, 1)
        EnableButtons()

        AddHandler Enable.Click, AddressOf Enable_Click
        AddHandler Disable.Click, AddressOf Disable_Click
    End Sub

    ''' <summary>
    ''' Redraws the per-channel icons in their active colours. A CheckBox whose name ends in "Stat"
    ''' shows pause when checked and play when not, and a Button whose name ends in "Mtrig" shows
    ''' the go icon. Only images change; checked states are left as they are.
    ''' </summary>
    Friend Sub EnableButtons()
        Dim onebutton As Button
        Dim onecheck As CheckBox
        Dim onectrl As Object

        ' Each top-level control of frmPanel is cast to Panel, so any other control type placed
        ' directly on that form would throw here.
        For Each chPanel As Panel In frmPanel.Controls
            For Each onectrl In chPanel.Controls
                If TypeOf onectrl Is CheckBox Then
                    onecheck = onectrl
                    ' Controls are picked by the end of their name rather than by type alone, so
                    ' other checkboxes and buttons in the panel are untouched.
                    If StrComp(Microsoft.VisualBasic.Right(onecheck.Name, 4), "Stat") = 0 Then
                        If onecheck.Checked Then
                            onecheck.Image = My.Resources.pause_30
                        Else
                            onecheck.Image = My.Resources.play_green_30
                        End If
                    End If
                End If

                If TypeOf onectrl Is Button Then
                    onebutton = onectrl
                    If StrComp(Microsoft.VisualBasic.Right(onebutton.Name, 5), "Mtrig") = 0 Then
                        onebutton.Image = My.Resources.go2_30
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Mirror of Enable_Click: it shows Enable, sends 0 and switches the icons to grey.
    ''' </summary>
    Private Sub Disable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Disable.Click
        RemoveHandler Enable.Click, AddressOf Enable_Click
        RemoveHandler Disable.Click, AddressOf Disable_Click

        Disable.Visible = False
        Enable.Visible = True

        comm.Sendbyte(CommandList.SendPWMData, 0)
        DisableButtons()

        AddHandler Enable.Click, AddressOf Enable_Click
        AddHandler Disable.Click, AddressOf Disable_Click
    End Sub

    ''' <summary>
    ''' Same walk and name tests as EnableButtons, but it picks the grey images. The Stat
    ''' checkboxes' checked state still selects pause or play, so the icon keeps showing what each
    ''' channel was doing.
    ''' </summary>
    Friend Sub DisableButtons()
        Dim onebutton As Button
        Dim onecheck As CheckBox
        Dim onectrl As Object

        For Each chPanel As Panel In frmPanel.Controls
            For Each onectrl In chPanel.Controls
                If TypeOf onectrl Is CheckBox Then
                    onecheck = onectrl
                    If StrComp(Microsoft.VisualBasic.Right(onecheck.Name, 4), "Stat") = 0 Then
                        If onecheck.Checked Then
                            onecheck.Image = My.Resources.pause_gray_30
                        Else
                            onecheck.Image = My.Resources.play_green__30_gray
                        End If
                    End If
                End If

                If TypeOf onectrl Is Button Then
                    onebutton = onectrl
                    If StrComp(Microsoft.VisualBasic.Right(onebutton.Name, 5), "Mtrig") = 0 Then
                        onebutton.Image = My.Resources.go2_gray_30
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Selects the channel with command &amp;HC4 and then runs the calibration on bkgDACcal. The UI
    ''' thread stays in a polling loop until the worker's completion handler sets endback. The user
    ''' interface is locked for the whole run and unlocked again afterwards.
    ''' </summary>
    Private Sub DACCalibratinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDAC.Click
        Dim ctr As Integer = 0

        frmCalibrate.StartPosition = FormStartPosition.CenterParent
        If frmCalibrate.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            comm.Sendbyte(&HC4, frmCalibrate.Channel)
            comm.wait(10)

            ' Every menu, the toolbar, the status bar and the other forms stay disabled until
            ' calibration ends, so no other device command can start while the worker holds the
            ' pipe.
            StatusStrip.Enabled = False
            FileMenu.Enabled = False
            EditMenu.Enabled = False
            HelpMenu.Enabled = False
            ToolsMenu.Enabled = False
            ToolStrip1.Enabled = False

            frmPanel.Enabled = False
            frmComm.Enabled = False
            frmUnitsRes.Enabled = False

            tsProgress.Visible = True
            statOther.Text = "Calibrating"
            ' This message box blocks, so the worker only starts after the user dismisses it.
            MsgBox("Please wait while calibrating")

            tsProgress.Value = 0
            ' endback has to be cleared before the worker starts. Otherwise a value left over from
            ' an earlier run would end the wait loop at once.
            endback = False

            bkgDACcal.RunWorkerAsync()
            ' The progress bar only shows that work is still going on; it does not measure
            ' progress. ctr counts 1 up to 100, and the step after 100 resets it to 0. For
            ' example, 99 becomes 100, then 100 > 99 gives 0, so one full sweep takes 101 waits of
            ' 1200 each.
            While Not endback
                If ctr > 99 Then
                    ctr = 0
                Else
                    ctr = ctr + 1
                End If
                tsProgress.Value = ctr
                comm.wait(1200)
            End While

            ' Everything disabled before the worker started is turned back on here, in the reverse
            ' groups.
            frmPanel.Enabled = True
            frmComm.Enabled = True
            frmUnitsRes.Enabled = True

            statOther.Text = ""
            tsProgress.Visible = False
            StatusStrip.Enabled = True

            FileMenu.Enabled = True
            EditMenu.Enabled = True
            HelpMenu.Enabled = True
            ToolsMenu.Enabled = True
            ToolStrip1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and hands its outcome to RunWorkerCompleted through e.Result as
    ''' one of three messages. The pipe timeout is raised to 600000 for the long device-side
    ''' calibration and set back to 3000 on every path inside the connected branch.
    ''' </summary>
    Private Sub bkgDACcal_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bkgDACcal.DoWork
        Dim SendData(3) As Byte
        Dim attempts As Integer = 0
        Dim readOK As Boolean

        readOK = False

        If connected Then
            ' A four-byte command. SendDataViaInterruptTransfer pads it with zeros to 32 bytes
            ' before sending.
            SendData(0) = &HD8
            SendData(1) = &H30
            SendData(2) = &H34
            SendData(3) = 0

            myPipeTimeout = 600000
            myUSB.SetTimeout(myPipeTimeout)

            If SendDataViaInterruptTransfer(SendData) Then
                ' Makes up to 20 read attempts (attempts 1..20), each limited by the long timeout; the
                ' first successful read ends the loop.
                Do
                    ' The reply is read 64 bytes at a time into the shared FullBuffer. Only
                    ' success or failure is used here, not the buffer's contents.
                    readOK = ReadDataViaBulkTransfer(FullBuffer, 64)
                    attempts = attempts + 1
                Loop Until readOK Or attempts > 19
                If readOK Then
                    e.Result = "Calibration Done"
                Else
                    e.Result = "Read Failure in Calibration"
                End If

            Else
                e.Result = "Calibration Unsuccessful - write failure"
            End If

            ' The timeout is restored whether the write failed, the reads failed or the
            ' calibration succeeded, so later commands don't inherit the long wait.
            myPipeTimeout = 3000
            myUSB.SetTimeout(myPipeTimeout)
        End If
    End Sub

    Private Sub bkgDACcal_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkgDACcal.RunWorkerCompleted
        ' e.Result is left unset when not connected, and reading it rethrows a worker's error.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message)
        Else
            ' The If operator supplies a message when Result is Nothing, so the not-connected case
            ' still reports something.
            MsgBox(If(e.Result, "Calibration Unsuccessful").ToString())
        End If
        ' Setting endback last releases the UI-thread loop in DACCalibratinToolStripMenuItem_Click
        ' only after the user has closed the result message.
        endback = True
    End Sub

    ''' <summary>
    ''' After &amp;HC4 selects the channel, the dialog's Voltage picks the routine: 0 runs
    ''' ADCcal0RPC and any other value runs ADCcal10RPC.
    ''' </summary>
    Private Sub ADCCalibrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuADC.Click
        frmADCCalibrate.StartPosition = FormStartPosition.CenterParent
        If frmADCCalibrate.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            comm.Sendbyte(&HC4, frmADCCalibrate.Channel)
            If frmADCCalibrate.Voltage = 0 Then
                comm.ADCcal0RPC()
            Else
                comm.ADCcal10RPC()
            End If
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The panel's field is left first, so its edit is sent while the Units window still stands.
        Me.ActiveControl = MenuStrip
        ' The reset is only sent when a connection is believed to exist. The 100 wait gives it
        ' time to go out before the form closes.
        If connected Then
            comm.Sendbyte(CommandList.Reset, 0)
            comm.wait(100)
        End If
        ' The close always proceeds, whether or not the reset was sent.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' The dialog's radio buttons choose one of three paths: only test the link, reconnect and read
    ''' the instrument's settings, or reconnect and write the local settings to it. endLoad is
    ''' cleared before each path.
    ''' </summary>
    Private Sub ReConnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        endLoad = False

        frmReConnect.StartPosition = FormStartPosition.CenterParent
        If frmReConnect.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If frmReConnect.rbtTryConnection.Checked Then
                TestConnection()
            ElseIf frmReConnect.rbtGetSettings.Checked Then
                endLoad = False
                ReConnectGetSettings()
            ElseIf frmReConnect.rbtSendSettings.Checked Then
                endLoad = False
                ReConnectSetSettings()
            End If
        End If
    End Sub

    ''' <summary>
    ''' With a handle already open, only the firmware test runs. Otherwise Find3800 searches for the
    ''' device first. Which failure message appears depends on whether that search left
    ''' myDeviceDetected set.
    ''' </summary>
    Private Sub TestConnection()
        MsgBox("Please make sure the instrument is connected to the computer and on the instrument set the interface to 'computer'")

        If myDeviceDetected Then
            connected = Test3800connection()
            If connected Then
                Enable.Enabled = True
                Disable.Enabled = True
            Else
                MsgBox("Can't communicate with the Instrument")
            End If
        Else
            connected = Find3800()
            If connected Then
                Enable.Enabled = True
                Disable.Enabled = True
            ElseIf myDeviceDetected Then
                MsgBox("The instrument was not found connected to the USB")
            Else
                MsgBox("Can't communicate with the Instrument")
            End If
        End If

        ' The load and save-to-flash menus are only switched on here. A failed attempt leaves them
        ' in whatever state they had.
        If connected Then
            mnuLoad.Enabled = True
            mnuSaveFlash.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same connection steps as TestConnection, followed by a full read of the instrument's
    ''' settings through comm.GetAllData.
    ''' </summary>
    Private Sub ReConnectGetSettings()
        MsgBox("Please make sure the instrument is connected to the computer and on the instrument set the interface to 'computer'")

        If myDeviceDetected Then
            connected = Test3800connection()
            If connected Then
                Enable.Enabled = True
                Disable.Enabled = True

                endLoad = False
                comm.GetAllData()

            Else
                MsgBox("Can't communicate with the Instrument")
            End If
        Else
            connected = Find3800()
            If connected Then
                Enable.Enabled = True
                Disable.Enabled = True
                ' A fresh discovery gets a 50 wait before the bulk read. An already-open handle
                ' goes straight to the read.
                comm.wait(50)

                endLoad = False
                comm.GetAllData()

            ElseIf myDeviceDetected Then
                MsgBox("The instrument was not found connected to the USB")
            Else
                MsgBox("Can't communicate with the Instrument")
            End If
        End If

        If connected Then
            mnuLoad.Enabled = True
            mnuSaveFlash.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same connection steps as ReConnectGetSettings, but it pushes the local settings with
    ''' comm.SendAllData(0) instead of reading them.
    ''' </summary>
    Private Sub ReConnectSetSettings()
        MsgBox("Please make sure the instrument is connected to the computer and on the instrument set the interface to 'computer'")

        If myDeviceDetected Then
            connected = Test3800connection()
            If connected Then
                Enable.Enabled = True
                Disable.Enabled = True

                endLoad = False
                comm.SendAllData(0)

            Else
                MsgBox("Can't communicate with the Instrument")
            End If
        Else
            connected = Find3800()
            If connected Then
                Enable.Enabled = True
                Disable.Enabled = True
                comm.wait(50)
                endLoad = False
                comm.SendAllData(0)

            ElseIf myDeviceDetected Then
                MsgBox("The instrument was not found connected to the USB")
            Else
                MsgBox("Can't communicate with the Instrument")
            End If
        End If

        If connected Then
            mnuLoad.Enabled = True
            mnuSaveFlash.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the USB status text either refreshes the settings over the current link or
    ''' rediscovers the device first.
    ''' </summary>
    Private Sub statUSB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles statUSB.DoubleClick
        Dim found As Boolean = False

        endLoad = False
        If Not connected Then
            ' Clearing myDeviceDetected forces FindMyDevice to search again. With the flag set, it
            ' would only log and return True.
            myDeviceDetected = False
            found = Find3800()
            comm.wait(50)
            If found Then comm.GetAllData()
        Else
            comm.GetAllData()
        End If
    End Sub

    ''' <summary>
    ''' Of the Enable/Disable pair, only the visible button is disabled, so the hidden one keeps its
    ''' Enabled state. mnuSaveFlash is left unchanged here.
    ''' </summary>
    Private Sub mnuDisable()
        mnuLoad.Enabled = False
        If Enable.Visible Then
            Enable.Enabled = False
        Else
            Disable.Enabled = False
        End If
        mnuLCD.Enabled = False
        mnuDAC.Enabled = False
        mnuADC.Enabled = False
    End Sub

    ''' <summary>
    ''' Reverses mnuDisable, touching the same visible-button rule and the same four menus.
    ''' </summary>
    Private Sub mnuEnable()
        If Enable.Visible Then
            Enable.Enabled = True
        Else
            Disable.Enabled = True
        End If

        mnuLoad.Enabled = True
        mnuLCD.Enabled = True
        mnuDAC.Enabled = True
        mnuADC.Enabled = True
    End Sub

    ''' <summary>
    ''' myUSB must exist before FindMyDevice or any transfer uses it. Any construction error goes
    ''' back to the caller.
    ''' </summary>
    Private Sub Startup()
        Try
            myUSB = New WinUsbDevice
        Catch Ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' status sets both the log colour and the connection state. "Red", "Orange" and "Find" clear
    ''' connected, "Blue" sets it, "Green" only logs, and "SendOK" only re-arms Send. Any other
    ''' value does nothing.
    ''' </summary>
    Friend Sub AccessForm(ByVal status As String, ByVal formText As String)
        Try
            ' The log is cleared once it exceeds 1,000,000 characters, so the RichTextBox can't
            ' grow without limit over a long session.
            If frmComm.rtbDisplay.TextLength > 1000000 Then
                frmComm.rtbDisplay.Clear()
            End If

            Select Case status
                Case "Red"
                    connected = False
                    mnuDisable()
                    statUSB.ForeColor = Color.DarkRed
                    statUSB.Text = "No Instrument Communication."
                    ' Only Red and Blue swap the connected and disconnected indicators and switch
                    ' the download and upload buttons. Orange and Find leave them as they are.
                    btConnected.Visible = False
                    btDisconnected.Visible = True

                    btDownload.Enabled = False
                    btUpload.Enabled = False

                    If frmComm.Visible Then
                        frmComm.rtbDisplay.SelectionColor = Color.Red
                        frmComm.rtbDisplay.AppendText(formText & vbCrLf)
                        frmComm.rtbDisplay.ScrollToCaret()
                    End If

                Case "Orange"
                    connected = False
                    mnuDisable()
                    statUSB.ForeColor = Color.Orange
                    statUSB.Text = "USB Connected - No Instrument Communication"
                    If frmComm.Visible Then
                        frmComm.rtbDisplay.SelectionColor = Color.Orange
                        frmComm.rtbDisplay.AppendText(formText & vbCrLf)
                        frmComm.rtbDisplay.ScrollToCaret()
                    End If

                ' The only status that sets connected to True. It also re-enables the menus
                ' through mnuEnable and re-arms Send.
                Case "Blue"
                    connected = True
                    mnuEnable()
                    frmComm.btnSend.Enabled = True
                    btConnected.Visible = True
                    btDisconnected.Visible = False

                    btDownload.Enabled = True
                    btUpload.Enabled = True

                    If frmComm.Visible Then
                        frmComm.rtbDisplay.SelectionColor = Color.Blue
                        frmComm.rtbDisplay.AppendText(formText & vbCrLf)
                        frmComm.rtbDisplay.ScrollToCaret()
                    End If

                ' Green lines are appended without scrolling to the caret, unlike the other
                ' colours.
                Case "Green"
                    If frmComm.Visible Then
                        frmComm.rtbDisplay.SelectionColor = Color.Green
                        frmComm.rtbDisplay.AppendText(formText & vbCrLf)
                    End If

                Case "SendOK"
                    frmComm.btnSend.Enabled = True
                    frmComm.btnSend.Focus()

                Case "Find"
                    connected = False
                    mnuDisable()
                    statUSB.ForeColor = Color.Orange
                    statUSB.Text = "USB Connected - No Instrument Communication"
                    If frmComm.Visible Then
                        frmComm.rtbDisplay.SelectionColor = Color.Orange
                        frmComm.rtbDisplay.AppendText(formText & vbCrLf)
                        frmComm.rtbDisplay.ScrollToCaret()
                    End If

                    ' FindMyDevice calls AccessForm again with Orange or Red, so a Find produces a
                    ' second status update right after this one.
                    myDeviceDetected = FindMyDevice()

            End Select

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub btDisconnected_Click(sender As Object, e As EventArgs) Handles btDisconnected.Click
        connected = Find3800()
    End Sub

    Private Sub btUpload_Click(sender As Object, e As EventArgs) Handles btUpload.Click
        ReConnectGetSettings()
    End Sub

    Private Sub btDownload_Click(sender As Object, e As EventArgs) Handles btDownload.Click
        ReConnectSetSettings()
    End Sub

    ''' <summary>
    ''' Opens the device only when no handle is known. If myDeviceDetected is already True, it just
    ''' logs and returns True. On a successful open it replaces any earlier device-notification
    ''' registration and initialises the device. The return value is the final myDeviceDetected.
    ''' </summary>
    Friend Function FindMyDevice() As Boolean
        Dim DevicePathName As String = ""
        Dim deviceFound As Boolean
        Dim returnValue As Boolean

        Try
            If Not myDeviceDetected Then
                ' Find a device.

                Dim myGuid As Guid = New Guid(GUID_STRING)

                ' Looks up the device interface for GUID_STRING. When one is found, the path in
                ' DevicePathName is what gets opened.
                deviceFound = myDeviceManagement.FindDeviceFromGuid(myGuid, DevicePathName)
                If deviceFound Then
                    returnValue = myUSB.GetDeviceHandle(DevicePathName)
                    If returnValue Then
                        AccessForm("Orange", "Device detected:  " + Chr(13) + Chr(10) + DevicePathName + Chr(13) + Chr(10))
                        myDeviceDetected = True
                        myDevicePathName = DevicePathName
                    Else
                        myDeviceDetected = False
                        ' A found path whose handle can't be opened counts as not detected, and
                        ' the handle is closed before reporting.
                        myUSB.CloseDeviceHandle()
                    End If
                End If

                If myDeviceDetected Then
                    ' The previous registration is stopped first, so deviceNotificationHandle is
                    ' replaced rather than a second registration being left active.
                    myDeviceManagement.StopReceivingDeviceNotifications(deviceNotificationHandle)

                    ' Request to receive a notification when another
                    ' USB device is attached or removed.
                    returnValue = myDeviceManagement.RegisterForDeviceNotifications(myDevicePathName, Me.Handle, myGuid, deviceNotificationHandle)

                    If returnValue Then
                        ' Initialize the first open and close to avoid delay in opening later.

                        myUSB.InitializeDevice()
                    End If
                Else
                    ' Reporting Red also clears connected and disables the menus through
                    ' AccessForm.
                    AccessForm("Red", "Device not found.")
                End If
            Else
                AccessForm("Orange", "Device detected." + Chr(13) + Chr(10))
            End If

            Return myDeviceDetected

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' The order matters: FindMyDevice must run first, because Test3800connection returns False
    ''' unless myDeviceDetected is set. Any exception is shown to the user and counted as not
    ''' connected.
    ''' </summary>
    Friend Function Find3800() As Boolean
        Try
            myDeviceDetected = FindMyDevice()
            connected = Test3800connection()
            Find3800 = connected

        Catch ex As Exception
            MsgBox(ex.ToString)
            Find3800 = False
        End Try
    End Function

    ''' <summary>
    ''' Marks the status as USB-only before asking. The firmware answer to GetFirmData is the sole
    ''' test of communication.
    ''' </summary>
    Friend Function Test3800connection() As Boolean
        Try
            If myDeviceDetected Then
                statUSB.ForeColor = Color.Orange
                statUSB.Text = "USB Connected - No Instrument Communication"
                Test3800connection = comm.GetFirmData(0, CommandList.Reset)
            Else
                Test3800connection = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Test3800connection = False
        End Try
    End Function

    ''' <summary>
    ''' Sends one interrupt-OUT packet and logs it in hex. A success logs Green; a failure logs Red,
    ''' which also clears connected. The function returns False when the send fails, when no device
    ''' can be found, or when an exception occurs.
    ''' </summary>
    Friend Function SendDataViaInterruptTransfer(ByVal msg As Byte()) As Boolean
        Dim msgLen As UInt32
        Dim strTemp As String = ""
        Dim bSuccess As Boolean = False

        Try
            ' Every packet is made exactly 32 bytes: shorter messages are padded with zeros and
            ' longer ones truncated. ReDim gives msg a new array, so the caller's array is not
            ' changed.
            ReDim Preserve msg(0 To 31)
            msgLen = Convert.ToUInt32(msg.Length())

            ' A handle that was lost or closed since the last send is reopened through
            ' FindMyDevice before the transfer.
            If Not myDeviceDetected OrElse UsbIsClosed() Then
                myDeviceDetected = FindMyDevice()
            End If

            If myDeviceDetected Then
                bSuccess = myUSB.SendViaInterruptTransfer(msg, msgLen)
                If bSuccess Then
                    strTemp = "Int OUT: "
                    AccessForm("Green", strTemp + comm.ByteToHex(msg))
                Else
                    strTemp = "Int OUT Failed:  "
                    AccessForm("Red", strTemp + comm.ByteToHex(msg) + "" + Environment.NewLine + "")
                End If
            End If
            SendDataViaInterruptTransfer = bSuccess

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

End Class
