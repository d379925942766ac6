Imports System.Reflection
Imports Model3800.My.MyProject

Public Class ToolsAndWindowTests
    ''' <summary>
    ''' This is a device interface path. The tests derive another product's path from it by changing
    ''' 3800# to 3801#, and also use an upper-cased copy of it.
    ''' </summary>
    Private Const Path As String = "\\?\usb#vid_0000&pid_3800#0001#{9413553c-6004-4109-beab-5823e07ab7ad}"

    ''' <summary>
    ''' The player the program's My.Computer.Audio last started. Xvfb has no sound device and Mono
    ''' plays silently, so this is the only sign that a sound was played.
    ''' </summary>
    Private Shared Function Played() As Object
        Dim audio = Computer.Audio
        ' The player is compared by reference. A different object after an action means a new
        ' player was started, and the same object means no sound was played.
        Return audio.GetType.GetField("m_Player", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(audio)
    End Function

    ''' <summary>Answers the next modal dialog of type T: checks the named radio buttons, then OK.</summary>
    Private Shared Sub Answer(Of T As Form)(ParamArray ByVal radios() As String)
        Ui.Answers.Enqueue(Function(f As Form)
                               ' A form of another type gets False. For a matching form, the named
                               ' radio buttons are checked, searching nested containers, and
                               ' OK_Button is clicked. Tests assert that Ui.Answers is empty
                               ' afterwards, which shows the queued answer was used.
                               If TypeOf f IsNot T Then Return False
                               For Each r In radios
                                   CType(f.Controls.Find(r, True)(0), RadioButton).Checked = True
                               Next
                               CType(f.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                               Return True
                           End Function)
    End Sub

    Private Shared Function Panel() As frmPanel
        If Not Forms.frmPanel.Visible Then
            ' The menu item toggles the panel, so it is unchecked first to make the click show the
            ' panel rather than hide it.
            Forms.frmMain.InstrumentControlsToolStripMenuItem.Checked = False
            Forms.frmMain.InstrumentControlsToolStripMenuItem.PerformClick()
        End If
        Return Forms.frmPanel
    End Function

    ''' <summary>A left click into a field's text, which here raises the field's MouseDown and MouseUp, never MouseClick.</summary>
    Private Shared Sub Click(ByVal field As NumericUpDown)
        PanelTests.Click(field.Controls.OfType(Of TextBox)().Single())
    End Sub

    <Fact>
    Public Sub WithSoundOnAManualTriggerBeepsAndReachesTheInstrument()
        App.Connected()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain
                   Panel()
                   Answer(Of frmOptions)("rbOn")
                   m.OptionsToolStripMenuItem.PerformClick()
                   ' The Enable button is clicked only when it is showing, which leaves outputs
                   ' enabled either way.
                   If m.Enable.Visible Then m.Enable.PerformClick()
                   For n = 1 To 8
                       Find(Of CheckBox)("ckCh" & n & "Stat").Checked = True
                       Find(Of ComboBox)("CbCh" & n & "Trig").SelectedIndex = 1
                       ' The trigger byte 7+n is zeroed on the simulated instrument, so the 1 read
                       ' after the click must have been written by that click.
                       Device.SetByte(7 + n, 0)
                       Dim before = Played()
                       Find(Of Button)("btnCh" & n & "Mtrig").PerformClick()
                       Assert.Equal(1, Device.GetByte(7 + n))
                       Assert.NotSame(before, Played())
                   Next
                   Assert.Empty(Ui.Answers)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheBeepNeedsSoundOnOutputsEnabledAndTheChannelRunning()
        App.Connected()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain, p = Panel()
                   p.CbCh1Trig.SelectedIndex = 1
                   p.ckCh1Stat.Checked = True
                   If m.Enable.Visible Then m.Enable.PerformClick()
                   Answer(Of frmOptions)("rbOff")
                   m.OptionsToolStripMenuItem.PerformClick()
                   ' Three presses follow, each missing one condition: sound off, then the channel
                   ' off, then outputs disabled. The player is the same object afterwards, so none
                   ' of them beeped.
                   Dim before = Played()
                   p.btnCh1Mtrig.PerformClick()
                   Answer(Of frmOptions)("rbOn")
                   m.OptionsToolStripMenuItem.PerformClick()
                   p.ckCh1Stat.Checked = False
                   p.btnCh1Mtrig.PerformClick()
                   p.ckCh1Stat.Checked = True
                   m.Disable.PerformClick()
                   p.btnCh1Mtrig.PerformClick()
                   Assert.Same(before, Played())
                   Assert.Empty(Ui.Answers)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutsCheckBoxShowsAndHidesTheServiceMenus()
        App.Connected()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain
                   m.AboutToolStripMenuItem.PerformClick()
                   For Each shown In {True, False}
                       ' Each state of the check sets both Available and Enabled on the monitor,
                       ' DAC and ADC menu items to match it.
                       Forms.AboutBox1.ckMonEnable.Checked = shown
                       For Each item In {m.MonitorCommsToolStripMenuItem, m.mnuDAC, m.mnuADC}
                           Assert.Equal({shown, shown}, {item.Available, item.Enabled})
                       Next
                   Next
                   Forms.AboutBox1.OKButton.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub CalibrationsRunTheirRoutinesForTheChosenChannel()
        App.Connected()
        ' Byte 196 is zeroed so that the value read after each calibration is written by it:
        ' channel 3 gives 2 and channel 4 gives 3.
        Device.SetByte(196, 0)
        Ui.Run(Sub()
                   Dim m = Forms.frmMain, c = CommsMonitorTests.Open()
                   Answer(Of frmCalibrate)("rbCh3")
                   m.mnuDAC.PerformClick()
                   ' The DAC routine posts a wait message and then its result, and leaves the
                   ' tools menu, tool strip and panel enabled.
                   Assert.Equal({"Please wait while calibrating", "Calibration Done"}, Ui.Messages)
                   Assert.Equal(2, Device.GetByte(196))
                   Assert.True(m.ToolsMenu.Enabled And m.ToolStrip1.Enabled And Forms.frmPanel.Enabled)
                   Answer(Of frmADCCalibrate)("rbCh4", "rbV0")
                   m.mnuADC.PerformClick()
                   ' The two voltage choices, rbV0 and rbV1, run different calls, which appear in
                   ' the comms monitor as RPC Call 5 and RPC Call 6.
                   Assert.Contains("RPC Call 5", c.rtbDisplay.Text)
                   Answer(Of frmADCCalibrate)("rbCh4", "rbV1")
                   m.mnuADC.PerformClick()
                   Assert.Contains("RPC Call 6", c.rtbDisplay.Text)
                   Assert.Equal(3, Device.GetByte(196))
               End Sub)
        ' Without the instrument the DAC calibration says it failed and gives the window back.
        App.Start(attached:=False)
        Ui.Run(Sub()
                   Dim m = Forms.frmMain
                   CommsMonitorTests.Open()
                   Answer(Of frmCalibrate)("rbCh3")
                   m.mnuDAC.PerformClick()
                   Assert.Equal({"Please wait while calibrating", "Calibration Unsuccessful"}, Ui.Messages)
                   Assert.True(m.ToolsMenu.Enabled And m.StatusStrip.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickingATimeShowsItInTheCalculatorAndGoSetsItBack()
        App.Connected()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain, p = Panel()
                   Forms.frmUnitsRes.cbUnitsCh1.SelectedIndex = 1
                   Forms.frmUnitsRes.CbCh1Res.SelectedIndex = 0
                   ' In milliseconds at resolution 0, 754321.5 ms splits into 12 min (720 s), 34
                   ' s, 321 ms and 500 us. Days and hours stay disabled for this field.
                   p.NumCh1TW.Value = 754321.5D
                   Click(p.NumCh1TW)
                   Assert.Equal({12D, 34D, 321D, 500D}, {m.nMin.Value, m.nSec.Value, m.nmSec.Value, m.nuSec.Value})
                   Assert.False(m.nDays.Enabled Or m.nHours.Enabled)
                   m.nMin.Value = 1 : m.nSec.Value = 2 : m.nmSec.Value = 3 : m.nuSec.Value = 4
                   ' Go joins the parts back in the field's units: 1 min 2 s 3 ms 4 us is
                   ' 62003.004 ms.
                   m.numGo.PerformClick()
                   Assert.Equal(62003.004D, p.NumCh1TW.Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub GoConvertsToTheFieldsUnitsAndStopsAtItsMaximum()
        App.Connected()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain, p = Panel(), u = Forms.frmUnitsRes
                   ' Resolution 2 with seconds enables the days and hours parts. 1 day 2 hours is
                   ' 93600 s, which is above the field's maximum, so Go stops at the maximum.
                   u.CbCh2Res.SelectedIndex = 2
                   u.cbUnitsCh2.SelectedIndex = 0
                   Click(p.NumCh2TW)
                   Assert.True(m.nDays.Enabled And m.nHours.Enabled)
                   m.nDays.Value = 1 : m.nHours.Value = 2 : m.nMin.Value = 0 : m.nSec.Value = 0 : m.nmSec.Value = 0 : m.nuSec.Value = 0
                   m.numGo.PerformClick()
                   Assert.Equal(p.NumCh2TW.Maximum, p.NumCh2TW.Value)
                   u.cbUnitsCh2.SelectedIndex = 2
                   ' Minutes and microseconds keep the 0 set earlier, so 1 s 2 ms comes to 1002000
                   ' us.
                   m.nDays.Value = 0 : m.nHours.Value = 0 : m.nSec.Value = 1 : m.nmSec.Value = 2
                   m.numGo.PerformClick()
                   Assert.Equal(1002000D, p.NumCh2TW.Value)
                   ' The unit and resolution are put back to milliseconds and resolution 0.
                   u.cbUnitsCh2.SelectedIndex = 1 : u.CbCh2Res.SelectedIndex = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewAndWindowMenusShowHideAndArrangeTheWindows()
        App.Connected()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain, p = Panel(), u = Forms.frmUnitsRes
                   m.StatusBarToolStripMenuItem.PerformClick()
                   Assert.False(m.StatusStrip.Visible)
                   m.StatusBarToolStripMenuItem.PerformClick()
                   Assert.True(m.StatusStrip.Visible)
                   m.UnitsAndResolutionToolStripMenuItem.Checked = False
                   m.UnitsAndResolutionToolStripMenuItem.PerformClick()
                   ' Tile vertical places the windows side by side with equal tops, tile
                   ' horizontal stacks them with equal lefts, and cascade offsets both.
                   m.TileVerticalToolStripMenuItem.PerformClick()
                   Assert.Equal({True, False}, {p.Top = u.Top, p.Left = u.Left})
                   m.TileHorizontalToolStripMenuItem.PerformClick()
                   Assert.Equal({False, True}, {p.Top = u.Top, p.Left = u.Left})
                   m.CascadeToolStripMenuItem.PerformClick()
                   Assert.Equal({False, False}, {p.Top = u.Top, p.Left = u.Left})
                   m.CloseAllToolStripMenuItem.PerformClick()
                   ' Close All hides both windows and unchecks both menu items.
                   Assert.False(p.Visible Or u.Visible Or m.InstrumentControlsToolStripMenuItem.Checked Or m.UnitsAndResolutionToolStripMenuItem.Checked)
                   m.InstrumentControlsToolStripMenuItem.PerformClick()
                   ' The menu item toggles the panel, and Save As follows the panel's visibility.
                   ' The last click leaves the panel shown.
                   Assert.True(p.Visible And m.SaveAsToolStripMenuItem.Enabled)
                   m.InstrumentControlsToolStripMenuItem.PerformClick()
                   Assert.False(p.Visible Or m.SaveAsToolStripMenuItem.Enabled)
                   m.InstrumentControlsToolStripMenuItem.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub EditCutCopyAndPasteCarryTheActiveFieldsText()
        App.Connected()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain, p = Panel()
                   p.Activate()
                   p.NumCh1TD.Value = 0.5D
                   p.NumCh1TW.Value = 12.345D
                   p.NumCh1TW.Focus()
                   ' The edit menu acts on the focused field of the active panel, so focus picks
                   ' both the source and the target.
                   m.CopyToolStripMenuItem.PerformClick()
                   p.NumCh1TD.Focus()
                   m.PasteToolStripMenuItem.PerformClick()
                   Assert.Equal(p.NumCh1TW.Text, p.NumCh1TD.Text)
                   Clipboard.Clear()
                   p.NumCh1TW.Focus()
                   m.CutToolStripMenuItem.PerformClick()
                   ' Cut empties the field and puts its text on the clipboard.
                   Assert.Equal({"", "12.345"}, {p.NumCh1TW.Text, Clipboard.GetText()})
                   ' A data object in another format and an empty clipboard each make paste show
                   ' the same failure message.
                   Clipboard.SetDataObject(New DataObject("Model3800.Other", "x"))
                   m.PasteToolStripMenuItem.PerformClick()
                   Clipboard.Clear()
                   m.PasteToolStripMenuItem.PerformClick()
                   Assert.Equal({"Could not retrieve data off the clipboard.", "Could not retrieve data off the clipboard."}, Ui.Messages)
                   ' With every window closed there is nothing to cut, copy or paste.
                   m.CloseAllToolStripMenuItem.PerformClick()
                   m.CopyToolStripMenuItem.PerformClick()
                   m.PasteToolStripMenuItem.PerformClick()
                   m.CutToolStripMenuItem.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub UnpluggingAndReplugingTheInstrumentFollowTheConnection()
        App.Connected()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain
                   ' Both notices use the device interface type. With WParam &H8004, a notice for
                   ' the other path leaves the connection up, while one for this path, even
                   ' upper-cased, drops it and disables both output buttons.
                   Dim other = DeviceManagementTests.Broadcast(DeviceManagement.DBT_DEVTYP_DEVICEINTERFACE, Path.Replace("3800#", "3801#"))
                   Dim ours = DeviceManagementTests.Broadcast(DeviceManagement.DBT_DEVTYP_DEVICEINTERFACE, Path.ToUpper())
                   other.WParam = New IntPtr(&H8004) : ours.WParam = other.WParam
                   m.OnDeviceChange(other)
                   Assert.True(CaldaRen.Connected)
                   m.OnDeviceChange(ours)
                   Assert.False(CaldaRen.Connected Or m.Enable.Enabled Or m.Disable.Enabled)
                   Assert.Equal("No Connection", m.statUSB.Text)
                   ours.WParam = New IntPtr(&H8000)
                   ' With WParam &H8000 the same path marks the device as detected, but the status
                   ' says there is no communication yet.
                   m.OnDeviceChange(ours)
                   Assert.True(CaldaRen.myDeviceDetected)
                   Assert.Equal("USB Connected - No Instrument Communication", m.statUSB.Text)
                   ' The disconnected button reconnects and shows the connected button in its
                   ' place.
                   m.btDisconnected.PerformClick()
                   Assert.True(CaldaRen.Connected And m.btConnected.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitHandsTheInstrumentBackToItsFrontPanel()
        App.Start()
        Ui.Run(Sub()
                   Dim m = Forms.frmMain, p = Panel()
                   ' Clicked and typed into, a time field keeps the focus.
                   Click(p.NumCh1TD)
                   p.NumCh1TD.Controls.OfType(Of TextBox)().Single().Text = "3.5"
                   ' Exit raises no message, disposes the main window, closes the USB handle and
                   ' sends the still-focused field's text, so string 100, channel 1's TD, holds
                   ' 3.5.
                   m.ExitToolStripMenuItem.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Assert.True(m.IsDisposed And m.myUSB.myDevInfo.deviceHandle.IsClosed)
               End Sub)
        Assert.Equal(0, Device.GetByte(197))
        Assert.Equal("3.5", Device.GetString(100))
        ' Byte 197 reads 0 after exit and is set back to 1 once checked.
        Device.SetByte(197, 1)
    End Sub
End Class
