Imports Model3800.My.MyProject

Public Class CommsMonitorTests
    ''' <summary>
    ''' Shows the service menus with About's check box and opens Window > Monitor Comms with an
    ''' empty log, as its user does. Runs on the UI thread.
    ''' </summary>
    Friend Shared Function Open() As frmComm
        ' Each step goes through the same clicks a user would make. The About dialog's check box
        ' is set and confirmed with OK. The Window menu item is then clicked to open the log
        ' window.
        Dim m = Forms.frmMain
        m.AboutToolStripMenuItem.PerformClick()
        Forms.AboutBox1.ckMonEnable.Checked = True
        Forms.AboutBox1.OKButton.PerformClick()
        ' The menu item is unchecked first, so the click that follows starts from the same state
        ' whatever an earlier test left.
        m.MonitorCommsToolStripMenuItem.Checked = False
        m.MonitorCommsToolStripMenuItem.PerformClick()
        ' The log is emptied so that the assertions see only text written by this test.
        Forms.frmComm.btClear.PerformClick()
        Return Forms.frmComm
    End Function

    <Fact>
    Public Sub TypedHexGoesOutAndTheRepliesAreLogged()
        ' Byte 17 is written through the test's own connection, so the value 9 is already in the
        ' instrument when the program asks for it.
        App.Connected()
        Device.SetByte(17, 9)
        Ui.Run(Sub()
                   Dim c = Open()
                   ' This is the frame Device.Frame builds for GetByte(17): code D0, then position
                   ' 17 as the ASCII hex digits "11" (31 31). The reply carries "09" (30 39) at
                   ' offsets 3 and 4, which is the 9 set above.
                   c.txtSend.Text = "D0 31 31 00"
                   c.btnSend.PerformClick()
                   Assert.Contains("Int OUT: D0 31 31 00", c.rtbDisplay.Text)
                   Assert.Contains("Bulk In: E0 31 31 30 39", c.rtbDisplay.Text)
                   ' This is a set-byte frame for position 17 with the value "05". Send Only
                   ' writes it without reading, so the reply stays unread until Read Bulk.
                   c.txtSend.Text = "D5 31 31 30 35 00"
                   c.btnSendOnly.PerformClick()
                   Assert.DoesNotContain("was set", c.rtbDisplay.Text)
                   ' Read Bulk takes the reply left by Send Only and logs it, which is why "was
                   ' set" appears only now.
                   c.ReadBulk.PerformClick()
                   Assert.Contains("Byte 17 was set TO 5 !", c.rtbDisplay.Text)
                   Assert.Equal(5, Device.GetByte(17))
                   ' Nothing left to read: the failure is logged and the connection given up.
                   c.ReadBulk.PerformClick()
                   ' The second read finds no reply waiting, so it logs the failure and the
                   ' program's connection flag drops.
                   Assert.Contains("Bulk In FAILED", c.rtbDisplay.Text)
                   Assert.False(CaldaRen.Connected)
                   ' A command that gets no reply leaves Send ready for the next one.
                   c.txtSend.Text = "D9 30 30 00"
                   c.btnSend.PerformClick()
                   Assert.True(c.btnSend.Enabled)
                   ' Clicking Disconnected on the main window takes the connection back, as the
                   ' next assertion shows.
                   Forms.frmMain.btDisconnected.PerformClick()
                   Assert.True(CaldaRen.Connected)
               End Sub)
    End Sub

    <Fact>
    Public Sub GetAndSetAByteWordAndStringByIndex()
        App.Connected()
        Ui.Run(Sub()
                   Dim c = Open()
                   ' The Index control selects the position, and the value control matching the
                   ' button supplies what is written.
                   c.Index.Value = 17 : c.ByteVal.Value = 42 : c.SetByte.PerformClick()
                   c.Index.Value = 5 : c.WordVal.Value = 33768 : c.SetWord.PerformClick()
                   c.Index.Value = 110 : c.myString.Text = "2.5" : c.SetString.PerformClick()
                   Assert.Equal({42, 33768}, {Device.GetByte(17), Device.GetWord(5)})
                   Assert.Equal("2.5", Device.GetString(110))
                   ' New values are written directly to the instrument, so the Get buttons must
                   ' fetch them rather than reuse what was just set.
                   Device.SetByte(17, 7) : Device.SetWord(5, 31768) : Device.SetString(110, "7.25")
                   c.Index.Value = 17 : c.GetByte.PerformClick()
                   c.Index.Value = 5 : c.GetWord.PerformClick()
                   c.Index.Value = 110 : c.GetString.PerformClick()
                   ' CInt turns the stored byte into an Integer, so both elements of the compared
                   ' array have the same type.
                   Assert.Equal({7, 31768}, {CInt(CaldaRen.BYTEData(17)), CaldaRen.WORDData(5)})
                   Assert.Equal("7.25", CaldaRen.STRINGData(110))
                   Assert.Contains("Word 5 = -1 !", c.rtbDisplay.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadAllAndSendAllCarryEveryByteWordAndString()
        App.Connected()
        ' These values are placed only in the instrument, so the read-all buttons are the only way
        ' they can reach CaldaRen's arrays.
        Device.SetByte(95, 1) : Device.SetByte(179, 6) : Device.SetWord(39, 30000) : Device.SetString(171, "4.75")
        Ui.Run(Sub()
                   Dim c = Open()
                   c.AllBytes.PerformClick() : c.AllWords.PerformClick() : c.AllStrings.PerformClick()
                   Assert.Equal({1, 6, 30000}, {CInt(CaldaRen.BYTEData(95)), CInt(CaldaRen.BYTEData(179)), CaldaRen.WORDData(39)})
                   Assert.Equal("4.75", CaldaRen.STRINGData(171))
                   ' The local copies are changed and the instrument's values are cleared. The
                   ' send-all buttons must then carry the local values over for the checks below
                   ' to pass.
                   CaldaRen.BYTEData(87) = 1 : CaldaRen.WORDData(39) = 31000 : CaldaRen.STRINGData(171) = "3.5"
                   Device.SetByte(87, 0) : Device.SetWord(39, 0) : Device.SetString(171, "")
                   ' Each send-all finds endLoad set by the progress bar the last load closed.
                   c.SallBytes.PerformClick()
                   Assert.Equal({1, 3}, {Device.GetByte(87), Device.GetByte(171)})
                   c.SallWords.PerformClick()
                   Assert.Equal(31000, Device.GetWord(39))
                   c.SallStrings.PerformClick()
                   Assert.Equal("3.5", Device.GetString(171))
               End Sub)
    End Sub

    <Fact>
    Public Sub SetNameWritesSerialAndRevisionsAndClearEmptiesTheLog()
        App.Connected()
        Device.SetByte(196, 0)
        Ui.Run(Sub()
                   Dim c = Open()
                   ' The numeric control writes its value straight into CaldaRen.commwait. It is
                   ' set back to 1 before the name is sent.
                   c.nmCommWait.Value = 20
                   Assert.Equal(20, CaldaRen.commwait)
                   c.nmCommWait.Value = 1
                   c.mySN.Text = "SN-42" : c.txtFPGA.Text = "2.1" : c.txtCom.Text = "7" : c.txtAmulet.Text = "3.3" : c.txtMCU.Text = "9"
                   c.btSetName.PerformClick()
                   ' The serial number goes to string 189 and the four revision boxes go to
                   ' strings 181 to 184.
                   Assert.Equal({"SN-42", "2.1", "7", "3.3", "9"}, {Device.GetString(189), Device.GetString(181), Device.GetString(182), Device.GetString(183), Device.GetString(184)})
                   Assert.Equal(1, Device.GetByte(196))
                   Assert.Contains("RPC Call 1", c.rtbDisplay.Text)
                   c.btClear.PerformClick()
                   Assert.Equal("", c.rtbDisplay.Text)
               End Sub)
    End Sub
End Class
