Imports System.Globalization
Imports System.Reflection
Imports Model3800.My.MyProject

''' <summary>The instrument panel (frmPanel), driven as its user drives it.</summary>
Public Class PanelTests
    <Fact>
    Public Sub TheEightChannelsStandSideBySideShowingTheInstrumentsSettings()
        ' Every channel i (0 to 7) is seeded with distinct values, so a value shown in the wrong
        ' column fails: trigger index i+1 at byte 8+i, train number 10+i at byte 16+i, train width
        ' "(i+1).5" at string 108+i and amplitude word 32768+100*(i+1).
        For i = 0 To 7
            Device.SetByte(8 + i, i + 1)
            Device.SetByte(16 + i, 10 + i)
            Device.SetString(108 + i, (i + 1) & ".5")
            Device.SetWord(8 + i, 32768 + 100 * (i + 1))
        Next
        App.Start()
        Ui.Run(Sub()
                   Dim p = Forms.frmPanel
                   ' Panel9 ends where channel 1's column starts and PanelLblR starts where
                   ' channel 8's ends, so the eight columns sit between them.
                   Assert.Equal(p.Panel9.Right, p.Panel1.Left)
                   For ch = 1 To 8
                       Dim pnl = Find(Of Panel)("Panel" & ch)
                       Assert.Same(p, pnl.Parent)
                       ' Columns are 110 pixels apart, so channel 4 starts 330 pixels to the right
                       ' of channel 1.
                       Assert.Equal(p.Panel1.Left + 110 * (ch - 1), pnl.Left)
                       Assert.Equal(110, pnl.Width)
                       Assert.Equal(ch, Find(Of ComboBox)("CbCh" & ch & "Trig").SelectedIndex)
                       Assert.Equal(9D + ch, Num(ch, "TrNum").Value)
                       Assert.Equal(ch + 0.5D, Num(ch, "TW").Value)
                       ' The amplitude word is 32768 plus millivolts, shown in volts. Channel 3's
                       ' word 33068 is 300 mV, which shows as 0.3 V, hence ch/10.
                       Assert.Equal(ch / 10D, Num(ch, "AP").Value)
                   Next
                   Assert.Equal(p.Panel8.Right, p.PanelLblR.Left)
               End Sub)
    End Sub

    <Fact>
    Public Sub StatusTriggerGateSyncWaveTrainNumberAndSlopeReachTheInstrument()
        App.Connected()
        Ui.Run(Sub()
                   For ch = 1 To 8
                       Dim i = ch - 1
                       Dim stat = Find(Of CheckBox)("ckCh" & ch & "Stat")
                       ' Switching the check off and then on makes it change whatever its starting
                       ' state was. Byte i follows the check as 1 or 0.
                       stat.Checked = False
                       stat.Checked = True
                       Assert.Equal(1, Device.GetByte(i))
                       ' The trigger, gate and sync indexes go unchanged to bytes 8+i, 64+i and
                       ' 80+i.
                       Dim combos = {"Trig", "Gate", "Sync"}, bases = {8, 64, 80}
                       For k = 0 To 2
                           Dim cb = Find(Of ComboBox)("CbCh" & ch & combos(k))
                           ' Flipping between 0 and 1 guarantees a real change, so the handler
                           ' runs on every pass.
                           cb.SelectedIndex = If(cb.SelectedIndex = 1, 0, 1)
                           Assert.Equal(cb.SelectedIndex, Device.GetByte(bases(k) + i))
                       Next
                       Dim wave = Find(Of ComboBox)("CbCh" & ch & "Wave")
                       wave.SelectedIndex = If(wave.SelectedIndex = 3, 1, 3)
                       ' The wave form is sent mapped rather than as its index: index 3 sends 5
                       ' and index 1 sends 2, both to byte 32+i.
                       Assert.Equal(If(wave.SelectedIndex = 3, 5, 2), Device.GetByte(32 + i))
                       Dim train = Num(ch, "TrNum")
                       train.Value = If(train.Value = 7, 8, 7)
                       Assert.Equal(CInt(train.Value), Device.GetByte(16 + i))
                       Dim down = Find(Of RadioButton)("rbCh" & ch & "Sdec")
                       ' Clicks whichever slope button is not checked. Byte 48+i then holds 1 for
                       ' decreasing and 0 for increasing.
                       Find(Of RadioButton)(If(down.Checked, "rbCh" & ch & "Sinc", "rbCh" & ch & "Sdec")).PerformClick()
                       Assert.Equal(If(down.Checked, 1, 0), Device.GetByte(48 + i))
                       stat.Checked = False
                       Assert.Equal(0, Device.GetByte(i))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ATimeTypedInSecondsReachesTheInstrumentInMilliseconds()
        App.Connected()
        Ui.Run(Sub()
                   For ch = 1 To 8
                       Dim units = Find(Of ComboBox)("cbUnitsCh" & ch, Forms.frmUnitsRes)
                       ' Unit index 0 is seconds. A value of 0.0025 s is sent as 2.5 to string
                       ' 124+i, and index 1 shows the same 2.5 back in milliseconds.
                       units.SelectedIndex = 0
                       TypeInto(Num(ch, "PD"), "0.0025")
                       Assert.Equal(2.5D, Dec(Device.GetString(124 + ch - 1)))
                       units.SelectedIndex = 1
                       Assert.Equal(2.5D, Num(ch, "PD").Value)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ATimeTypedPastItsFieldsLimitReachesTheInstrumentAsTheFieldShowsIt()
        App.Connected()
        Ui.Run(Sub()
                   For ch = 1 To 8
                       Dim period = Num(ch, "TP")
                       ' A value one above the maximum is clamped by the field, and string 116+i
                       ' receives the clamped maximum, not the typed text.
                       TypeInto(period, (period.Maximum + 1).ToString())
                       Assert.Equal(period.Maximum, Dec(Device.GetString(116 + ch - 1)))
                       ' An emptied field sends nothing while clicked into, and gives 0 on leaving.
                       period.Focus()
                       ' A NumericUpDown hosts its edit box as a child TextBox. Single throws if
                       ' there is not exactly one.
                       Dim box = period.Controls.OfType(Of TextBox)().Single()
                       box.Text = ""
                       Click(box)
                       Assert.Equal(period.Maximum, Dec(Device.GetString(116 + ch - 1)))
                       TypeInto(period, "")
                       Assert.Equal(0D, Dec(Device.GetString(116 + ch - 1)))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub AnAmplitudeInEitherVoltageUnitReachesTheInstrumentAndBiPulseMirrorsIt()
        App.Connected()
        Ui.Run(Sub()
                   For ch = 1 To 8
                       Dim i = ch - 1
                       Find(Of ComboBox)("CbCh" & ch & "Wave").SelectedIndex = 0
                       Dim volts = Find(Of ComboBox)("cbVUnitsCh" & ch), bi = Find(Of CheckBox)("ckCh" & ch & "BiPulse")
                       bi.Checked = False
                       ' Voltage unit index 1 takes millivolts and index 0 takes volts. Either way
                       ' the word at 8+i is 32768 plus millivolts, so 1500 mV and 2.25 V give
                       ' offsets of 1500 and 2250.
                       volts.SelectedIndex = 1
                       TypeInto(Num(ch, "AP"), "1500")
                       Assert.Equal(32768 + 1500, Device.GetWord(8 + i))
                       ' Bipulse writes the mirror, 32768 minus the same offset, to word 16+i and
                       ' shows the amplitude negated in the AN field.
                       bi.Checked = True
                       Assert.Equal(32768 - 1500, Device.GetWord(16 + i))
                       volts.SelectedIndex = 0
                       TypeInto(Num(ch, "AP"), "2.25")
                       Assert.Equal(32768 + 2250, Device.GetWord(8 + i))
                       Assert.Equal(32768 - 2250, Device.GetWord(16 + i))
                       Assert.Equal(-2.25D, Num(ch, "AN").Value)
                       ' The offset is not mirrored.
                       TypeInto(Num(ch, "AO"), "1")
                       ' The offset field writes word i, with 1 V giving 32768+1000. It leaves
                       ' both amplitude words and AN as they were.
                       Assert.Equal(32768 + 1000, Device.GetWord(i))
                       Assert.Equal({32768 + 2250, 32768 - 2250}, {Device.GetWord(8 + i), Device.GetWord(16 + i)})
                       Assert.Equal(-2.25D, Num(ch, "AN").Value)
                       bi.Checked = False
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub SquareDerivesThePulseAndTrainPeriodsAndSendsThem()
        App.Connected()
        Ui.Run(Sub()
                   For ch = 1 To 8
                       Dim i = ch - 1
                       Dim pulse = Find(Of CheckBox)("ckCh" & ch & "SquarePW"), all = Find(Of CheckBox)("ckCh" & ch & "SquareAll")
                       all.Checked = False
                       pulse.Checked = False
                       Find(Of ComboBox)("CbCh" & ch & "Wave").SelectedIndex = 0
                       ' With PW 0.1, PI 0.05 and PD 0.2 ms, the square pulse option derives
                       ' 2*0.1+0.05+0.2 = 0.45 into string 140+i. The square train option then
                       ' copies that to the train width at 108+i and sets the train period at
                       ' 116+i to that value plus TD, giving 1.45.
                       TypeInto(Num(ch, "PW"), "0.1")
                       TypeInto(Num(ch, "PI"), "0.05")
                       TypeInto(Num(ch, "PD"), "0.2")
                       TypeInto(Num(ch, "TD"), "1")
                       pulse.Checked = True
                       Assert.Equal(0.45D, Dec(Device.GetString(140 + i)))
                       all.Checked = True
                       Assert.Equal(0.45D, Dec(Device.GetString(108 + i)))
                       Assert.Equal(1.45D, Dec(Device.GetString(116 + i)))
                       ' A new PW redoes the sums while both options stay checked: 2*0.2+0.05+0.2
                       ' = 0.65, and 0.65+1 = 1.65.
                       TypeInto(Num(ch, "PW"), "0.2")
                       Assert.Equal(0.65D, Dec(Device.GetString(140 + i)))
                       Assert.Equal(0.65D, Dec(Device.GetString(108 + i)))
                       Assert.Equal(1.65D, Dec(Device.GetString(116 + i)))
                       Assert.Equal(1.65D, Num(ch, "TP").Value)
                       ' In seconds the derived times still reach the instrument in milliseconds.
                       Dim units = Find(Of ComboBox)("cbUnitsCh" & ch, Forms.frmUnitsRes)
                       units.SelectedIndex = 0
                       ' 0.0003 s is 0.3 ms, so the sums send 0.85 and 1.85 ms, while TP shows
                       ' 1.85 ms as 0.00185 s.
                       TypeInto(Num(ch, "PW"), "0.0003")
                       Assert.Equal({0.85D, 0.85D, 1.85D}, {Dec(Device.GetString(140 + i)), Dec(Device.GetString(108 + i)), Dec(Device.GetString(116 + i))})
                       Assert.Equal(0.00185D, Num(ch, "TP").Value)
                       ' Units and both square options are reset, so the next channel starts in
                       ' milliseconds with neither option checked.
                       units.SelectedIndex = 1
                       all.Checked = False
                       pulse.Checked = False
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub TheTimingCheckMarksABrokenRuleAndClickingTheMarkExplainsIt()
        ' Field, bad value, wave form, the status bar's short form, and the explanation.
        Dim cases = {({"PP", "2.9", "0", "PP>=2*PW+PI+PD ", "Pulse Period must be > 2 * Pulse Width"}),
                     ({"PW", "0", "0", "PW=0 ", "Pulse Width must be greater than 0"}),
                     ({"TW", "2.9", "0", "TW>=PP ", "Train Width must be > or = Pulse Period"}),
                     ({"TP", "3.9", "0", "TP>=TW+TD ", "Train Period must be > or =  Train Width + Train Delay"}),
                     ({"PP", "1.5", "1", "PP>=PW+PD ", "Pulse Period must be >  Pulse Width + Pulse Delay"})}
        ' These are pairs of field name and value that satisfy every rule for wave index 0: PP 3
        ' equals 2*1+0.5+0.5, TW 3 equals PP, and TP 4 equals TW+TD.
        Dim good = {"PD", "0.5", "PW", "1", "PI", "0.5", "PP", "3", "TD", "1", "TW", "3", "TP", "4"}
        App.Connected()
        Ui.Run(Sub()
                   For ch = 1 To 8
                       Dim mark = Find(Of PictureBox)("imgCh" & ch & "Status"), wave = Find(Of ComboBox)("CbCh" & ch & "Wave")
                       Find(Of CheckBox)("ckCh" & ch & "SquareAll").Checked = False
                       Find(Of CheckBox)("ckCh" & ch & "SquarePW").Checked = False
                       wave.SelectedIndex = 0
                       For k = 0 To good.Length - 1 Step 2
                           TypeInto(Num(ch, good(k)), good(k + 1))
                       Next
                       For Each c In cases
                           ' Each case starts from the good values, so the status text stays empty
                           ' until the bad value is typed. Each case breaks one rule by the
                           ' smallest step, for example TP 3.9 against TW+TD = 4.
                           wave.SelectedIndex = CInt(c(2))
                           Assert.Equal("", Forms.frmMain.StatTime.Text)
                           TypeInto(Num(ch, c(0)), c(1))
                           ' The short form keeps its trailing space. With wave index 1 the check
                           ' compares PP with PW+PD, 1+0.5, and a period equal to 1.5 is already
                           ' marked.
                           Assert.Equal(c(3), Forms.frmMain.StatTime.Text)
                           Ui.Clear()
                           Click(mark)
                           ' Clicking the mark shows one message holding the explanation. After
                           ' the good value is restored, a second click adds no message, so the
                           ' count stays at one.
                           Assert.Contains(c(4), Assert.Single(Ui.Messages))
                           ' Array.IndexOf finds the field's name among the pairs, and the next
                           ' entry is its good value; for example, PP at position 6 gives "3".
                           TypeInto(Num(ch, c(0)), good(Array.IndexOf(good, c(0)) + 1))
                           Click(mark)
                           Assert.Single(Ui.Messages)
                       Next
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ARunningChannelStaysOffWhileAWaveOrSquareChangeBreaksATimingRule()
        ' Monophasic timings whose pulse period is too short for biphasic.
        Dim good = {"PD", "0.5", "PW", "1", "PI", "0.5", "PP", "2", "TD", "1", "TW", "2.5", "TP", "4"}
        App.Connected()
        Ui.Run(Sub()
                   For ch = 1 To 8
                       Dim i = ch - 1, wave = Find(Of ComboBox)("CbCh" & ch & "Wave")
                       Dim pulse = Find(Of CheckBox)("ckCh" & ch & "SquarePW"), all = Find(Of CheckBox)("ckCh" & ch & "SquareAll")
                       all.Checked = False
                       pulse.Checked = False
                       ' Wave index 1 needs only PP >= PW+PD = 1.5, so PP 2 holds. Index 0 needs
                       ' 2*PW+PI+PD = 3, so the channel's status byte drops to 0 until index 1 is
                       ' chosen again.
                       wave.SelectedIndex = 1
                       For k = 0 To good.Length - 1 Step 2
                           TypeInto(Num(ch, good(k)), good(k + 1))
                       Next
                       Find(Of CheckBox)("ckCh" & ch & "Stat").Checked = True
                       wave.SelectedIndex = 0
                       Assert.Equal(0, Device.GetByte(i))
                       wave.SelectedIndex = 1
                       Assert.Equal(1, Device.GetByte(i))
                       wave.SelectedIndex = 0
                       ' The derived pulse period of 3 outgrows the train width.
                       pulse.Checked = True
                       Assert.Equal(0, Device.GetByte(i))
                       ' The square train option sets TW to the derived 3 and TP to 3+1 = 4, so
                       ' every rule holds and the channel runs again.
                       all.Checked = True
                       Assert.Equal(1, Device.GetByte(i))
                       ' A pulse period typed too short, then the square train option taken again.
                       all.Checked = False
                       pulse.Checked = False
                       TypeInto(Num(ch, "PP"), "2")
                       all.Checked = True
                       ' The wave is still index 0 here, so a typed period of 2 is under 3 and the
                       ' channel stays off.
                       Assert.Equal(0, Device.GetByte(i))
                       all.Checked = False
                       Find(Of CheckBox)("ckCh" & ch & "Stat").Checked = False
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub TheContextMenusSetTheTimeAndVoltageStepsOfTheFieldClicked()
        App.Connected()
        Ui.Run(Sub()
                   Dim p = Forms.frmPanel
                   For ch = 1 To 8
                       Dim units = Find(Of ComboBox)("cbUnitsCh" & ch, Forms.frmUnitsRes), volts = Find(Of ComboBox)("cbVUnitsCh" & ch)
                       Find(Of ComboBox)("CbCh" & ch & "Res", Forms.frmUnitsRes).SelectedIndex = 0
                       units.SelectedIndex = 0
                       volts.SelectedIndex = 1
                       ' With resolution 0, seconds and millivolts, the 100 step on the time field
                       ' becomes 100 us written in seconds (0.0001). The 100 mV step on the
                       ' amplitude field is 100 in its millivolt units.
                       RightClick(Num(ch, "TW"))
                       p.Inc100ToolStripMenuItem.PerformClick()
                       Assert.Equal(0.0001D, Num(ch, "TW").Increment)
                       RightClick(Num(ch, "AP"))
                       p.Inc100mVToolStripMenuItem.PerformClick()
                       Assert.Equal(100D, Num(ch, "AP").Increment)
                       units.SelectedIndex = 1
                       volts.SelectedIndex = 0
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub AFieldCopiedFromTheContextMenuPastesIntoAnotherAndIsSentOnLeaving()
        App.Connected()
        Ui.Run(Sub()
                   Dim p = Forms.frmPanel
                   TypeInto(p.NumCh1TW, "7.5")
                   RightClick(p.NumCh1TW)
                   ' Pasting changes only the field's text. The value goes out when focus leaves
                   ' the field, to string 102, which is channel 3's slot in the group starting at
                   ' 100.
                   p.CopyToolStripMenuItem.PerformClick()
                   RightClick(p.NumCh3TD)
                   p.PasteToolStripMenuItem.PerformClick()
                   Assert.Equal(7.5D, Dec(p.NumCh3TD.Text))
                   p.ckCh1Stat.Focus()
                   Assert.Equal(7.5D, Dec(Device.GetString(102)))
                   ' With the clipboard emptied, paste reports the failure as a message instead of
                   ' changing the field.
                   Clipboard.Clear()
                   RightClick(p.NumCh3TD)
                   p.PasteToolStripMenuItem.PerformClick()
                   Assert.Equal({"Could not retrieve data off the clipboard."}, Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyChannelPastesIntoTheChannelClickedAndPasteAllIntoEveryChannel()
        App.Connected()
        Ui.Run(Sub()
                   Dim p = Forms.frmPanel
                   TypeInto(p.NumCh2TW, "6.5")
                   p.CbCh2Trig.SelectedIndex = 3
                   p.cbVUnitsCh2.SelectedIndex = 0
                   TypeInto(p.NumCh2AP, "2.5")
                   TypeInto(p.NumCh4TW, "4.5")
                   ' A right click on a channel's panel or label picks that channel: Panel2 copies
                   ' channel 2, and lbChCh5 receives it into channel 5.
                   RightClick(p.Panel2)
                   p.CopyChannel.PerformClick()
                   RightClick(p.lbChCh5)
                   p.PasteChannel.PerformClick()
                   Assert.Equal(6.5D, p.NumCh5TW.Value)
                   Assert.Equal(3, p.CbCh5Trig.SelectedIndex)
                   Assert.Equal(2.5D, p.NumCh5AP.Value)
                   ' The program-side data for channel 2 (index 1) must equal the instrument's
                   ' values for channel 5 (index 4) in every group of eight: bytes 0 to 87,
                   ' strings 100 to 171 and words 0 to 39.
                   For k = 0 To 10
                       Assert.Equal(CaldaRen.BYTEData(8 * k + 1), CByte(Device.GetByte(8 * k + 4)))
                   Next
                   For k = 0 To 8
                       Assert.Equal(CaldaRen.STRINGData(100 + 8 * k + 1), Device.GetString(100 + 8 * k + 4))
                   Next
                   For k = 0 To 4
                       Assert.Equal(CaldaRen.WORDData(8 * k + 1), Device.GetWord(8 * k + 4))
                   Next
                   ' Channel 4's train width at string 111 keeps its 4.5, so only the target
                   ' channel changed.
                   Assert.Equal(4.5D, Dec(Device.GetString(111)))
                   RightClick(p.Panel7)
                   p.PasteAll.PerformClick()
                   ' Paste All writes the copied channel into every channel: TW 6.5 to strings 108
                   ' to 115, trigger 3 to bytes 8 to 15, and the 2.5 V amplitude as word
                   ' 32768+2500 to words 8 to 15.
                   For ch = 1 To 8
                       Assert.Equal(6.5D, Num(ch, "TW").Value)
                       Assert.Equal(6.5D, Dec(Device.GetString(107 + ch)))
                       Assert.Equal(3, Device.GetByte(7 + ch))
                       Assert.Equal(32768 + 2500, Device.GetWord(7 + ch))
                   Next
                   Assert.True(Forms.frmMain.Enabled)
               End Sub)
    End Sub

    Private Shared Function Num(ByVal ch As Integer, ByVal field As String) As NumericUpDown
        ' Builds a control name such as NumCh3TW from the channel number and the field suffix.
        Return Find(Of NumericUpDown)("NumCh" & ch & field)
    End Function

    Private Shared Function Dec(ByVal text As String) As Decimal
        ' The invariant culture makes the instrument's strings, which are written with a point,
        ' parse the same under any current culture.
        Return Decimal.Parse(text, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Clears a field's edit box, types into it key by key and moves on, which raises its Leave.</summary>
    Friend Shared Sub TypeInto(ByVal field As NumericUpDown, ByVal text As String)
        field.Focus()
        Dim box = field.Controls.OfType(Of TextBox)().Single()
        ' k runs to Length, not Length-1. The first pass empties the box and the last sets the
        ' full text, with each prefix in between firing the box's TextChanged as typing would. An
        ' empty text gives one pass that just clears the box.
        For k = 0 To text.Length
            box.Text = text.Substring(0, k)
        Next
        ' Focusing the channel 1 status check takes the focus away from the field, and that is
        ' what sends the value.
        Forms.frmPanel.ckCh1Stat.Focus()
    End Sub

    ''' <summary>
    ''' A right click: focus, then the WM_CONTEXTMENU that opens the control's menu. On a field it goes,
    ''' as here, to the field's spinner, which opens the field's menu as its source.
    ''' </summary>
    Private Shared Sub RightClick(ByVal c As Control)
        c.Focus()
        If TypeOf c Is NumericUpDown Then c = c.Controls.OfType(Of Control)().Single(Function(x) TypeOf x IsNot TextBox)
        ' wParam is the control's handle and lParam is -1, the value used when the menu is not
        ' opened at a mouse point.
        WndProc(c, Message.Create(c.Handle, &H7B, c.Handle, New IntPtr(-1)))
    End Sub

    Friend Shared Sub Click(ByVal c As Control)
        ' These are the left button down and up messages (0x201, 0x202). lParam packs the client
        ' point with x in the low word and y in the high word, here 5 and 5.
        WndProc(c, Message.Create(c.Handle, &H201, IntPtr.Zero, New IntPtr(&H50005)))
        WndProc(c, Message.Create(c.Handle, &H202, IntPtr.Zero, New IntPtr(&H50005)))
    End Sub

    Private Shared Sub WndProc(ByVal c As Control, ByVal m As Message)
        ' Control.WndProc is protected, so it is invoked by reflection. The message is handled at
        ' once on this thread rather than posted to the queue.
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {m})
    End Sub
End Class
