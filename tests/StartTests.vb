Imports Model3800.My.MyProject

Public Class StartTests
    <Fact>
    Public Sub StartedItFindsTheInstrumentAndShowsItsSettings()
        ' Byte 17 and string 109 are channel 2's train number and train width (bases 16 and 108
        ' plus index 1). Start-up reads them into the panel.
        Device.SetByte(17, 7)
        Device.SetString(109, "12.5")
        App.Start()
        Ui.Run(Sub()
                   Assert.Equal("Instrument Connected", Forms.frmMain.statUSB.Text)
                   Assert.True(Forms.frmPanel.Visible)
                   Assert.Equal(7D, Forms.frmPanel.NumCh2TrNum.Value)
                   Assert.Equal(12.5D, Forms.frmPanel.NumCh2TW.Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartedWithNoInstrumentItSaysSoAndStaysUsable()
        App.Start(attached:=False)
        Ui.Run(Sub()
                   Assert.Equal("No Instrument Communication.", Forms.frmMain.statUSB.Text)
                   Forms.frmMain.InstrumentControlsToolStripMenuItem.PerformClick()
                   Assert.True(Forms.frmPanel.Visible)
                   Forms.frmPanel.NumCh1TrNum.Value = 3
                   CommsMonitorTests.Open().ReadBulk.PerformClick()
               End Sub)
        ' This is checked after Run: with no instrument, neither the panel edit nor the bulk read
        ' raised a message.
        Assert.Empty(Ui.Messages)
    End Sub
End Class
