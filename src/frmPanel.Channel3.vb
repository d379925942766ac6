' Runs the channel 3 part of the panel. Each edit to a time, amplitude, waveform or combo control
' is stored in the shared BYTEData, WORDData or STRINGData array, at the index held in the
' control's Tag, and is sent through comm. Timing, waveform and combo edits first switch the
' channel off through ckCh3Stat.Tag, then send the new value, then switch it back on. After timing
' and waveform edits, Ch3CheckTimes checks the timing rules and switches the channel off again if
' any rule fails. Handlers detach themselves while they run. Ch3ResUnit_Change and
' CbCh3Wave_Change rebuild control ranges, formats and visibility from the stored data.
Imports System.Drawing.Color

Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

#Region "Channel 3"


    ''' <summary>
    ''' Reloads every channel 3 time box from STRINGData for the channel in ckCh3Stat.Tag. The slots
    ''' are spaced 8 apart per quantity (TD at 100+ch, TW at 108+ch, and so on up to ScC at 164+ch),
    ''' so ch must be 0 to 7. Each box then gets its decimal places, step and upper limit from the
    ''' channel's unit, resolution and multiplier.
    ''' </summary>
    Friend Sub Ch3ResUnit_Change()
        Dim ch As Integer = ckCh3Stat.Tag
        ' Maximum is widened before Value is assigned because NumericUpDown throws when a value
        ' lies outside Minimum..Maximum. The limits are narrowed again only afterwards.
        NumCh3TD.Maximum = 999999999
        NumCh3TD.Minimum = 0
        ' The stored string is multiplied by factor for the unit, giving the displayed number. The
        ' time handlers divide by factor to go back to stored form.
        NumCh3TD.Value = Decimal.Parse(STRINGData(100 + ch)) * factor(ResUnits(ch)) ' TD
        ' The index combines resolution and unit as ResRes + 4*ResUnits. For example, unit 1 with
        ' resolution 2 reads places(6).
        NumCh3TD.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3TD.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        ' Narrowing Maximum below the current Value makes NumericUpDown clamp Value down to the
        ' new Maximum.
        NumCh3TD.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
        ' Only TD gets a lower limit of one step. The other boxes keep whatever Minimum they
        ' already had.
        NumCh3TD.Minimum = incr(ResUnits(ch)) * power(ResRes(ch))
        NumCh3TW.Maximum = 999999999
        NumCh3TW.Value = Decimal.Parse(STRINGData(108 + ch)) * factor(ResUnits(ch)) ' TW
        NumCh3TW.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3TW.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        NumCh3TW.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
        NumCh3TP.Maximum = 999999999
        NumCh3TP.Value = Decimal.Parse(STRINGData(116 + ch)) * factor(ResUnits(ch)) ' TP
        NumCh3TP.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3TP.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        NumCh3TP.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
        NumCh3PD.Maximum = 999999999
        NumCh3PD.Value = Decimal.Parse(STRINGData(124 + ch)) * factor(ResUnits(ch)) ' PD
        NumCh3PD.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3PD.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        NumCh3PD.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
        NumCh3PW.Maximum = 999999999
        NumCh3PW.Value = Decimal.Parse(STRINGData(132 + ch)) * factor(ResUnits(ch)) ' PW
        NumCh3PW.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3PW.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        NumCh3PW.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
        NumCh3PP.Maximum = 999999999
        NumCh3PP.Value = Decimal.Parse(STRINGData(140 + ch)) * factor(ResUnits(ch)) ' PP
        NumCh3PP.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3PP.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        NumCh3PP.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
        NumCh3PI.Maximum = 999999999
        NumCh3PI.Value = Decimal.Parse(STRINGData(148 + ch)) * factor(ResUnits(ch)) ' PI
        NumCh3PI.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3PI.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        NumCh3PI.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
        NumCh3ScS.Maximum = 999999999
        NumCh3ScS.Value = Decimal.Parse(STRINGData(156 + ch)) * factor(ResUnits(ch)) ' ScS
        NumCh3ScS.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3ScS.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        NumCh3ScS.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
        NumCh3ScC.Maximum = 999999999
        NumCh3ScC.Value = Decimal.Parse(STRINGData(164 + ch)) * factor(ResUnits(ch)) ' ScC
        NumCh3ScC.DecimalPlaces = places(ResRes(ch) + ResUnits(ch) * 4)
        NumCh3ScC.Increment = incr(ResUnits(ch)) * power(ResRes(ch)) * power(ResMul(ch))
        NumCh3ScC.Maximum = max(ResUnits(ch)) * power(ResRes(ch))
    End Sub

    ''' <summary>
    ''' Sets which channel 3 controls are usable for the chosen waveform index. Indices not listed
    ''' leave every control as it was.
    ''' </summary>
    Friend Sub CbCh3Wave_Change()
        ' The train label always follows the time units chosen on frmUnitsRes, whatever the
        ' waveform.
        lbTrainCh3.Text = frmUnitsRes.cbUnitsCh3.Text
        Select Case CbCh3Wave.SelectedIndex
            ' Only the bipolar case enables the negative amplitude, the bi-pulse check and PI. The
            ' slope fields AS and AC stay visible but locked.
            Case 0 ' Bi
                NumCh3AP.Enabled = True
                NumCh3AN.Enabled = True
                ckCh3BiPulse.Enabled = True
                NumCh3AS.Show()
                NumCh3AC.Show()
                NumCh3AS.Enabled = False
                NumCh3AC.Enabled = False
                NumCh3ScC.Hide()
                NumCh3ScS.Hide()
                gbCh3.Hide()
                lbCh3Init.Text = cbVUnitsCh3.Text
                lbCh3Step.Text = cbVUnitsCh3.Text
                NumCh3PI.Enabled = True

            ' The positive amplitude alone is editable, and PI is locked.
            Case 1 ' Monophasic 
                NumCh3AP.Enabled = True
                NumCh3AN.Enabled = False
                ckCh3BiPulse.Enabled = False
                NumCh3AS.Show()
                NumCh3AC.Show()
                NumCh3AS.Enabled = False
                NumCh3AC.Enabled = False
                NumCh3ScC.Hide()
                NumCh3ScS.Hide()
                gbCh3.Hide()
                lbCh3Init.Text = cbVUnitsCh3.Text
                lbCh3Step.Text = cbVUnitsCh3.Text
                NumCh3PI.Enabled = False

                'ramp down
            Case 6
                ' This case is the mirror of monophasic: only the negative amplitude is editable.
                NumCh3AP.Enabled = False
                NumCh3AN.Enabled = True
                ckCh3BiPulse.Enabled = False
                NumCh3AS.Show()
                NumCh3AC.Show()
                NumCh3AS.Enabled = False
                NumCh3AC.Enabled = False
                NumCh3ScC.Hide()
                NumCh3ScS.Hide()
                gbCh3.Hide()
                lbCh3Init.Text = cbVUnitsCh3.Text
                lbCh3Step.Text = cbVUnitsCh3.Text
                NumCh3PI.Enabled = False
            Case 2 ' Mono ramp
                ' For a ramp, both fixed amplitudes are locked and the slope fields AS and AC
                ' become editable instead.
                NumCh3AP.Enabled = False
                NumCh3AN.Enabled = False
                ckCh3BiPulse.Enabled = False
                NumCh3AS.Show()
                NumCh3AC.Show()
                NumCh3AS.Enabled = True
                NumCh3AC.Enabled = True
                NumCh3ScC.Hide()
                NumCh3ScS.Hide()
                gbCh3.Hide()
                lbCh3Init.Text = cbVUnitsCh3.Text
                lbCh3Step.Text = cbVUnitsCh3.Text
                NumCh3PI.Enabled = False

            Case 3 ' Staircase mode
                ' Staircase swaps AS and AC for the ScC and ScS step controls and the gbCh3 group.
                ' The init and step labels switch from voltage units to the time units on
                ' frmUnitsRes.
                NumCh3AP.Enabled = True
                NumCh3AN.Enabled = False
                ckCh3BiPulse.Enabled = False
                NumCh3AS.Hide()
                NumCh3AC.Hide()
                NumCh3ScC.Show()
                NumCh3ScS.Show()
                gbCh3.Show()
                lbCh3Init.Text = frmUnitsRes.cbUnitsCh3.Text
                lbCh3Step.Text = frmUnitsRes.cbUnitsCh3.Text
                NumCh3PI.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' The channel is switched off, the waveform code is sent, the controls and timing check are
    ''' updated, and then the channel is switched back on if the timings pass.
    ''' </summary>
    Private Sub CbCh3Wave_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCh3Wave.SelectedIndexChanged
        ' The waveform byte slot comes from the combo's Tag, not from the channel number.
        Dim pos As Integer = CbCh3Wave.Tag
        ' The handler is detached so that anything in the body that raises SelectedIndexChanged
        ' again cannot re-enter it.
        RemoveHandler CbCh3Wave.SelectedIndexChanged, AddressOf CbCh3Wave_SelectedIndexChanged
        ' If the channel is live, it is switched off before the new waveform byte is sent.
        If ckCh3Stat.Checked Then comm.Sendbyte(ckCh3Stat.Tag, 0)
        ' The combo index does not map one-to-one onto the byte sent. Indices 0, 1, 2 and 3 send
        ' 0, 2, 4 and 5, and any other index falls back to 0.
        Select Case CByte(CbCh3Wave.SelectedIndex)
            Case 0
                BYTEData(pos) = 0 ' bi/pos initial
            Case 1
                BYTEData(pos) = 2 ' mono/pos train
            Case 2
                BYTEData(pos) = 4 ' ramp mono/neg
            Case 3
                BYTEData(pos) = 5 ' staircase/pos 
            Case Else
                BYTEData(pos) = 0
        End Select
        comm.Sendbyte(pos, BYTEData(pos))
        ' The controls are updated before the timing check, so the check sees the enable state of
        ' the new waveform.
        CbCh3Wave_Change()
        ' Sent only when the timings pass; Ch3CheckTimes switches the channel off otherwise.
        If Ch3CheckTimes() = "" And ckCh3Stat.Checked Then comm.Sendbyte(ckCh3Stat.Tag, 1)
        AddHandler CbCh3Wave.SelectedIndexChanged, AddressOf CbCh3Wave_SelectedIndexChanged
    End Sub

    Private Sub rbCh3Sdec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCh3Sdec.CheckedChanged
        ' The Tag holds the byte slot. The sent value is 1 while this radio button is checked and
        ' 0 otherwise.
        Dim pos As Integer = rbCh3Sdec.Tag
        RemoveHandler rbCh3Sdec.CheckedChanged, AddressOf rbCh3Sdec_CheckedChanged
        ' CheckedChanged fires both when this button gains its check and when it loses it, so
        ' every toggle in the group sends a fresh byte.
        If rbCh3Sdec.Checked Then
            BYTEData(pos) = 1
        Else
            BYTEData(pos) = 0
        End If
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler rbCh3Sdec.CheckedChanged, AddressOf rbCh3Sdec_CheckedChanged
    End Sub

    ''' <summary>
    ''' One handler serves the gate, sync and trigger combos. Each combo's Tag selects its byte
    ''' slot, and the selected index itself is the value sent.
    ''' </summary>
    Private Sub Ch3Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCh3Gate.SelectedIndexChanged, CbCh3Sync.SelectedIndexChanged, CbCh3Trig.SelectedIndexChanged
        Dim combo As ComboBox = sender ' type cast
        RemoveHandler combo.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
        If ckCh3Stat.Checked Then comm.Sendbyte(ckCh3Stat.Tag, 0)
        Dim pos As Integer = combo.Tag
        BYTEData(pos) = CByte(combo.SelectedIndex)
        comm.Sendbyte(pos, BYTEData(pos))
        ' The manual trigger button is refreshed before the channel is switched back on. No timing
        ' check is made here.
        Ch3ManTrigCheck()
        If ckCh3Stat.Checked Then comm.Sendbyte(ckCh3Stat.Tag, 1)
        AddHandler combo.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
    End Sub

    ' Channel 3
    Friend Sub Ch3ManTrigCheck()
        ' Trigger index 1 is the only choice that shows the manual trigger button.
        If CbCh3Trig.SelectedIndex = 1 Then
            btnCh3Mtrig.Visible = True
        Else
            btnCh3Mtrig.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The train count is sent as a single byte. Convert.ToByte rounds the decimal value and throws
    ''' for values outside 0 to 255.
    ''' </summary>
    Private Sub NumCh3TrNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh3TrNum.ValueChanged
        Dim pos As Integer = NumCh3TrNum.Tag
        RemoveHandler NumCh3TrNum.ValueChanged, AddressOf NumCh3TrNum_ValueChanged
        ' The byte is sent on every value change, with no comparison to the previous value.
        BYTEData(pos) = Convert.ToByte(NumCh3TrNum.Value)
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler NumCh3TrNum.ValueChanged, AddressOf NumCh3TrNum_ValueChanged
    End Sub

    ''' <summary>
    ''' A mouse release on any of the nine channel 3 time boxes commits the box's text. Every box is
    ''' detached so that the commit cannot retrigger this handler.
    ''' </summary>
    Private Sub Ch3Time_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
         NumCh3PI.MouseUp, NumCh3ScC.MouseUp, NumCh3ScS.MouseUp, NumCh3PP.MouseUp, NumCh3PW.MouseUp, NumCh3PD.MouseUp, _
         NumCh3TP.MouseUp, NumCh3TW.MouseUp, NumCh3TD.MouseUp
        RemoveHandler NumCh3TD.MouseUp, AddressOf Ch3Time_MouseUp
        RemoveHandler NumCh3TW.MouseUp, AddressOf Ch3Time_MouseUp
        RemoveHandler NumCh3TP.MouseUp, AddressOf Ch3Time_MouseUp
        RemoveHandler NumCh3PW.MouseUp, AddressOf Ch3Time_MouseUp
        RemoveHandler NumCh3PP.MouseUp, AddressOf Ch3Time_MouseUp
        RemoveHandler NumCh3PD.MouseUp, AddressOf Ch3Time_MouseUp
        RemoveHandler NumCh3PI.MouseUp, AddressOf Ch3Time_MouseUp
        RemoveHandler NumCh3ScS.MouseUp, AddressOf Ch3Time_MouseUp
        RemoveHandler NumCh3ScC.MouseUp, AddressOf Ch3Time_MouseUp

        Dim nTextValue As Decimal
        Dim Temp As NumericUpDown = sender ' type cast
        Dim pos As Integer = Temp.Tag
        ' If the text does not parse, nothing is sent.
        Dim parsed As Boolean = Decimal.TryParse(Temp.Text, nTextValue)
        ' The typed value is divided by factor for the current frmUnitsRes unit, turning the
        ' display back into the stored string form.
        Dim Time As String = (nTextValue / factor(frmUnitsRes.cbUnitsCh3.SelectedIndex)).ToString
        ' The comparison is between strings, so a release that leaves the value unchanged sends
        ' nothing.
        If parsed And STRINGData(pos) <> Time Then Ch3TimeChange(pos, Time, sender)
        AddHandler NumCh3TD.MouseUp, AddressOf Ch3Time_MouseUp
        AddHandler NumCh3TW.MouseUp, AddressOf Ch3Time_MouseUp
        AddHandler NumCh3TP.MouseUp, AddressOf Ch3Time_MouseUp
        AddHandler NumCh3PW.MouseUp, AddressOf Ch3Time_MouseUp
        AddHandler NumCh3PP.MouseUp, AddressOf Ch3Time_MouseUp
        AddHandler NumCh3PD.MouseUp, AddressOf Ch3Time_MouseUp
        AddHandler NumCh3PI.MouseUp, AddressOf Ch3Time_MouseUp
        AddHandler NumCh3ScS.MouseUp, AddressOf Ch3Time_MouseUp
        AddHandler NumCh3ScC.MouseUp, AddressOf Ch3Time_MouseUp
    End Sub

    ''' <summary>
    ''' Typed edits are committed only on Enter, Up or Down. Other keys pass through without sending
    ''' anything.
    ''' </summary>
    Private Sub Ch3Times_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh3PI.KeyUp, NumCh3ScC.KeyUp, NumCh3ScS.KeyUp, NumCh3PP.KeyUp, NumCh3PW.KeyUp, NumCh3PD.KeyUp, NumCh3TP.KeyUp, NumCh3TW.KeyUp, NumCh3TD.KeyUp
        RemoveHandler NumCh3TD.KeyUp, AddressOf Ch3Times_KeyUp
        RemoveHandler NumCh3TW.KeyUp, AddressOf Ch3Times_KeyUp
        RemoveHandler NumCh3TP.KeyUp, AddressOf Ch3Times_KeyUp
        RemoveHandler NumCh3PW.KeyUp, AddressOf Ch3Times_KeyUp
        RemoveHandler NumCh3PP.KeyUp, AddressOf Ch3Times_KeyUp
        RemoveHandler NumCh3PD.KeyUp, AddressOf Ch3Times_KeyUp
        RemoveHandler NumCh3PI.KeyUp, AddressOf Ch3Times_KeyUp
        RemoveHandler NumCh3ScS.KeyUp, AddressOf Ch3Times_KeyUp
        RemoveHandler NumCh3ScC.KeyUp, AddressOf Ch3Times_KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

            Dim nTextValue As Decimal
            Dim Temp As NumericUpDown = sender ' type cast
            Dim pos As Integer = Temp.Tag
            Dim parsed As Boolean = Decimal.TryParse(Temp.Text, nTextValue)
            Dim Time As String = (nTextValue / factor(frmUnitsRes.cbUnitsCh3.SelectedIndex)).ToString

            If parsed And STRINGData(pos) <> Time Then Ch3TimeChange(pos, Time, sender)

        End If

        AddHandler NumCh3TD.KeyUp, AddressOf Ch3Times_KeyUp
        AddHandler NumCh3TW.KeyUp, AddressOf Ch3Times_KeyUp
        AddHandler NumCh3TP.KeyUp, AddressOf Ch3Times_KeyUp
        AddHandler NumCh3PW.KeyUp, AddressOf Ch3Times_KeyUp
        AddHandler NumCh3PP.KeyUp, AddressOf Ch3Times_KeyUp
        AddHandler NumCh3PD.KeyUp, AddressOf Ch3Times_KeyUp
        AddHandler NumCh3PI.KeyUp, AddressOf Ch3Times_KeyUp
        AddHandler NumCh3ScS.KeyUp, AddressOf Ch3Times_KeyUp
        AddHandler NumCh3ScC.KeyUp, AddressOf Ch3Times_KeyUp
    End Sub

    ''' <summary>
    ''' Leaving a time box commits its value in the same way as the mouse and key paths.
    ''' </summary>
    Private Sub Ch3Times_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh3PI.Leave, NumCh3ScC.Leave, NumCh3ScS.Leave, NumCh3PP.Leave, NumCh3PW.Leave, NumCh3PD.Leave, NumCh3TP.Leave, NumCh3TW.Leave, NumCh3TD.Leave
        RemoveHandler NumCh3TD.Leave, AddressOf Ch3Times_Leave
        RemoveHandler NumCh3TW.Leave, AddressOf Ch3Times_Leave
        RemoveHandler NumCh3TP.Leave, AddressOf Ch3Times_Leave
        RemoveHandler NumCh3PW.Leave, AddressOf Ch3Times_Leave
        RemoveHandler NumCh3PP.Leave, AddressOf Ch3Times_Leave
        RemoveHandler NumCh3PD.Leave, AddressOf Ch3Times_Leave
        RemoveHandler NumCh3PI.Leave, AddressOf Ch3Times_Leave
        RemoveHandler NumCh3ScS.Leave, AddressOf Ch3Times_Leave
        RemoveHandler NumCh3ScC.Leave, AddressOf Ch3Times_Leave

        Dim nTextValue As Decimal
        Dim Temp As NumericUpDown = sender ' type cast
        Dim pos As Integer = Temp.Tag
        If Temp.Text <> "" Then nTextValue = Temp.Value
        ' The result of TryParse is not checked here. A change is sent whenever the formatted
        ' string differs from the stored one.
        Decimal.TryParse(Temp.Text, nTextValue)
        Dim Time As String = (nTextValue / factor(frmUnitsRes.cbUnitsCh3.SelectedIndex)).ToString
        If STRINGData(pos) <> Time Then Ch3TimeChange(pos, Time, sender)
        AddHandler NumCh3TD.Leave, AddressOf Ch3Times_Leave
        AddHandler NumCh3TW.Leave, AddressOf Ch3Times_Leave
        AddHandler NumCh3TP.Leave, AddressOf Ch3Times_Leave
        AddHandler NumCh3PW.Leave, AddressOf Ch3Times_Leave
        AddHandler NumCh3PP.Leave, AddressOf Ch3Times_Leave
        AddHandler NumCh3PD.Leave, AddressOf Ch3Times_Leave
        AddHandler NumCh3PI.Leave, AddressOf Ch3Times_Leave
        AddHandler NumCh3ScS.Leave, AddressOf Ch3Times_Leave
        AddHandler NumCh3ScC.Leave, AddressOf Ch3Times_Leave
    End Sub

    ''' <summary>
    ''' This is the common path for every channel 3 time edit. It switches the channel off, stores
    ''' and sends the string, applies the square options, switches the channel back on, recalculates
    ''' the time display, and finally rechecks the timing rules. That last step may switch the
    ''' channel off again.
    ''' </summary>
    Private Sub Ch3TimeChange(ByVal pos As Integer, ByVal time As String, ByVal sender As Object)
        If ckCh3Stat.Checked Then comm.Sendbyte(ckCh3Stat.Tag, 0)
        STRINGData(pos) = time
        comm.SendString(pos, STRINGData(pos))
        ' Each branch below passes the PP slot of the same channel. For example, with ch = 2, PW
        ' at 134 gives 142, PD at 126 gives 142, PI at 150 gives 142 and TD at 102 gives 142.
        If ckCh3SquareAll.Checked And ckCh3SquarePW.Checked Then
            ' The bounds are exclusive, so each range covers exactly the eight channel offsets of
            ' one quantity.
            If pos > 131 And pos < 140 Then ' PD>PW > square PD+  PW+
                Ch3PWchange(pos + 8)
                Ch3Allchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then ' PI>PD > square PI+ pd+
                Ch3PWchange(pos + 16)
                Ch3Allchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then ' PW> PI > square pw+ pI+
                Ch3PWchange(pos - 8)
                Ch3Allchange(pos - 8)
            ElseIf pos > 99 And pos < 108 Then ' TW> PW > square TW+ PW+
                ' A TD edit with both options checked reaches only Ch3Allchange, not Ch3PWchange.
                Ch3Allchange(pos + 40)
            End If
        ElseIf ckCh3SquareAll.Checked Then
            ' With only the first option checked, a PP edit passes its own slot.
            If pos > 139 And pos < 148 Then
                Ch3Allchange(pos)
            ElseIf pos > 99 And pos < 108 Then ' TW> PW > square TW+ PW+
                Ch3Allchange(pos + 40)
            End If
        ElseIf ckCh3SquarePW.Checked Then
            If pos > 131 And pos < 140 Then ' PD>PW > square PD+  PW+
                Ch3PWchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then ' PI>PD > square PI+ 
                Ch3PWchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then ' PW> PI > square 
                Ch3PWchange(pos - 8)
            End If
        End If
        ' The channel is re-enabled before Ch3CheckTimes runs. The check switches it off again if
        ' the new timing breaks a rule.
        If ckCh3Stat.Checked Then comm.Sendbyte(ckCh3Stat.Tag, 1)
        Update_TimeCalc(sender)
        Ch3CheckTimes()
    End Sub

    ''' <summary>
    ''' Unlike the time handlers, the volts handlers detach only the control that raised the event.
    ''' </summary>
    Private Sub Ch3Volts_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh3AO.MouseUp, NumCh3AN.MouseUp, NumCh3AC.MouseUp, NumCh3AP.MouseUp, NumCh3AS.MouseUp
        Dim Temp As NumericUpDown = sender ' type cast
        RemoveHandler Temp.MouseUp, AddressOf Ch3Volts_MouseUp
        Ch3VoltsChanged(sender)
        AddHandler Temp.MouseUp, AddressOf Ch3Volts_MouseUp
    End Sub

    Private Sub Ch3Volts_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh3AO.KeyUp, NumCh3AN.KeyUp, NumCh3AC.KeyUp, NumCh3AP.KeyUp, NumCh3AS.KeyUp
        Dim Temp As NumericUpDown = sender ' type cast
        RemoveHandler Temp.KeyUp, AddressOf Ch3Volts_KeyUp
        ' As with the times, typed amplitudes are committed only on Enter, Up or Down.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Ch3VoltsChanged(sender)
        End If
        AddHandler Temp.KeyUp, AddressOf Ch3Volts_KeyUp
    End Sub

    Private Sub Ch3Volts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh3AO.Leave, NumCh3AN.Leave, NumCh3AC.Leave, NumCh3AP.Leave, NumCh3AS.Leave
        Dim Temp As NumericUpDown = sender ' type cast
        RemoveHandler Temp.Leave, AddressOf Ch3Volts_Leave
        Ch3VoltsChanged(sender)
        AddHandler Temp.Leave, AddressOf Ch3Volts_Leave
    End Sub

    ''' <summary>
    ''' The Tag must be the word slot of the positive amplitude, so that pos+8 lands on AN as in
    ''' Ch3VoltsChanged.
    ''' </summary>
    Private Sub ckCh3BiPulse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh3BiPulse.CheckedChanged
        Dim ck As CheckBox = sender
        Dim pos As Integer = ck.Tag
        If (ckCh3BiPulse.Checked = True) Then
            ' Amplitude words use 32768 as zero, so the mirror is 65536 minus the positive word.
            ' For example, 40000 (+7232) gives 25536 (-7232).
            WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
            ' AN is refreshed from the mirrored word using the same vf scale that encoded it, and
            ' is then locked.
            NumCh3AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh3.SelectedIndex) ' AN
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh3AN.Enabled = False
        Else
            NumCh3AN.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Encodes a volts box as its value times vf for the chosen voltage unit, plus 32768. The word
    ''' is sent only when it differs from the stored one, so repeat events cost nothing.
    ''' </summary>
    Private Sub Ch3VoltsChanged(ByVal sender As Object)
        Dim Temp2 As NumericUpDown = sender 'Num volts AP, AN, Ac, As, AO
        Dim pos As Integer = Temp2.Tag
        Dim TempData As Integer = CInt(Temp2.Value * vf(cbVUnitsCh3.SelectedIndex) + 32768)
        If WORDData(pos) <> TempData Then
            ' This repeats the encoding already held in TempData.
            WORDData(pos) = CInt(Temp2.Value * vf(cbVUnitsCh3.SelectedIndex) + 32768)
            comm.SendWord(pos, WORDData(pos))
            ' Only an edit to AP drives the mirrored AN. Edits to AN, AO, AC or AS under bi-pulse
            ' do not touch AN's state.
            If (ckCh3BiPulse.Checked = True) And Temp2 Is NumCh3AP Then
                WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
                NumCh3AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh3.SelectedIndex) ' AN
                comm.SendWord(pos + 8, WORDData(pos + 8))
                NumCh3AN.Enabled = False
            ElseIf Not ckCh3BiPulse.Checked Then
                NumCh3AN.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks four timing rules on the displayed values. It returns the joined messages, which are
    ''' empty when all rules pass, and writes short codes to the main status text. It also switches
    ''' the channel off on failure, and back on only when the status image was showing a warning.
    ''' </summary>
    Private Function Ch3CheckTimes() As String
        Dim message As String
        Dim report As String
        Dim haserror As Boolean = False
        report = ""
        message = ""

        ' 1. Waveform PULSE >= 2*PW+PI+PD  for mono ( no PI)
        If CbCh3Wave.SelectedIndex = 0 Then
            ' In this case equality passes. For example, PW 10, PI 5 and PD 2 need PP of at least
            ' 27, so PP 26 fails.
            If NumCh3PP.Value < 2 * NumCh3PW.Value + NumCh3PI.Value + NumCh3PD.Value Then
                haserror = True
                message += "Pulse Period must be > 2 * Pulse Width + Pulse Interphase + Pulse Delay. " & vbCrLf
                report += "PP>=2*PW+PI+PD "
            End If
        Else
            ' Here equality fails. With PW 10 and PD 2, PP 12 fails and PP 13 passes.
            If NumCh3PP.Value <= NumCh3PW.Value + NumCh3PD.Value Then
                haserror = True
                message += "Pulse Period must be >  Pulse Width + Pulse Delay. " & vbCrLf
                report += "PP>=PW+PD "
            End If
        End If
        ' 2. Pulse Width must be greater than 0
        If NumCh3PW.Value = 0 Then
            haserror = True
            message += "Pulse Width must be greater than 0. " & vbCrLf
            report += "PW=0 "
        End If
        ' 3. Train Width must be >= Pulse Period 
        If (NumCh3TW.Value) < NumCh3PP.Value Then
            haserror = True
            message += "Train Width must be > or = Pulse Period " & vbCrLf
            report += "TW>=PP "
        End If

        ' 4. Train Period >= TW + TD
        If (NumCh3TP.Value < NumCh3TW.Value + NumCh3TD.Value) Then
            haserror = True
            message += "Train Period must be > or =  Train Width + Train Delay  " & vbCrLf
            report += "TP>=TW+TD "
        End If
        If haserror Then
            imgCh3Status.Image = warningImage
            If ckCh3Stat.Checked Then comm.Sendbyte(ckCh3Stat.Tag, 0)
        Else
            ' The channel is re-enabled only on a change from warning to passing. A check that
            ' passes twice in a row sends nothing.
            If ckCh3Stat.Checked And imgCh3Status.Image Is warningImage Then comm.Sendbyte(ckCh3Stat.Tag, 1)
            imgCh3Status.Image = My.Resources.check_30
        End If
        ' An empty report clears the status text, so the last check always decides what is shown.
        frmMain.StatTime.Text = report
        Return message
    End Function

    Private Sub imgCh3Status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgCh3Status.Click
        ' Clicking the status image reruns the check, which also reapplies the channel on/off
        ' switching, and shows any messages.
        Dim errors As String = Ch3CheckTimes()
        ' Every failure message is longer than 2 characters, so a passing check never opens the
        ' box.
        If errors.Length > 2 Then MsgBox(errors, , "Timing Error")
    End Sub
#End Region

    ''' <summary>
    ''' The Tag value is passed straight to Ch3PWchange, so it must be a slot that method accepts.
    ''' </summary>
    Private Sub ckCh3SquarePW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh3SquarePW.CheckedChanged
        Dim ck As CheckBox = sender
        Dim pos As Integer = ck.Tag
        Ch3PWchange(pos)
    End Sub


End Class
