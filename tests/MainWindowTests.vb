Imports Model3800.My.MyProject

Public Class MainWindowTests
    <Fact>
    Public Sub AboutShowsTheProductAndTheInstrumentsFirmwareAndSerialNumber()
        App.Connected()
        ' The About box joins strings 181 to 184 with hyphens in that order, so 1.2, 3, 4.5 and 6
        ' show as 1.2-3-4.5-6, and string 189 is shown as the instrument name.
        Device.SetString(181, "1.2")
        Device.SetString(182, "3")
        Device.SetString(183, "4.5")
        Device.SetString(184, "6")
        Device.SetString(189, "SN3800-17")
        Ui.Run(Sub()
                   Forms.frmMain.AboutToolStripMenuItem.PerformClick()
                   Dim about = Forms.AboutBox1
                   Assert.True(about.Visible)
                   Assert.Equal("Model 3800 Stimulator", about.LabelProductName.Text)
                   Assert.Equal("Version 1.0.0.0", about.LabelVersion.Text)
                   Assert.Equal("1.2-3-4.5-6", about.LabelFirmware.Text)
                   Assert.Equal("SN3800-17", about.LabelInstrumentName.Text)
                   about.OKButton.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub UnitsAndResolutionRescaleAChannelAndSendItsResolution()
        App.Connected()
        Ui.Run(Sub()
                   Dim units = Forms.frmUnitsRes, panel = Forms.frmPanel
                   ' A load leaves the window shown; its user closes it first.
                   If units.Visible Then units.Close()
                   Forms.frmMain.UnitsAndResolutionToolStripMenuItem.PerformClick()
                   Assert.True(units.Visible)
                   ' String 108 holds channel 1's train width in milliseconds, parsed with the
                   ' invariant culture. Unit index 0 shows it in seconds and index 2 in
                   ' microseconds, so 2.5 would show as 0.0025 s and then 2500 us.
                   Dim ms As Decimal = Decimal.Parse(CaldaRen.STRINGData(108), Globalization.CultureInfo.InvariantCulture)
                   units.cbUnitsCh1.SelectedIndex = 0
                   Assert.Equal(ms / 1000, panel.NumCh1TW.Value)
                   Assert.Equal("s", panel.lbTrainCh1.Text)
                   units.cbUnitsCh1.SelectedIndex = 2
                   Assert.Equal(ms * 1000, panel.NumCh1TW.Value)
                   Assert.Equal("us", panel.lbTrainCh1.Text)
                   ' Milliseconds are restored before the resolution changes, so the maximum read
                   ' next is the millisecond one.
                   units.cbUnitsCh1.SelectedIndex = 1
                   Dim limit As Decimal = panel.NumCh1TW.Maximum
                   ' Resolution index 2 raises the field's maximum a hundredfold and sends the
                   ' index itself to byte 72. Index 0 is put back afterwards.
                   units.CbCh1Res.SelectedIndex = 2
                   Assert.Equal(limit * 100, panel.NumCh1TW.Maximum)
                   Assert.Equal(2, Device.GetByte(72))
                   units.CbCh1Res.SelectedIndex = 0
                   units.Close()
                   Assert.False(units.Visible)
                   Assert.False(Forms.frmMain.UnitsAndResolutionToolStripMenuItem.Checked)
               End Sub)
    End Sub
End Class
