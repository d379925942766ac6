Imports System.Globalization
Imports System.Linq
Imports System.Reflection
Imports Model3800.My.MyProject

''' <summary>
''' Each test starts the program anew against an instrument reset to its switched-on state, drives
''' the panel's controls on the UI thread and reads back what reached the instrument through Device.
''' The channel test runs one script for channels 7 and 8, adding the zero-based index to each row
''' base, so channel 8 must match channel 7 exactly. Commit sets a NumericUpDown and then fires
''' whichever event should commit it, Raise calls the control's protected On* method by reflection,
''' and Time parses a stored time string. Other tests cover output bits, including in the saved
''' file, and hiding and showing columns.
''' </summary>
Public Class Channel8Tests
    ' Channel n's settings sit at its row's base + n - 1 on the instrument.
    <Fact>
    Public Sub EveryChangeOnChannel8ReachesTheInstrumentAsOnChannel7()
        App.Connected()
        For Each ch As Integer In {7, 8}
            Dim i As Integer = ch - 1, n As String = "Ch" & ch
            Ui.Run(Sub()
                       ' Focusing the box and then the status checkbox makes the box lose focus,
                       ' which is the leave path of committing.
                       Dim leave As Action(Of Control) = Sub(b)
                                                             b.Focus()
                                                             Find(Of Control)("ck" & n & "Stat").Focus()
                                                         End Sub
                       Dim enter As Action(Of Control) = Sub(b) Raise(b, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                       Dim mouse As Action(Of Control) = Sub(b) Raise(b, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                       ' Units 1 and resolution 0 are chosen on the units form; its resolution
                       ' handler also sends byte 72 + i and rescales the column.
                       DirectCast(Forms.frmUnitsRes.Controls.Find("cbUnits" & n, True)(0), ComboBox).SelectedIndex = 1
                       DirectCast(Forms.frmUnitsRes.Controls.Find("Cb" & n & "Res", True)(0), ComboBox).SelectedIndex = 0
                       Find(Of ComboBox)("Cb" & n & "Wave").SelectedIndex = 0
                       Find(Of CheckBox)("ck" & n & "Stat").Checked = True
                       ' With no derivation on, the four commits below are stored as entered.
                       For Each k In {"SquarePW", "SquareAll", "BiPulse"}
                           Find(Of CheckBox)("ck" & n & k).Checked = False
                       Next
                       Commit(n & "PW", 0.2D, leave)
                       Commit(n & "PD", 0.1D, leave)
                       Commit(n & "PI", 0.05D, leave)
                       Commit(n & "TD", 1D, leave)

                       ' Square PW derives the pulse period, square all the train period and width.
                       Find(Of CheckBox)("ck" & n & "SquarePW").Checked = True
                       ' The expected values fit pulse period = 2 × PW + PD + PI: 2 × 0.2 + 0.1 +
                       ' 0.05 = 0.55.
                       Assert.Equal(0.55D, Time(140 + i))
                       Find(Of CheckBox)("ck" & n & "SquareAll").Checked = True
                       Assert.Equal(1.55D, Time(116 + i))
                       Assert.Equal(0.55D, Time(108 + i))

                       ' A digit key commits nothing; Enter, mouse release and leaving do, and with
                       ' both square boxes on each time range rederives the pulse and train.
                       Commit(n & "PD", 0.2D, Sub(b) Raise(b, "OnKeyUp", New KeyEventArgs(Keys.D2)))
                       ' PD on the instrument stays 0.1 because a digit key does not commit.
                       Assert.Equal(0.1D, Time(124 + i))
                       ' Each row changes one box; for example, PW 0.3 gives 2 × 0.3 + 0.2 + 0.05
                       ' = 0.85. TD leaves the pulse period at 0.9 and moves only the train
                       ' period.
                       For Each c In {(Box:="PD", Pos:=124, Value:=0.2D, Pp:=0.65D, How:=enter),
                                      (Box:="PW", Pos:=132, Value:=0.3D, Pp:=0.85D, How:=leave),
                                      (Box:="PI", Pos:=148, Value:=0.1D, Pp:=0.9D, How:=mouse),
                                      (Box:="TD", Pos:=100, Value:=2D, Pp:=0.9D, How:=leave)}
                           Commit(n & c.Box, c.Value, c.How)
                           Assert.Equal(c.Value, Time(c.Pos + i))
                           Assert.Equal(c.Pp, Time(140 + i))
                           Assert.Equal(c.Pp + Find(Of NumericUpDown)("Num" & n & "TD").Value, Time(116 + i))
                           Assert.Equal(c.Pp, Time(108 + i))
                       Next

                       ' Amplitudes are words with 32768 as 0 V and 1 mV steps; bi-pulse mirrors the
                       ' positive pulse into the negative one.
                       Commit(n & "AO", 1.5D, leave)
                       ' 32768 + 1.5 V × 1000 = 34268.
                       Assert.Equal(34268, Device.GetWord(i))
                       Commit(n & "AP", 2D, mouse)
                       Assert.Equal(34768, Device.GetWord(8 + i))
                       Find(Of CheckBox)("ck" & n & "BiPulse").Checked = True
                       ' The negative pulse mirrors around zero: 32768 − 2000 = 30768.
                       Assert.Equal(30768, Device.GetWord(16 + i))
                       ' An arrow key does commit; 3 V gives 35768 and, mirrored, 29768.
                       Commit(n & "AP", 3D, Sub(b) Raise(b, "OnKeyUp", New KeyEventArgs(Keys.Up)))
                       Assert.Equal(35768, Device.GetWord(8 + i))
                       Assert.Equal(29768, Device.GetWord(16 + i))

                       Find(Of RadioButton)("rb" & n & "Sdec").Checked = True
                       ' Byte 48 + i is 1 for Sdec and 0 for Sinc.
                       Assert.Equal(1, Device.GetByte(48 + i))
                       Find(Of RadioButton)("rb" & n & "Sinc").Checked = True
                       Assert.Equal(0, Device.GetByte(48 + i))

                       ' A train narrower than the pulse period holds the running channel off, and
                       ' a click on the status image says why.
                       Find(Of CheckBox)("ck" & n & "SquareAll").Checked = False
                       ' A train width of 0.1 is below the 0.9 pulse period, so the channel's byte
                       ' i is cleared.
                       Commit(n & "TW", 0.1D, leave)
                       Assert.Equal(0, Device.GetByte(i))
                       ' The channel is set running again, and older messages are cleared so that
                       ' only the click's message is counted.
                       Device.SetByte(i, 1)
                       Ui.Clear()
                       Raise(Find(Of Control)("img" & n & "Status"), "OnClick", EventArgs.Empty)
                       Assert.Equal(0, Device.GetByte(i))
                       Assert.Contains("Train Width must be", Assert.Single(Ui.Messages))
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub AnOutputBoxSetsItsBitOfItsChannelsOutputByteOnTheInstrumentAndInTheSavedFile()
        App.Connected()
        Dim file As String = IO.Path.GetTempFileName()
        Try
            Ui.Run(Sub()
                       For b As Integer = 1 To 8
                           Find(Of CheckBox)("Ch3O" & b).Checked = False
                           Find(Of CheckBox)("Ch8O" & b).Checked = False
                       Next
                       Find(Of CheckBox)("Ch3O2").Checked = True
                       Find(Of CheckBox)("Ch3O5").Checked = True
                       Find(Of CheckBox)("Ch8O8").Checked = True
                       ' Box b sets bit b − 1 of byte 56 + ch − 1: O2 and O5 give 2 + 16 = 18 at
                       ' 58, and O8 gives 128 at 63.
                       Assert.Equal(18, Device.GetByte(58))
                       Assert.Equal(128, Device.GetByte(63))
                       Find(Of CheckBox)("Ch3O2").Checked = False
                       Assert.Equal(16, Device.GetByte(58))

                       CaldaRen.lastFile = file
                       Forms.frmMain.SaveToolStripButton.PerformClick()
                   End Sub)
            ' After the row name, field n holds channel n, so field 3 is channel 3 and field 8 is
            ' channel 8.
            Dim row() As String = Array.Find(IO.File.ReadAllLines(file), Function(l) l.StartsWith("OutputCombination" & vbTab)).Split(ControlChars.Tab)
            Assert.Equal("16", row(3))
            Assert.Equal("128", row(8))
        Finally
            ' lastFile is program state, so it is reset on the UI thread before the file is
            ' deleted.
            Ui.Run(Sub() CaldaRen.lastFile = String.Empty)
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ViewChannelItemsHideAndShowTheirColumns()
        App.Connected()
        Ui.Run(Sub()
                   Dim main = Forms.frmMain, panel = Forms.frmPanel
                   ' Nine items: eight channel columns and then the right-labels column.
                   Dim items() As ToolStripMenuItem = {main.Ch1TsMnuItem, main.Ch2TsMnuItem, main.Ch3TsMnuItem, main.Ch4TsMnuItem, main.Ch5TsMnuItem, main.Ch6TsMnuItem, main.Ch7TsMnuItem, main.Ch8TsMnuItem, main.RightLabelsToolStripMenuItem}
                   Dim columns() As Control = {panel.Panel1, panel.Panel2, panel.Panel3, panel.Panel4, panel.Panel5, panel.Panel6, panel.Panel7, panel.Panel8, panel.PanelLblR}
                   Dim lefts = Function() columns.Select(Function(c) c.Left).ToArray()
                   Dim shown = lefts(), width As Integer = panel.Width
                   For k As Integer = 0 To 8
                       Assert.True(items(k).Available)
                       ' Channel columns are 110 wide and the label column is 70.
                       Dim wide As Integer = If(k < 8, 110, 70)
                       items(k).PerformClick()
                       Assert.False(columns(k).Visible)
                       Assert.Equal(width - wide, panel.Width)
                       Dim hidden = lefts()
                       For j As Integer = 0 To 8
                           ' Hiding channel column k shifts every later column left by 110; hiding
                           ' the label column moves no other column.
                           Assert.Equal(shown(j) - If(j > k AndAlso k < 8, 110, 0), hidden(j))
                       Next
                       items(k).PerformClick()
                       Assert.True(columns(k).Visible)
                       Assert.Equal(width, panel.Width)
                       ' Showing the column again restores the panel width and every position
                       ' exactly.
                       Assert.Equal(shown, lefts())
                   Next
               End Sub)
    End Sub

    ' The panel hears a committed value through the box's own events; these are raised as the
    ' control raises them.
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' Looking up by name and exact argument type picks the protected overload that raises the
        ' event as the control itself does.
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Sub Commit(ByVal box As String, ByVal value As Decimal, ByVal how As Action(Of Control))
        Dim b = Find(Of NumericUpDown)("Num" & box)
        ' Setting Value alone may not commit; how decides whether the commit happens.
        b.Value = value
        how(b)
    End Sub

    Private Shared Function Time(ByVal pos As Integer) As Decimal
        ' Invariant culture makes '.' parse as the decimal separator whatever the machine's
        ' locale.
        Return Decimal.Parse(Device.GetString(pos), CultureInfo.InvariantCulture)
    End Function
End Class
