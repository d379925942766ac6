' Handles the main window's commands for storing settings into, or recalling them from, one of
' eight numbered flash slots on the connected device, or reading the live RAM settings, along with
' window start-up and shutdown. Load and save both show a modal dialog and then, only when
' Connected is true, send command byte &HC4 with the slot number before handing off to LoadRPC or
' SaveRPC. Slot names are kept in STRINGData entries 172 to 179. Start-up sets the culture, runs
' Startup, creates the child forms hidden, probes for the device with Find3800 and fetches all
' data if it is found. The remaining handlers toggle MDI child forms and show, hide and reflow the
' per-channel panels on frmPanel.
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub mnuSaveFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveFlash.Click

        ' endLoad is cleared before the dialog opens, so it is reset even when the user cancels or
        ' no device is connected.
        endLoad = False
        frmSave.StartPosition = FormStartPosition.CenterParent
        If frmSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            If Connected Then
                ' SetLoop and saveprog are set only on the connected path, before any bytes go
                ' out. A cancelled dialog or a missing connection leaves both unchanged.
                SetLoop = False
                saveprog = True
                ' The radio buttons are tested in order and only the first checked one is used.
                ' Slot N stores its name at STRINGData(171 + N), so slot 3 uses entry 174. If no
                ' button is checked, no slot byte or name is sent, but the wait and SaveRPC below
                ' still run.
                If frmSave.rbLoad1.Checked = True Then
                    Sendbyte(&HC4, 1)
                    ' The name is written to the local STRINGData entry before it is sent to the
                    ' device. The title bar and a later Load of the same slot then read it from
                    ' there.
                    STRINGData(172) = frmSave.Name1.Text
                    SendString(172, frmSave.Name1.Text)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #1 " + STRINGData(172)
                ElseIf frmSave.rbLoad2.Checked = True Then
                    Sendbyte(&HC4, 2)
                    STRINGData(173) = frmSave.Name2.Text
                    SendString(173, frmSave.Name2.Text)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #2 " + STRINGData(173)
                ElseIf frmSave.rbLoad3.Checked = True Then
                    Sendbyte(&HC4, 3)
                    STRINGData(174) = frmSave.Name3.Text
                    SendString(174, frmSave.Name3.Text)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #3 " + STRINGData(174)
                ElseIf frmSave.rbLoad4.Checked = True Then
                    Sendbyte(&HC4, 4)
                    STRINGData(175) = frmSave.Name4.Text
                    SendString(175, frmSave.Name4.Text)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #4 " + STRINGData(175)
                ElseIf frmSave.rbLoad5.Checked = True Then
                    Sendbyte(&HC4, 5)
                    STRINGData(176) = frmSave.Name5.Text
                    SendString(176, frmSave.Name5.Text)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #5 " + STRINGData(176)
                ElseIf frmSave.rbLoad6.Checked = True Then
                    Sendbyte(&HC4, 6)
                    STRINGData(177) = frmSave.Name6.Text
                    SendString(177, frmSave.Name6.Text)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #6 " + STRINGData(177)
                ElseIf frmSave.rbLoad7.Checked = True Then
                    Sendbyte(&HC4, 7)
                    STRINGData(178) = frmSave.Name7.Text
                    SendString(178, frmSave.Name7.Text)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #7 " + STRINGData(178)
                ElseIf frmSave.rbLoad8.Checked = True Then
                    Sendbyte(&HC4, 8)
                    STRINGData(179) = frmSave.Name8.Text
                    SendString(179, frmSave.Name8.Text)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #8 " + STRINGData(179)
                End If
                ' A 50 ms pause separates the slot selection and name transfer from the SaveRPC
                ' call that follows.
                wait(50)
                SaveRPC()
            Else
                MsgBox("No Connection")
            End If
        End If

    End Sub

    Private Sub mnuLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoad.Click
        ' As in the save handler, endLoad is reset before the dialog opens, whatever the outcome.
        endLoad = False
        frmLoad.StartPosition = FormStartPosition.CenterParent
        If frmLoad.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Connected Then
                ' A successful load on a connected device makes the flash-save command available.
                mnuSaveFlash.Enabled = True
                controlload = False
                Disable.Visible = False
                Enable.Visible = True
                ' Send the outputs-enabled byte once, before either the RAM or the flash path.
                Sendbyte(CommandList.SendPWMData, 0)

                ' Choice 0 reads the current RAM settings with GetAllData and sends no slot byte.
                ' Choices 1 to 8 select a flash slot with &HC4 and the slot number, then call
                ' LoadRPC.
                If frmLoad.rbLoad0.Checked = True Then
                    endLoad = False
                    GetAllData()
                    Me.Text = "Contoso Model 3800 MultiStim -- RAM"
                ElseIf frmLoad.rbLoad1.Checked = True Then
                    Sendbyte(&HC4, 1)
                    ' The title uses whatever name is held in STRINGData(171 + slot) at this
                    ' moment, set by an earlier save or data fetch. It is written before LoadRPC
                    ' runs, so it is not refreshed by the load itself.
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #1 " + STRINGData(172)
                    LoadRPC()
                ElseIf frmLoad.rbLoad2.Checked = True Then
                    Sendbyte(&HC4, 2)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #2 " + STRINGData(173)
                    LoadRPC()
                ElseIf frmLoad.rbLoad3.Checked = True Then
                    Sendbyte(&HC4, 3)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #3 " + STRINGData(174)
                    LoadRPC()
                ElseIf frmLoad.rbLoad4.Checked = True Then
                    Sendbyte(&HC4, 4)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #4 " + STRINGData(175)
                    LoadRPC()
                ElseIf frmLoad.rbLoad5.Checked = True Then
                    Sendbyte(&HC4, 5)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #5 " + STRINGData(176)
                    LoadRPC()
                ElseIf frmLoad.rbLoad6.Checked = True Then
                    Sendbyte(&HC4, 6)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #6 " + STRINGData(177)
                    LoadRPC()
                ElseIf frmLoad.rbLoad7.Checked = True Then
                    Sendbyte(&HC4, 7)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #7 " + STRINGData(178)
                    LoadRPC()
                ElseIf frmLoad.rbLoad8.Checked = True Then
                    Sendbyte(&HC4, 8)
                    Me.Text = "Contoso Model 3800 MultiStim -- Flash #8 " + STRINGData(179)
                    LoadRPC()
                End If
            Else
                MsgBox("No Connection")
            End If
        End If
    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cntr As Integer

        ' Both cultures are fixed to en-US before anything else runs, so number and date
        ' formatting and parsing on the UI thread follow en-US rules regardless of the machine's
        ' regional settings.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")
        ' An exception from Startup is shown in full in a message box and is not rethrown, so the
        ' rest of the form set-up still runs.
        Try
            frmMy = Me
            Startup()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Me.Show()
        statOther.Text = ""

        ' Eight entries, indices 0 to 7, start with ResUnits set to 1 and ResMul and ResRes set to
        ' 0 before any saved data or device values are applied.
        For Cntr = 0 To 7
            ResUnits(Cntr) = 1
            ResMul(Cntr) = 0
            ResRes(Cntr) = 0
        Next
        ' The toolbar starts in the disconnected layout: no status button is visible and upload
        ' and download are disabled until Find3800 succeeds below.
        btConnected.Visible = False
        btDisconnected.Visible = False
        btDownload.Enabled = False
        btUpload.Enabled = False
        SaveToolStripButton.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True

        frmComm.btnSend.Enabled = False
        ' LoadData(0) runs before the device is probed, so the forms have local values even when
        ' no device is found.
        LoadData(0)

        MonitorCommsToolStripMenuItem.Checked = False
        ' Show followed by Visible = False creates the comms monitor window but leaves it hidden
        ' until its menu item is checked.
        frmComm.Show()
        frmComm.Visible = False

        frmUnitsRes.MdiParent = Me
        ' The units form is made visible but disabled while start-up continues. The last three
        ' statements of this method hide it and enable it again.
        frmUnitsRes.Visible = True
        frmUnitsRes.Enabled = False

        InstrumentControlsToolStripMenuItem.Checked = False

        frmPanel.MdiParent = Me
        frmPanel.Location = New Point(0, 0)
        frmPanel.Show()
        frmPanel.Visible = False
        ' The pipe timeout is assigned before Find3800 is called.
        myPipeTimeout = 3000
        ' Connected drives every later branch in this file. When the probe fails, the buttons keep
        ' their disconnected state and no device data is fetched.
        Connected = Find3800()
        If Connected Then
            btConnected.Visible = True
            btDisconnected.Visible = False
            btDownload.Enabled = True
            btUpload.Enabled = True
            endLoad = False
            GetAllData()
            mnuLoad.Enabled = True
            mnuSaveFlash.Enabled = True
        End If
        ' Both child forms are loaded after the optional GetAllData, so they show device values
        ' when connected and locally loaded values otherwise.
        frmUnitsRes.LoadForm()
        frmPanel.LoadForm()

        UnitsAndResolutionToolStripMenuItem.Checked = False

        frmUnitsRes.MdiParent = Me
        frmUnitsRes.Visible = False
        frmUnitsRes.Enabled = True
    End Sub

    Private Sub frmMain_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosed

        Try

            ' The device handle is closed before device notifications are stopped. Any exception
            ' is shown in a message box instead of escaping the close event.
            myUSB.CloseDeviceHandle()

            myDeviceManagement.StopReceivingDeviceNotifications(deviceNotificationHandle)


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    Private Sub CalibrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCal.Click

    End Sub

    Private Sub UnitsAndResolutionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitsAndResolutionToolStripMenuItem.Click
        frmUnitsRes.MdiParent = Me
        ' The form's visibility follows the menu item's Checked state, and LoadForm then
        ' repopulates it each time the item is clicked.
        frmUnitsRes.Visible = UnitsAndResolutionToolStripMenuItem.Checked
        ' Mono leaves a re-shown MDI child under the others; SendToBack then BringToFront restacks it.
        frmUnitsRes.SendToBack()
        frmUnitsRes.BringToFront()
        frmUnitsRes.LoadForm()
    End Sub

    Private Sub InstrumentControlsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstrumentControlsToolStripMenuItem.Click
        frmPanel.MdiParent = Me
        ' The panel's visibility follows the menu item's Checked state. While it is shown, the
        ' Save button and Save As item are enabled and the panel is moved back to the top-left
        ' corner. Hiding it disables both.
        frmPanel.Visible = InstrumentControlsToolStripMenuItem.Checked
        If Connected Then
            mnuLoad.Enabled = True
        End If
        frmPanel.LoadForm()
        If frmPanel.Visible = True Then
            SaveToolStripButton.Enabled = True
            SaveAsToolStripMenuItem.Enabled = True
            frmPanel.Location = New Point(0, 0)
        Else
            SaveToolStripButton.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub MonitorCommsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorCommsToolStripMenuItem.Click
        ' The comms monitor was created hidden at load, and from then on only this menu check
        ' controls its visibility.
        frmComm.Visible = MonitorCommsToolStripMenuItem.Checked
    End Sub
    ''' <summary>
    ''' Shared, and works through the frmMain default instance rather than a passed reference. It
    ''' only makes the channel items and the right-labels item visible and leaves their Checked
    ''' state as it is.
    ''' </summary>
    Friend Shared Sub DispChChecks()

        frmMain.Ch1TsMnuItem.Visible = True
        frmMain.Ch2TsMnuItem.Visible = True
        frmMain.Ch3TsMnuItem.Visible = True
        frmMain.Ch4TsMnuItem.Visible = True
        frmMain.Ch5TsMnuItem.Visible = True
        frmMain.Ch6TsMnuItem.Visible = True
        frmMain.Ch7TsMnuItem.Visible = True
        frmMain.Ch8TsMnuItem.Visible = True
        frmMain.RightLabelsToolStripMenuItem.Visible = True
    End Sub
    ''' <summary>
    ''' Marks every channel item and the right-labels item as checked, then hides them. Setting
    ''' Checked in code does not raise the Click event, so the panel layout handlers below do not
    ''' run here.
    ''' </summary>
    Friend Shared Sub HideChChecks()

        frmMain.Ch1TsMnuItem.Checked = True
        frmMain.Ch2TsMnuItem.Checked = True
        frmMain.Ch3TsMnuItem.Checked = True
        frmMain.Ch4TsMnuItem.Checked = True
        frmMain.Ch5TsMnuItem.Checked = True
        frmMain.Ch6TsMnuItem.Checked = True
        frmMain.Ch7TsMnuItem.Checked = True
        frmMain.Ch8TsMnuItem.Checked = True
        frmMain.RightLabelsToolStripMenuItem.Checked = True
        frmMain.RightLabelsToolStripMenuItem.Visible = False
        frmMain.Ch1TsMnuItem.Visible = False
        frmMain.Ch2TsMnuItem.Visible = False
        frmMain.Ch3TsMnuItem.Visible = False
        frmMain.Ch4TsMnuItem.Visible = False
        frmMain.Ch5TsMnuItem.Visible = False
        frmMain.Ch6TsMnuItem.Visible = False
        frmMain.Ch7TsMnuItem.Visible = False
        frmMain.Ch8TsMnuItem.Visible = False
    End Sub
    ''' <summary>
    ''' Checked means channel 1 is being shown: its panel appears, every panel to its right and
    ''' PanelLblR move 110 pixels right, and frmPanel grows 110 pixels wide. Unchecked reverses all
    ''' of this. The shifts are relative, so each show must be paired with a hide. For example,
    ''' hiding channels 1 and 2 moves Panel3 left by 220 and narrows the form by 220.
    ''' </summary>
    Private Sub Ch1TsMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1TsMnuItem.Click

        If Ch1TsMnuItem.Checked = True Then

            frmPanel.Panel1.Show()

            frmPanel.Panel2.Left = frmPanel.Panel2.Left + 110

            frmPanel.Panel3.Left = frmPanel.Panel3.Left + 110

            frmPanel.Panel4.Left = frmPanel.Panel4.Left + 110

            frmPanel.Panel5.Left = frmPanel.Panel5.Left + 110
            frmPanel.Panel6.Left = frmPanel.Panel6.Left + 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left + 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left + 110

            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left + 110

            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width + 110), (frmPanel.Size.Height))
        Else
            frmPanel.Panel1.Hide()
            frmPanel.Panel2.Left = frmPanel.Panel2.Left - 110

            frmPanel.Panel3.Left = frmPanel.Panel3.Left - 110

            frmPanel.Panel4.Left = frmPanel.Panel4.Left - 110

            frmPanel.Panel5.Left = frmPanel.Panel5.Left - 110
            frmPanel.Panel6.Left = frmPanel.Panel6.Left - 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left - 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left - 110

            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left - 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width - 110), (frmPanel.Size.Height))


        End If
    End Sub

    ''' <summary>
    ''' Same relative 110-pixel reflow as channel 1, but only Panel3 to Panel8 and PanelLblR move,
    ''' because Panel1 sits to the left of Panel2.
    ''' </summary>
    Private Sub Ch2TsMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch2TsMnuItem.Click

        If Ch2TsMnuItem.Checked = True Then
            frmPanel.Panel2.Show()
            frmPanel.Panel3.Left = frmPanel.Panel3.Left + 110
            frmPanel.Panel4.Left = frmPanel.Panel4.Left + 110
            frmPanel.Panel5.Left = frmPanel.Panel5.Left + 110
            frmPanel.Panel6.Left = frmPanel.Panel6.Left + 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left + 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left + 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left + 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width + 110), (frmPanel.Size.Height))
        Else
            frmPanel.Panel2.Hide()
            frmPanel.Panel3.Left = frmPanel.Panel3.Left - 110
            frmPanel.Panel4.Left = frmPanel.Panel4.Left - 110
            frmPanel.Panel5.Left = frmPanel.Panel5.Left - 110
            frmPanel.Panel6.Left = frmPanel.Panel6.Left - 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left - 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left - 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left - 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width - 110), (frmPanel.Size.Height))
        End If
    End Sub

    ''' <summary>
    ''' Same reflow for channel 3, moving Panel4 to Panel8 and PanelLblR while leaving the first
    ''' three panels in place.
    ''' </summary>
    Private Sub Ch3TsMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch3TsMnuItem.Click

        If Ch3TsMnuItem.Checked = True Then
            frmPanel.Panel3.Show()
            frmPanel.Panel4.Left = frmPanel.Panel4.Left + 110
            frmPanel.Panel5.Left = frmPanel.Panel5.Left + 110
            frmPanel.Panel6.Left = frmPanel.Panel6.Left + 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left + 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left + 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left + 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width + 110), (frmPanel.Size.Height))
        Else
            frmPanel.Panel3.Hide()
            frmPanel.Panel4.Left = frmPanel.Panel4.Left - 110
            frmPanel.Panel5.Left = frmPanel.Panel5.Left - 110
            frmPanel.Panel6.Left = frmPanel.Panel6.Left - 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left - 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left - 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left - 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width - 110), (frmPanel.Size.Height))
        End If
    End Sub

    ''' <summary>
    ''' Same reflow for channel 4, moving only Panel5 to Panel8 and PanelLblR.
    ''' </summary>
    Private Sub Ch4TsMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch4TsMnuItem.Click

        If Ch4TsMnuItem.Checked = True Then
            frmPanel.Panel4.Show()
            frmPanel.Panel5.Left = frmPanel.Panel5.Left + 110
            frmPanel.Panel6.Left = frmPanel.Panel6.Left + 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left + 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left + 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left + 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width + 110), (frmPanel.Size.Height))
        Else
            frmPanel.Panel4.Hide()
            frmPanel.Panel5.Left = frmPanel.Panel5.Left - 110
            frmPanel.Panel6.Left = frmPanel.Panel6.Left - 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left - 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left - 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left - 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width - 110), (frmPanel.Size.Height))
        End If

    End Sub

    ''' <summary>
    ''' Same reflow for channel 5, moving only Panel6 to Panel8 and PanelLblR. The form's width
    ''' changes by the same 110 pixels as the shift.
    ''' </summary>
    Private Sub Ch5TsMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch5TsMnuItem.Click

        If Ch5TsMnuItem.Checked = True Then
            frmPanel.Panel5.Show()
            frmPanel.Panel6.Left = frmPanel.Panel6.Left + 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left + 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left + 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left + 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width + 110), (frmPanel.Size.Height))
        Else
            frmPanel.Panel5.Hide()
            frmPanel.Panel6.Left = frmPanel.Panel6.Left - 110
            frmPanel.Panel7.Left = frmPanel.Panel7.Left - 110
            frmPanel.Panel8.Left = frmPanel.Panel8.Left - 110
            frmPanel.PanelLblR.Left = frmPanel.PanelLblR.Left - 110
            frmPanel.Size = New System.Drawing.Size((frmPanel.Size.Width - 110), (frmPanel.Size.Height))
        End If
    End Sub

End Class
