Imports System.IO
Imports System.Linq
Imports Model3800.My.MyProject

''' <summary>File > New, Open, Save and Save As, and the checks a settings file passes on opening.</summary>
Public Class FileTests
    Private Shared ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Model3800-" & Path.GetRandomFileName())).FullName
    Private Shared ReadOnly Head As String = String.Join(vbTab, {""}.Concat(Enumerable.Range(1, 8).Select(Function(c) "ch" & c)))
    Private Shared ReadOnly RowNames() As String = ("Status|TriggerSource|TrainNumber|SIU Scaling|Waveform Type|ACCoupling|SpacingChangePolarity|OutputCombination|GateConnection|TimingResolution|SyncOut|" &
        "TrainDelay|TrainWidth|TrainPeriod|PulseDelay|PulseWidth|PulsePeriod|PulseInterphase|SpacingStart|SpacingChange|" &
        "AmpOffsetValue|AmpPositivePulse|AmpNegativePulse|AmpChangeValue|AmpStartValue").Split("|"c)

    ''' <summary>
    ''' Writes a settings file in the program's format: the header, then the 25 named rows of eight
    ''' channel values, 0 (bytes, amplitudes) or 1 (times), but for channel 2's values given as
    ''' row name, value pairs.
    ''' </summary>
    Private Shared Function SettingsFile(ByVal name As String, ParamArray ch2() As String) As String
        Dim lines As New List(Of String) From {Head}
        For k = 0 To 24
            Dim v = Enumerable.Repeat(If(k > 10 And k < 20, "1", "0"), 8).ToArray()
            Dim given = Array.IndexOf(ch2, RowNames(k))
            If given >= 0 Then v(1) = ch2(given + 1)
            lines.Add(RowNames(k) & vbTab & String.Join(vbTab, v))
        Next
        Dim file = Path.Combine(Folder, name)
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>
    ''' Answers Mono's file dialog: the name typed in its file name box (the combo box one can type
    ''' in, not the file type list), then Open or Save.
    ''' </summary>
    Private Shared Function FileDialog(ByVal file As String) As Func(Of Form, Boolean)
        Return Function(f As Form)
                   If Not f.GetType().Name.EndsWith("DialogForm") Then Return False
                   Dim all = Descendants(f)
                   all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   all.OfType(Of Button)().First(Function(b) {"Open", "Save"}.Contains(b.Text.Replace("&", ""))).PerformClick()
                   Return True
               End Function
    End Function

    Private Shared Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    Private Shared Sub Open(ByVal file As String)
        Ui.Answers.Enqueue(FileDialog(file))
        Forms.frmMain.OpenToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub NewPutsTheDefaultsOnThePanelAndTheInstrument()
        App.Connected()
        Device.SetByte(17, 7)
        Device.SetString(109, "12.5")
        Device.SetWord(9, 35268)
        Ui.Run(Sub()
                   CaldaRen.BYTEData(17) = 7
                   CaldaRen.STRINGData(109) = "12.5"
                   ' As every finished load or send leaves it: closing the progress bar sets it.
                   CaldaRen.endLoad = True
                   ' With a resolution changed in the Units window since the last load.
                   Forms.frmUnitsRes.CbCh3Res.SelectedIndex = 1
                   PanelTests.TypeInto(Forms.frmPanel.NumCh3TD, "3.5")
                   Forms.frmMain.NewToolStripMenuItem.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Assert.True(Forms.frmPanel.Visible And Forms.frmMain.Enabled)
                   Assert.Equal(0D, Forms.frmPanel.NumCh2TrNum.Value)
                   Assert.Equal(1D, Forms.frmPanel.NumCh2TW.Value)
               End Sub)
        Assert.Equal(0, Device.GetByte(17))
        Assert.Equal("1.0", Device.GetString(109))
        Assert.Equal(32768, Device.GetWord(9))
    End Sub

    <Fact>
    Public Sub OpenChecksShowsAndSendsASettingsFile()
        App.Connected()
        Dim file = SettingsFile("open.draderex", "TrainNumber", "7", "TrainWidth", "12.5", "AmpPositivePulse", "2.5")
        Ui.Run(Sub()
                   Open(file)
                   Assert.True(Forms.frmPanel.Visible)
                   Assert.Equal(7D, Forms.frmPanel.NumCh2TrNum.Value)
                   Assert.Equal(12.5D, Forms.frmPanel.NumCh2TW.Value)
                   Assert.EndsWith(file, Forms.frmMain.Text)
               End Sub)
        Assert.Empty(Ui.Messages)
        Assert.Equal(7, Device.GetByte(17))
        Assert.Equal("12.500", Device.GetString(109))
        Assert.Equal(35268, Device.GetWord(9))
    End Sub

    <Fact>
    Public Sub OpenRefusesAWrongRowNameOrAnOutOfRangeValue()
        App.Connected()
        Dim good = SettingsFile("good.draderex")
        Dim misnamed = SettingsFile("misnamed.draderex", "TrainNumber", "7")
        IO.File.WriteAllText(misnamed, IO.File.ReadAllText(misnamed).Replace("TrainWidth", "TrainLength"))
        Dim rejected = IO.File.ReadAllText(misnamed)
        Dim outOfRange = SettingsFile("range.draderex", "TrainNumber", "101")
        Ui.Run(Sub()
                   Open(good)
                   Open(misnamed)
                   Assert.Contains("File Read Error", Assert.Single(Ui.Messages))
                   Assert.Equal("Bad File Load", Forms.frmMain.statOther.Text)
                   Assert.False(Forms.frmPanel.Visible)
                   ' Save then asks for a name instead of writing over the rejected file.
                   Ui.Answers.Enqueue(FileDialog(Path.Combine(Folder, "other.draderex")))
                   Forms.frmMain.SaveToolStripMenuItem.PerformClick()
                   Assert.Empty(Ui.Answers)
                   Ui.Clear()
                   Open(outOfRange)
                   Assert.Contains("Bad byte range train number. POS:17", Assert.Single(Ui.Messages))
               End Sub)
        Assert.Equal(rejected, IO.File.ReadAllText(misnamed))
        ' The rows read before the wrong one never reach the instrument.
        Assert.Equal(0, Device.GetByte(17))
    End Sub

    <Fact>
    Public Sub SaveAsAndSaveWriteTheSettingsThatOpenReadsBack()
        App.Connected()
        Dim file = Path.Combine(Folder, "saved.draderex"), unused = Path.Combine(Folder, "unused.draderex")
        IO.File.Delete(file)
        Ui.Run(Sub()
                   Instrument.LoadData(0)
                   CaldaRen.BYTEData(17) = 7
                   CaldaRen.STRINGData(109) = "12.500"
                   CaldaRen.WORDData(9) = 35268
                   Ui.Answers.Enqueue(FileDialog(file))
                   Forms.frmMain.SaveAsToolStripMenuItem.PerformClick()
               End Sub)
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal(Head, lines(0))
        Assert.Equal(RowNames, lines.Skip(1).Select(Function(l) l.Split(ChrW(9))(0)))
        ' Channel 2's column of a byte, a time and an amplitude row.
        Assert.Equal({"7", "12.500", "2.5"}, {lines(3), lines(13), lines(22)}.Select(Function(l) l.Split(ChrW(9))(2)))

        Dim bytes() As Byte = Nothing, words() As Integer = Nothing, times() As Decimal = Nothing
        Ui.Run(Sub()
                   ' Save writes the file chosen before, asking nothing.
                   Instrument.LoadData(5)
                   bytes = CaldaRen.BYTEData.Take(88).ToArray()
                   words = CaldaRen.WORDData.Take(40).ToArray()
                   times = CaldaRen.STRINGData.Skip(100).Take(72).Select(Function(s) Decimal.Parse(s)).ToArray()
                   Ui.Answers.Enqueue(FileDialog(unused))
                   Forms.frmMain.SaveToolStripMenuItem.PerformClick()
                   Assert.Single(Ui.Answers)
                   Ui.Clear()
                   Instrument.LoadData(0)
                   Open(file)
                   Assert.Equal(bytes, CaldaRen.BYTEData.Take(88))
                   Assert.Equal(words, CaldaRen.WORDData.Take(40))
                   Assert.Equal(times, CaldaRen.STRINGData.Skip(100).Take(72).Select(Function(s) Decimal.Parse(s)))
               End Sub)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub FileChecksKeepEachRowInItsRange()
        Ui.Run(Sub()
                   Dim main = Forms.frmMain
                   Dim keep = CaldaRen.BYTEData.ToArray(), keepRes = CaldaRen.ResRes.ToArray()
                   ' The highest value of each byte row, checked at channels 1 and 8: status,
                   ' trigger, train number, SIU scaling, waveform, AC coupling, polarity,
                   ' combination, gate, resolution, sync.
                   Dim highest = {1, 25, 100, 7, 5, 3, 1, 255, 3, 3, 1}
                   For row = 0 To 10
                       For Each i In {row * 8, row * 8 + 7}
                           Assert.Equal(CByte(highest(row)), main.CheckByte(i, highest(row).ToString()))
                           Assert.ThrowsAny(Of Exception)(Function() main.CheckByte(i, (highest(row) + 1).ToString()))
                       Next
                   Next
                   Assert.Equal(CByte(2), main.CheckByte(73, "2"))
                   Assert.Equal(2, CaldaRen.ResRes(1))
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckByte(17, "seven"))

                   ' Times: three decimals, a 0.001 floor in the first row only, and a limit that
                   ' grows tenfold with each step of the channel's resolution.
                   Assert.Equal("0.001", main.CheckString(107, "0"))
                   Assert.Equal("0.000", main.CheckString(108, "0"))
                   Assert.Equal("1.235", main.CheckString(109, "1.23456"))
                   CaldaRen.BYTEData(72) = 0
                   For r = 0 To 3
                       CaldaRen.BYTEData(73) = CByte(r)
                       Dim limit As Decimal = 900000D * CDec(10 ^ r)
                       Assert.Equal(limit.ToString("0.000"), main.CheckString(165, limit.ToString()))
                       Assert.ThrowsAny(Of Exception)(Function() main.CheckString(165, (limit + 0.001D).ToString()))
                   Next
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckString(164, "900000.001"))
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckString(109, "-0.001"))
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckString(109, "1.5ms"))
                   keep.CopyTo(CaldaRen.BYTEData, 0)
                   keepRes.CopyTo(CaldaRen.ResRes, 0)

                   ' Amplitudes in volts: offsets (words 0-7) within 5 V, the others within 10 V.
                   Assert.Equal(37768, main.CheckWord(7, "5"))
                   Assert.Equal(27768, main.CheckWord(0, "-5"))
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckWord(7, "5.001"))
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckWord(0, "-5.001"))
                   Assert.Equal(42768, main.CheckWord(8, "10"))
                   Assert.Equal(22768, main.CheckWord(39, "-10"))
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckWord(8, "10.001"))
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckWord(39, "-10.001"))
                   Assert.ThrowsAny(Of Exception)(Function() main.CheckWord(9, "2.5V"))
               End Sub)
    End Sub
End Class
