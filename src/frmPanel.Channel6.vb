' Keeps the channel 6 controls, three shared arrays (BYTEData, STRINGData and WORDData, each
' indexed by a control's Tag) and the device writes made through comm in step. Times are typed in
' display units and are divided by a unit factor into stored strings. Voltages become 16-bit words
' offset by 32768, and mode, sync, trigger and gate selections become bytes. Timing and waveform
' edits first set the channel status byte (at ckCh6Stat.Tag) to 0 and then back to 1, and
' Ch6CheckTimes re-validates the timing rules and sets the status icon. Most handlers detach
' themselves while they run, so events raised during an update do not re-enter them.
Option Strict On
Partial Class frmPanel
    Inherits System.Windows.Forms.Form


#Region "Channel 6 Procedures"
    ''' <summary>
    ''' Reloads the nine time boxes from STRINGData for this channel, scaled into display units, and
    ''' sets their precision, step and range from the unit, resolution and multiplier tables. The
    ''' stored blocks are 8 apart from 100: with a channel of 5, TD reads 105, TW 113, TP 121, PD
    ''' 129, PW 137, PP 145, PI 153, ScS 161 and ScC 169.
    ''' </summary>
    Friend Sub Ch6ResUnit_Change()
        Dim channel As Integer

        channel = CInt(ckCh6Stat.Tag)
        ' Maximum is widened first because NumericUpDown throws when Value is assigned outside
        ' Minimum..Maximum. The real limit is set after Value, and setting Maximum clamps Value to
        ' it.
        NumCh6TD.Maximum = 999999999
        NumCh6TD.Minimum = 0
        ' With a factor of 1000, a stored "0.004" shows as 4. Decimal.Parse throws if the stored
        ' text is not a number.
        NumCh6TD.Value = Decimal.Parse(STRINGData(100 + channel)) * factor(ResUnits(channel))
        ' places is indexed by ResRes + ResUnits * 4, so each unit has a row of four resolution
        ' entries: units 2 with resolution 1 reads entry 9.
        NumCh6TD.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6TD.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6TD.Maximum = max(ResUnits(channel)) * power(ResRes(channel))
        ' Only TD gets a new Minimum. Its lowest value becomes one unit step at the current
        ' resolution instead of the 0 set above, and the other eight boxes keep whatever minimum
        ' they already had.
        NumCh6TD.Minimum = incr(ResUnits(channel)) * power(ResRes(channel))

        NumCh6TW.Maximum = 999999999
        NumCh6TW.Value = Decimal.Parse(STRINGData(108 + channel)) * factor(ResUnits(channel))
        NumCh6TW.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6TW.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6TW.Maximum = max(ResUnits(channel)) * power(ResRes(channel))

        NumCh6TP.Maximum = 999999999
        NumCh6TP.Value = Decimal.Parse(STRINGData(116 + channel)) * factor(ResUnits(channel))
        NumCh6TP.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6TP.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6TP.Maximum = max(ResUnits(channel)) * power(ResRes(channel))

        NumCh6PD.Maximum = 999999999
        NumCh6PD.Value = Decimal.Parse(STRINGData(124 + channel)) * factor(ResUnits(channel))
        NumCh6PD.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6PD.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6PD.Maximum = max(ResUnits(channel)) * power(ResRes(channel))

        NumCh6PW.Maximum = 999999999
        NumCh6PW.Value = Decimal.Parse(STRINGData(132 + channel)) * factor(ResUnits(channel))
        NumCh6PW.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6PW.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6PW.Maximum = max(ResUnits(channel)) * power(ResRes(channel))

        NumCh6PP.Maximum = 999999999
        NumCh6PP.Value = Decimal.Parse(STRINGData(140 + channel)) * factor(ResUnits(channel))
        NumCh6PP.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6PP.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6PP.Maximum = max(ResUnits(channel)) * power(ResRes(channel))

        NumCh6PI.Maximum = 999999999
        NumCh6PI.Value = Decimal.Parse(STRINGData(148 + channel)) * factor(ResUnits(channel))
        NumCh6PI.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6PI.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6PI.Maximum = max(ResUnits(channel)) * power(ResRes(channel))

        NumCh6ScS.Maximum = 999999999
        NumCh6ScS.Value = Decimal.Parse(STRINGData(156 + channel)) * factor(ResUnits(channel))
        NumCh6ScS.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6ScS.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6ScS.Maximum = max(ResUnits(channel)) * power(ResRes(channel))

        NumCh6ScC.Maximum = 999999999
        NumCh6ScC.Value = Decimal.Parse(STRINGData(164 + channel)) * factor(ResUnits(channel))
        NumCh6ScC.DecimalPlaces = places(ResRes(channel) + (ResUnits(channel) * 4))
        NumCh6ScC.Increment = incr(ResUnits(channel)) * power(ResRes(channel)) * power(ResMul(channel))
        NumCh6ScC.Maximum = max(ResUnits(channel)) * power(ResRes(channel))
    End Sub


    ''' <summary>
    ''' Shows, enables and relabels the amplitude and scan controls for the selected waveform index.
    ''' Indices with no case here, such as 4 or 5, leave the controls as they were. Only case 0
    ''' enables PI and the bipulse box, which matches Ch6CheckTimes counting PI only for index 0.
    ''' </summary>
    Friend Sub CbCh6Wave_Change()
        ' The train label follows the time-unit combo on frmUnitsRes for every waveform.
        lbTrainCh6.Text = frmUnitsRes.cbUnitsCh6.Text
        Select Case CbCh6Wave.SelectedIndex
            Case 0
                NumCh6AP.Enabled = True
                NumCh6AN.Enabled = True
                ckCh6BiPulse.Enabled = True
                NumCh6AS.Show()
                NumCh6AC.Show()
                ' AS and AC stay visible but locked here; only case 2 enables them.
                NumCh6AS.Enabled = False
                NumCh6AC.Enabled = False
                NumCh6ScC.Hide()
                NumCh6ScS.Hide()
                gbCh6.Hide()
                lbCh6Init.Text = cbVUnitsCh6.Text
                lbCh6Step.Text = cbVUnitsCh6.Text
                NumCh6PI.Enabled = True
            Case 1
                NumCh6AP.Enabled = True
                NumCh6AN.Enabled = False
                ckCh6BiPulse.Enabled = False
                NumCh6AS.Show()
                NumCh6AC.Show()
                NumCh6AS.Enabled = False
                NumCh6AC.Enabled = False
                NumCh6ScC.Hide()
                NumCh6ScS.Hide()
                gbCh6.Hide()
                lbCh6Init.Text = cbVUnitsCh6.Text
                lbCh6Step.Text = cbVUnitsCh6.Text
                NumCh6PI.Enabled = False
            ' Select Case matches by value, so this case's position between 1 and 2 does not
            ' matter. The selection handler below stores byte 0 for index 6 through its Case Else.
            Case 6
                NumCh6AP.Enabled = False
                NumCh6AN.Enabled = True
                ckCh6BiPulse.Enabled = False
                NumCh6AS.Show()
                NumCh6AC.Show()
                NumCh6AS.Enabled = False
                NumCh6AC.Enabled = False
                NumCh6ScC.Hide()
                NumCh6ScS.Hide()
                gbCh6.Hide()
                lbCh6Init.Text = cbVUnitsCh6.Text
                lbCh6Step.Text = cbVUnitsCh6.Text
                NumCh6PI.Enabled = False
            Case 2
                NumCh6AP.Enabled = False
                NumCh6AN.Enabled = False
                ckCh6BiPulse.Enabled = False
                NumCh6AS.Show()
                NumCh6AC.Show()
                NumCh6AS.Enabled = True
                NumCh6AC.Enabled = True
                NumCh6ScC.Hide()
                NumCh6ScS.Hide()
                gbCh6.Hide()
                lbCh6Init.Text = cbVUnitsCh6.Text
                lbCh6Step.Text = cbVUnitsCh6.Text
                NumCh6PI.Enabled = False
            ' Scan mode hides AS and AC and shows the two scan boxes and gbCh6 in their place. The
            ' init and step labels switch from voltage units to the time units.
            Case 3
                NumCh6AP.Enabled = True
                NumCh6AN.Enabled = False
                ckCh6BiPulse.Enabled = False
                NumCh6AS.Hide()
                NumCh6AC.Hide()
                NumCh6ScC.Show()
                NumCh6ScS.Show()
                gbCh6.Show()
                lbCh6Init.Text = frmUnitsRes.cbUnitsCh6.Text
                lbCh6Step.Text = frmUnitsRes.cbUnitsCh6.Text
                NumCh6PI.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Stores the waveform code at the combo's Tag and sends it, then relays out the controls and
    ''' restores the status byte only if the timings pass.
    ''' </summary>
    Private Sub CbCh6Wave_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCh6Wave.SelectedIndexChanged
        Dim pos As Integer
        pos = CInt(CbCh6Wave.Tag)
        RemoveHandler CbCh6Wave.SelectedIndexChanged, AddressOf CbCh6Wave_SelectedIndexChanged
        ' When the status box is checked, the channel's status byte goes to 0 before the change
        ' and back to 1 after it if the timings pass.
        If ckCh6Stat.Checked Then comm.Sendbyte(CInt(ckCh6Stat.Tag), 0)
        ' The stored codes are not the index: 0→0, 1→2, 2→4, 3→5, and any other index stores 0. A
        ' new waveform entry therefore needs its own case here.
        Select Case CByte(CbCh6Wave.SelectedIndex)
            Case 0
                BYTEData(pos) = 0
            Case 1
                BYTEData(pos) = 2
            Case 2
                BYTEData(pos) = 4
            Case 3
                BYTEData(pos) = 5
            Case Else
                BYTEData(pos) = 0
        End Select
        comm.Sendbyte(pos, BYTEData(pos))
        CbCh6Wave_Change()
        ' VB's And evaluates both sides, so Ch6CheckTimes always runs and updates the icon and
        ' status text, even when the status box is unchecked. An empty result means no rule
        ' failed.
        If Ch6CheckTimes() = "" And ckCh6Stat.Checked Then comm.Sendbyte(CInt(ckCh6Stat.Tag), 1)
        AddHandler CbCh6Wave.SelectedIndexChanged, AddressOf CbCh6Wave_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when another radio button in the group takes the check, so the
    ''' unchecking sends 0 as well.
    ''' </summary>
    Private Sub rbCh6Sdec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCh6Sdec.CheckedChanged
        Dim pos As Integer
        pos = CInt(rbCh6Sdec.Tag)
        RemoveHandler rbCh6Sdec.CheckedChanged, AddressOf rbCh6Sdec_CheckedChanged
        If rbCh6Sdec.Checked Then
            BYTEData(pos) = 1
        Else
            BYTEData(pos) = 0
        End If
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler rbCh6Sdec.CheckedChanged, AddressOf rbCh6Sdec_CheckedChanged
    End Sub
    ''' <summary>
    ''' Shared by the sync, trigger and gate combos. Each combo's Tag gives its BYTEData position,
    ''' and the selected index is stored as the byte itself (index 2 sends 2). Unlike the waveform
    ''' handler, this one restores the status byte without a timing check.
    ''' </summary>
    Private Sub Ch6Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCh6Sync.SelectedIndexChanged, CbCh6Trig.SelectedIndexChanged, CbCh6Gate.SelectedIndexChanged
        Dim pos As Integer
        Dim cb As ComboBox
        cb = CType(sender, ComboBox)
        RemoveHandler cb.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
        If ckCh6Stat.Checked Then comm.Sendbyte(CInt(ckCh6Stat.Tag), 0)
        pos = CInt(cb.Tag)
        BYTEData(pos) = CByte(cb.SelectedIndex)
        comm.Sendbyte(pos, BYTEData(pos))
        ' Runs after any of the three combos changes, not only the trigger combo.
        Ch6ManTrigCheck()
        If ckCh6Stat.Checked Then comm.Sendbyte(CInt(ckCh6Stat.Tag), 1)
        AddHandler cb.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The manual trigger button is shown only while trigger index 1 is selected.
    ''' </summary>
    Friend Sub Ch6ManTrigCheck()
        If CbCh6Trig.SelectedIndex = 1 Then
            btnCh6Mtrig.Visible = True
        Else
            btnCh6Mtrig.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' CByte rounds the decimal and throws OverflowException outside 0–255, so the box range has to
    ''' stay within that.
    ''' </summary>
    Private Sub NumCh6TrNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh6TrNum.ValueChanged
        Dim pos As Integer
        pos = CInt(NumCh6TrNum.Tag)
        RemoveHandler NumCh6TrNum.ValueChanged, AddressOf NumCh6TrNum_ValueChanged
        BYTEData(pos) = CByte(NumCh6TrNum.Value)
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler NumCh6TrNum.ValueChanged, AddressOf NumCh6TrNum_ValueChanged
    End Sub

    ''' <summary>
    ''' Commits a time box after a mouse click, typically on its spinner. All nine registrations are
    ''' removed because this one method serves every time box. A click that leaves the stored text
    ''' unchanged sends nothing.
    ''' </summary>
    Private Sub Ch6Time_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh6TD.MouseUp, NumCh6TW.MouseUp, NumCh6TP.MouseUp, NumCh6PW.MouseUp, NumCh6PP.MouseUp, NumCh6PD.MouseUp, NumCh6PI.MouseUp, NumCh6ScS.MouseUp, NumCh6ScC.MouseUp
        Dim box As NumericUpDown
        Dim pos As Integer
        Dim storedText As String
        Dim Tval As Decimal

        RemoveHandler NumCh6TD.MouseUp, AddressOf Ch6Time_MouseUp
        RemoveHandler NumCh6TW.MouseUp, AddressOf Ch6Time_MouseUp
        RemoveHandler NumCh6TP.MouseUp, AddressOf Ch6Time_MouseUp
        RemoveHandler NumCh6PW.MouseUp, AddressOf Ch6Time_MouseUp
        RemoveHandler NumCh6PP.MouseUp, AddressOf Ch6Time_MouseUp
        RemoveHandler NumCh6PD.MouseUp, AddressOf Ch6Time_MouseUp
        RemoveHandler NumCh6PI.MouseUp, AddressOf Ch6Time_MouseUp
        RemoveHandler NumCh6ScS.MouseUp, AddressOf Ch6Time_MouseUp
        RemoveHandler NumCh6ScC.MouseUp, AddressOf Ch6Time_MouseUp
        box = CType(sender, NumericUpDown)
        pos = CInt(box.Tag)
        ' This conversion uses the unit combo on frmUnitsRes, whereas Ch6ResUnit_Change scales by
        ' ResUnits(channel). Display and stored values round-trip only while those two indices
        ' agree.
        Dim parsed As Boolean = Decimal.TryParse(box.Text, Tval)
        ' Divides by the unit factor to turn the displayed value back into stored units. With
        ' factor 1000, a display of 2.5 is stored as "0.0025". If TryParse fails, nothing is
        ' stored.
        storedText = (Tval / factor(frmUnitsRes.cbUnitsCh6.SelectedIndex)).ToString
        If parsed And STRINGData(pos) <> storedText Then
            Ch6TimeChange(pos, storedText, sender)
        End If
        AddHandler NumCh6TD.MouseUp, AddressOf Ch6Time_MouseUp
        AddHandler NumCh6TW.MouseUp, AddressOf Ch6Time_MouseUp
        AddHandler NumCh6TP.MouseUp, AddressOf Ch6Time_MouseUp
        AddHandler NumCh6PW.MouseUp, AddressOf Ch6Time_MouseUp
        AddHandler NumCh6PP.MouseUp, AddressOf Ch6Time_MouseUp
        AddHandler NumCh6PD.MouseUp, AddressOf Ch6Time_MouseUp
        AddHandler NumCh6PI.MouseUp, AddressOf Ch6Time_MouseUp
        AddHandler NumCh6ScS.MouseUp, AddressOf Ch6Time_MouseUp
        AddHandler NumCh6ScC.MouseUp, AddressOf Ch6Time_MouseUp
    End Sub

    ''' <summary>
    ''' Only Enter, Up and Down commit a value, so typed digits wait for one of those keys or for
    ''' Leave. Otherwise it follows the same parse-and-compare path as the MouseUp handler.
    ''' </summary>
    Private Sub Ch6Times_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh6TD.KeyUp, NumCh6TW.KeyUp, NumCh6TP.KeyUp, NumCh6PW.KeyUp, NumCh6PP.KeyUp, NumCh6PD.KeyUp, NumCh6PI.KeyUp, NumCh6ScS.KeyUp, NumCh6ScC.KeyUp
        Dim box As NumericUpDown
        Dim pos As Integer
        Dim storedText As String
        Dim Tval As Decimal

        RemoveHandler NumCh6TD.KeyUp, AddressOf Ch6Times_KeyUp
        RemoveHandler NumCh6TW.KeyUp, AddressOf Ch6Times_KeyUp
        RemoveHandler NumCh6TP.KeyUp, AddressOf Ch6Times_KeyUp
        RemoveHandler NumCh6PW.KeyUp, AddressOf Ch6Times_KeyUp
        RemoveHandler NumCh6PP.KeyUp, AddressOf Ch6Times_KeyUp
        RemoveHandler NumCh6PD.KeyUp, AddressOf Ch6Times_KeyUp
        RemoveHandler NumCh6PI.KeyUp, AddressOf Ch6Times_KeyUp
        RemoveHandler NumCh6ScS.KeyUp, AddressOf Ch6Times_KeyUp
        RemoveHandler NumCh6ScC.KeyUp, AddressOf Ch6Times_KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            box = CType(sender, NumericUpDown)
            pos = CInt(box.Tag)
            Dim parsed As Boolean = Decimal.TryParse(box.Text, Tval)
            storedText = (Tval / factor(frmUnitsRes.cbUnitsCh6.SelectedIndex)).ToString
            If parsed And STRINGData(pos) <> storedText Then
                Ch6TimeChange(pos, storedText, sender)
            End If
        End If
        AddHandler NumCh6TD.KeyUp, AddressOf Ch6Times_KeyUp
        AddHandler NumCh6TW.KeyUp, AddressOf Ch6Times_KeyUp
        AddHandler NumCh6TP.KeyUp, AddressOf Ch6Times_KeyUp
        AddHandler NumCh6PW.KeyUp, AddressOf Ch6Times_KeyUp
        AddHandler NumCh6PP.KeyUp, AddressOf Ch6Times_KeyUp
        AddHandler NumCh6PD.KeyUp, AddressOf Ch6Times_KeyUp
        AddHandler NumCh6PI.KeyUp, AddressOf Ch6Times_KeyUp
        AddHandler NumCh6ScS.KeyUp, AddressOf Ch6Times_KeyUp
        AddHandler NumCh6ScC.KeyUp, AddressOf Ch6Times_KeyUp
    End Sub

    ''' <summary>
    ''' Commits when focus leaves a time box. Unlike the other two paths, this one has no parse
    ''' gate.
    ''' </summary>
    Private Sub Ch6Times_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh6TD.Leave, NumCh6TW.Leave, NumCh6TP.Leave, NumCh6PW.Leave, NumCh6PP.Leave, NumCh6PD.Leave, NumCh6PI.Leave, NumCh6ScS.Leave, NumCh6ScC.Leave
        Dim box As NumericUpDown
        Dim pos As Integer
        Dim storedText As String
        Dim Tval As Decimal

        RemoveHandler NumCh6TD.Leave, AddressOf Ch6Times_Leave
        RemoveHandler NumCh6TW.Leave, AddressOf Ch6Times_Leave
        RemoveHandler NumCh6TP.Leave, AddressOf Ch6Times_Leave
        RemoveHandler NumCh6PW.Leave, AddressOf Ch6Times_Leave
        RemoveHandler NumCh6PP.Leave, AddressOf Ch6Times_Leave
        RemoveHandler NumCh6PD.Leave, AddressOf Ch6Times_Leave
        RemoveHandler NumCh6PI.Leave, AddressOf Ch6Times_Leave
        RemoveHandler NumCh6ScS.Leave, AddressOf Ch6Times_Leave
        RemoveHandler NumCh6ScC.Leave, AddressOf Ch6Times_Leave

        box = CType(sender, NumericUpDown)
        pos = CInt(box.Tag)
        ' TryParse below overwrites Tval whatever happens: with the parsed text on success, or
        ' with 0 on failure. An empty or non-numeric text therefore stores "0" whenever that
        ' differs from the stored text.
        If box.Text <> "" Then Tval = box.Value
        Decimal.TryParse(box.Text, Tval)
        storedText = (Tval / factor(frmUnitsRes.cbUnitsCh6.SelectedIndex)).ToString
        If STRINGData(pos) <> storedText Then
            Ch6TimeChange(pos, storedText, sender)
        End If
        AddHandler NumCh6TD.Leave, AddressOf Ch6Times_Leave
        AddHandler NumCh6TW.Leave, AddressOf Ch6Times_Leave
        AddHandler NumCh6TP.Leave, AddressOf Ch6Times_Leave
        AddHandler NumCh6PW.Leave, AddressOf Ch6Times_Leave
        AddHandler NumCh6PP.Leave, AddressOf Ch6Times_Leave
        AddHandler NumCh6PD.Leave, AddressOf Ch6Times_Leave
        AddHandler NumCh6PI.Leave, AddressOf Ch6Times_Leave
        AddHandler NumCh6ScS.Leave, AddressOf Ch6Times_Leave
        AddHandler NumCh6ScC.Leave, AddressOf Ch6Times_Leave
    End Sub

    ''' <summary>
    ''' The commit path shared by all three time handlers. It takes the status byte to 0, stores and
    ''' sends the new string, and propagates to the linked entry through Ch6PWchange and/or
    ''' Ch6Allchange as the two square boxes dictate. It then restores the status byte, updates the
    ''' calculated times and re-validates.
    ''' </summary>
    Private Sub Ch6TimeChange(ByVal pos As Integer, ByVal time As String, ByVal sender As Object)
        If ckCh6Stat.Checked Then comm.Sendbyte(CInt(ckCh6Stat.Tag), 0)

        STRINGData(pos) = time
        comm.SendString(pos, STRINGData(pos))

        If ckCh6SquareAll.Checked And ckCh6SquarePW.Checked Then
            ' The ranges are channel blocks: PW 132–139 (+8), PD 124–131 (+16), PI 148–155 (−8)
            ' and TD 100–107 (+40). Every shift lands in the 140–147 block that feeds NumCh6PP.
            ' For example, PW at 133 gives 141, PD at 126 gives 142, PI at 150 gives 142 and TD at
            ' 101 gives 141.
            If pos > 131 And pos < 140 Then
                Ch6PWchange(pos + 8)
                Ch6Allchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then
                Ch6PWchange(pos + 16)
                Ch6Allchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then
                Ch6PWchange(pos - 8)
                Ch6Allchange(pos - 8)
            ElseIf pos > 99 And pos < 108 Then
                Ch6Allchange(pos + 40)
            End If
        ElseIf ckCh6SquareAll.Checked Then
            If pos > 139 And pos < 148 Then
                Ch6Allchange(pos)
            ElseIf pos > 99 And pos < 108 Then
                Ch6Allchange(pos + 40)
            End If
        ElseIf ckCh6SquarePW.Checked Then
            If pos > 131 And pos < 140 Then
                Ch6PWchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then
                Ch6PWchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then
                Ch6PWchange(pos - 8)
            End If
        End If

        ' The status byte is restored here whatever the values are. Ch6CheckTimes just below sends
        ' 0 again if any rule fails.
        If ckCh6Stat.Checked Then comm.Sendbyte(CInt(ckCh6Stat.Tag), 1)

        Update_TimeCalc(sender)

        Ch6CheckTimes()
    End Sub

    ''' <summary>
    ''' Voltage MouseUp, KeyUp and Leave events all funnel into Ch6VoltsChanged. Each handler
    ''' detaches only from the box that raised the event.
    ''' </summary>
    Private Sub Ch6Volts_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh6AC.MouseUp, NumCh6AN.MouseUp, NumCh6AO.MouseUp, NumCh6AP.MouseUp, NumCh6AS.MouseUp
        Dim box As NumericUpDown
        box = CType(sender, NumericUpDown)
        RemoveHandler box.MouseUp, AddressOf Ch6Volts_MouseUp

        Ch6VoltsChanged(sender)

        AddHandler box.MouseUp, AddressOf Ch6Volts_MouseUp
    End Sub


    Private Sub Ch6Volts_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh6AC.KeyUp, NumCh6AN.KeyUp, NumCh6AO.KeyUp, NumCh6AP.KeyUp, NumCh6AS.KeyUp
        Dim box As NumericUpDown
        box = CType(sender, NumericUpDown)
        RemoveHandler box.KeyUp, AddressOf Ch6Volts_KeyUp

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Ch6VoltsChanged(sender)
        End If

        AddHandler box.KeyUp, AddressOf Ch6Volts_KeyUp
    End Sub

    Private Sub Ch6Volts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh6AC.Leave, NumCh6AN.Leave, NumCh6AO.Leave, NumCh6AP.Leave, NumCh6AS.Leave
        Dim box As NumericUpDown
        box = CType(sender, NumericUpDown)
        RemoveHandler box.Leave, AddressOf Ch6Volts_Leave

        Ch6VoltsChanged(sender)

        AddHandler box.Leave, AddressOf Ch6Volts_Leave
    End Sub
    ''' <summary>
    ''' When checked, this mirrors the word at the checkbox's Tag around 32768 into the word eight
    ''' positions later, shows it in AN, sends it and locks AN. For example, 32918 becomes 32768 −
    ''' 150 = 32618, and with a vf of 100 AN shows −1.5. Unchecking only unlocks AN; the mirrored
    ''' word stays as it is.
    ''' </summary>
    Private Sub ckCh6BiPulse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh6BiPulse.CheckedChanged
        Dim pos As Integer
        Dim chk As CheckBox
        chk = CType(sender, CheckBox)
        pos = CInt(chk.Tag)
        If ckCh6BiPulse.Checked = True Then
            WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
            NumCh6AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh6.SelectedIndex)
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh6AN.Enabled = False
        Else
            NumCh6AN.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Converts the displayed voltage into an offset word, value × vf + 32768, where CInt rounds to
    ''' nearest with ties to even. With a vf of 100, 1.5 gives 32918 and −1.5 gives 32618. Nothing
    ''' is stored or sent when the word is unchanged.
    ''' </summary>
    Private Sub Ch6VoltsChanged(ByVal sender As Object)
        Dim value As Integer
        Dim box As NumericUpDown
        Dim pos As Integer
        box = CType(sender, NumericUpDown)
        pos = CInt(box.Tag)
        value = CInt(box.Value * vf(cbVUnitsCh6.SelectedIndex) + 32768)
        If WORDData(pos) <> value Then
            WORDData(pos) = CInt(box.Value * vf(cbVUnitsCh6.SelectedIndex) + 32768)
            comm.SendWord(pos, WORDData(pos))
            ' Mirroring happens only for edits to AP, using the same formula as the bipulse
            ' checkbox. While bipulse is checked, edits to other boxes leave AN's state alone.
            If ckCh6BiPulse.Checked = True And box Is NumCh6AP Then
                WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
                NumCh6AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh6.SelectedIndex)
                comm.SendWord(pos + 8, WORDData(pos + 8))
                NumCh6AN.Enabled = False
            ElseIf Not ckCh6BiPulse.Checked Then
                NumCh6AN.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends one message line and one short code for each failed rule, and returns "" when all
    ''' rules pass. It compares the boxes' displayed values, not the STRINGData strings.
    ''' </summary>
    Private Function Ch6CheckTimes() As String
        Dim messages As String
        Dim statusCodes As String
        Dim warn As Boolean = False
        statusCodes = ""
        messages = ""
        If CbCh6Wave.SelectedIndex = 0 Then
            ' For index 0, a warning is raised only when PP < 2·PW + PI + PD, so equality passes:
            ' with PW 1, PI 0.5 and PD 0.2, PP 2.7 passes and 2.6 fails. Other waveforms fail when
            ' PP ≤ PW + PD, so equality fails: PW 1 with PD 0.2 needs PP above 1.2.
            If NumCh6PP.Value < 2 * NumCh6PW.Value + NumCh6PI.Value + NumCh6PD.Value Then
                warn = True
                messages += "Pulse Period must be > 2 * Pulse Width + Pulse Interphase + Pulse Delay. " & vbNewLine
                statusCodes += "PP>=2*PW+PI+PD "
            End If
        Else
            If NumCh6PP.Value <= NumCh6PW.Value + NumCh6PD.Value Then
                warn = True
                messages += "Pulse Period must be >  Pulse Width + Pulse Delay. " & vbNewLine
                statusCodes += "PP>=PW+PD "
            End If
        End If
        If NumCh6PW.Value = 0 Then
            warn = True
            messages += "Pulse Width must be greater than 0. " & vbNewLine
            statusCodes += "PW=0 "
        End If
        ' This rule and the train period rule below both let equality pass.
        If NumCh6TW.Value < NumCh6PP.Value Then
            warn = True
            messages += "Train Width must be > or = Pulse Period " & vbNewLine
            statusCodes += "TW>=PP "
        End If

        If NumCh6TP.Value < NumCh6TW.Value + NumCh6TD.Value Then
            warn = True
            messages += "Train Period must be > or =  Train Width + Train Delay  " & vbNewLine
            statusCodes += "TP>=TW+TD "
        End If
        ' On failure, the icon turns to warning and the status byte goes to 0. On a pass, 1 is
        ' sent only if the icon still holds warningImage (a reference comparison), so repeated
        ' passing checks send nothing.
        If warn = True Then
            imgCh6Status.Image = warningImage
            If ckCh6Stat.Checked Then comm.Sendbyte(CInt(ckCh6Stat.Tag), 0)
        Else
            If ckCh6Stat.Checked And imgCh6Status.Image Is warningImage Then comm.Sendbyte(CInt(ckCh6Stat.Tag), 1)
            imgCh6Status.Image = My.Resources.check_30
        End If
        ' The status-bar text is replaced on every call and ends up empty when all rules pass.
        frmMain.StatTime.Text = statusCodes
        Return messages
    End Function

    ''' <summary>
    ''' Reruns the check and shows the messages. Every message is longer than two characters, so the
    ''' length test amounts to "not empty".
    ''' </summary>
    Private Sub imgCh6Status_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgCh6Status.Click
        Dim msg As String
        msg = Ch6CheckTimes()
        If msg.Length > 2 Then
            MsgBox(msg, , "Timing Error")
        End If
    End Sub

    ''' <summary>
    ''' Calls Ch6PWchange with the checkbox's Tag on both checking and unchecking.
    ''' </summary>
    Private Sub ckCh6SquarePW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh6SquarePW.CheckedChanged
        Dim Pos As Integer
        Dim chk As CheckBox
        chk = CType(sender, CheckBox)
        Pos = CInt(chk.Tag)
        Ch6PWchange(Pos)
    End Sub

#End Region
End Class
