Imports System.Drawing
Imports System.Reflection
Imports Model3800.My.MyProject

''' <summary>
''' File > Load and Save to Flash, the toolbar's Enable, Disable, Connected, Disconnected, Upload
''' and Download, the status text's reload and Tools > Set LCD in Control.
''' </summary>
Public Class InstrumentMenuTests
    ''' <summary>Answers the program's dialog of type T: chooses in it, then OK.</summary>
    Private Shared Function Answer(Of T As Form)(ByVal choose As Action(Of T)) As Func(Of Form, Boolean)
        ' The answer returns False for any form of another type, leaving that form unanswered by
        ' this one.
        Return Function(f As Form)
                   If TypeOf f IsNot T Then Return False
                   choose(DirectCast(f, T))
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub LoadRamReadsTheInstrumentsWorkingSettings()
        App.Connected()
        Device.SetByte(17, 9)
        Device.SetString(109, "4.5")
        Ui.Run(Sub()
                   ' The first radio button in the load dialog selects the working settings, which
                   ' is what puts "-- RAM" at the end of the title.
                   Ui.Answers.Enqueue(Answer(Of frmLoad)(Sub(d)
                                                             d.rbLoad0.Checked = True
                                                             d.OK_Button.PerformClick()
                                                         End Sub))
                   Forms.frmMain.mnuLoad.PerformClick()
                   Assert.Equal(9D, Forms.frmPanel.NumCh2TrNum.Value)
                   Assert.Equal(4.5D, Forms.frmPanel.NumCh2TW.Value)
                   Assert.EndsWith("-- RAM", Forms.frmMain.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveToFlashKeepsSettingsAndNameThatLoadingTheSlotBringsBack()
        App.Connected()
        Ui.Run(Sub()
                   ' The panel holds 12 when the save dialog is answered with slot 3 and a name
                   ' for it.
                   Forms.frmPanel.NumCh2TrNum.Value = 12
                   Ui.Answers.Enqueue(Answer(Of frmSave)(Sub(d)
                                                             d.rbLoad3.Checked = True
                                                             d.Name3.Text = "Twelve trains"
                                                             d.OK_Button.PerformClick()
                                                         End Sub))
                   Forms.frmMain.mnuSaveFlash.PerformClick()
                   ' The panel is changed to 5, so the 12 seen after loading can only have come
                   ' from the slot.
                   Forms.frmPanel.NumCh2TrNum.Value = 5
                   Ui.Answers.Enqueue(Answer(Of frmLoad)(Sub(d)
                                                             Assert.Equal("Twelve trains", d.Name3.Text)
                                                             d.rbLoad3.Checked = True
                                                             d.OK_Button.PerformClick()
                                                         End Sub))
                   Forms.frmMain.mnuLoad.PerformClick()
                   Assert.Equal(12D, Forms.frmPanel.NumCh2TrNum.Value)
                   Assert.EndsWith("-- Flash #3 Twelve trains", Forms.frmMain.Text)
               End Sub)
        ' Byte 196 records the slot and string 174 its name. Byte 17 is channel 2 of the
        ' train-number row: row 2 times 8, plus 1.
        Assert.Equal(3, Device.GetByte(196))
        Assert.Equal("Twelve trains", Device.GetString(174))
        Assert.Equal(12, Device.GetByte(17))
    End Sub

    <Fact>
    Public Sub EnableAndDisableSwitchTheOutputsAndColourOrGreyThePanelsButtons()
        ' Byte 199 is cleared before the program starts, so the outputs begin switched off and the
        ' panel starts grey.
        Device.SetByte(199, 0)
        App.Start()
        ' The placeholder images: the grey ones flat grey, the coloured ones transparent.
        Dim grey = Function(c As ButtonBase) CType(c.Image, Bitmap).GetPixel(8, 8).A = 255
        Ui.Run(Sub()
                   Dim main = Forms.frmMain, panel = Forms.frmPanel
                   Assert.True(grey(panel.ckCh1Stat) And grey(panel.btnCh8Mtrig))
                   main.Enable.PerformClick()
                   Assert.Equal(1, Device.GetByte(199))
                   Assert.True(main.Disable.Visible And Not main.Enable.Visible)
                   Assert.False(grey(panel.ckCh1Stat) Or grey(panel.ckCh8Stat) Or grey(panel.btnCh1Mtrig) Or grey(panel.btnCh8Mtrig))
                   main.Disable.PerformClick()
                   Assert.Equal(0, Device.GetByte(199))
                   Assert.True(main.Enable.Visible And Not main.Disable.Visible)
                   Assert.True(grey(panel.ckCh1Stat) And grey(panel.ckCh8Stat) And grey(panel.btnCh1Mtrig) And grey(panel.btnCh8Mtrig))
               End Sub)
    End Sub

    <Fact>
    Public Sub DisconnectLeavesTheInstrumentToItsPanelAndConnectTakesItBack()
        App.Connected()
        Ui.Run(Sub()
                   Dim main = Forms.frmMain
                   ' Clicking Connected gives up the link by writing 0 to byte 197. Loading and
                   ' uploading are then disabled.
                   main.btConnected.PerformClick()
                   Assert.Equal(0, Device.GetByte(197))
                   Assert.Equal("No Instrument Communication", main.statUSB.Text)
                   Assert.True(main.btDisconnected.Visible And Not main.btUpload.Enabled And Not main.mnuLoad.Enabled)
                   ' On the instrument its user sets the interface to computer again.
                   Device.SetByte(197, 1)
                   main.btDisconnected.PerformClick()
                   Assert.True(main.btConnected.Visible And main.btUpload.Enabled And main.btDownload.Enabled)
                   Assert.Equal("Instrument Connected - Upload or Download Necessary", main.statUSB.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub UploadDownloadAndADoubleClickOnTheStatusMoveTheSettings()
        App.Connected()
        Device.SetByte(17, 6)
        ' The panel is checked in a second Run call, after the upload's Run has returned, and the
        ' upload leaves exactly one message.
        Ui.Run(Sub() Forms.frmMain.btUpload.PerformClick())
        Ui.Run(Sub() Assert.Equal(6D, Forms.frmPanel.NumCh2TrNum.Value))
        Assert.StartsWith("Please make sure the instrument is connected", Assert.Single(Ui.Messages))
        ' Changed on the instrument behind the program, then set back from it.
        Device.SetByte(17, 2)
        Ui.Run(Sub() Forms.frmMain.btDownload.PerformClick())
        ' Download writes the panel's 6 back over the 2 changed on the instrument.
        Assert.Equal(6, Device.GetByte(17))
        Device.SetByte(17, 8)
        Ui.Run(Sub()
                   ' ToolStripItem offers no public way to double-click it, so its protected
                   ' OnDoubleClick is invoked by reflection to raise the event.
                   GetType(ToolStripItem).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.frmMain.statUSB, {EventArgs.Empty})
                   Assert.Equal(8D, Forms.frmPanel.NumCh2TrNum.Value)
                   Assert.Equal("Instrument Connected", Forms.frmMain.statUSB.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SetLcdInControlHandsTheInstrumentBackToItsPanel()
        App.Connected()
        ' The Finally block restarts the program even when an assertion fails, because Set LCD
        ' leaves it without communication.
        Try
            Ui.Run(Sub()
                       Forms.frmMain.mnuLCD.PerformClick()
                       Assert.Equal("No Instrument Communication", Forms.frmMain.statUSB.Text)
                       Assert.False(Forms.frmMain.mnuLoad.Enabled Or Forms.frmMain.mnuSaveFlash.Enabled)
                   End Sub)
            Assert.Equal(0, Device.GetByte(197))
        Finally
            App.Start()
        End Try
    End Sub
End Class
