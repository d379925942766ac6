' Turns edits on the channel 4 panel controls into stimulator settings, and loads the channel 5
' controls from stored settings. Time edits are divided by the unit factor, stored as strings in
' STRINGData and sent with comm.SendString. Voltage edits become offset words in WORDData and are
' sent with comm.SendWord. Both arrays are indexed by a control's Tag, with field offsets added.
' The square options derive Pulse Period, Train Width and Train Period from other fields, and
' Ch4CheckTimes then checks the timing rules and pauses or resumes the channel through its status
' byte. The channel 5 routines read the stored arrays back into the NumericUpDown controls,
' rescaled to the selected units, and enable, show or hide controls for each waveform.
Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaving any channel 4 time box converts its text to the stored form and calls Ch4TimeChange
    ''' only when the stored string differs. All nine Leave handlers are detached first and
    ''' reattached at the end, so value changes made by the routines below do not call this handler
    ''' again partway through an update.
    ''' </summary>
    Private Sub Ch4Times_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh4TD.Leave, NumCh4TW.Leave, NumCh4TP.Leave, NumCh4PW.Leave, NumCh4PP.Leave, NumCh4PD.Leave, NumCh4PI.Leave, NumCh4ScS.Leave, NumCh4ScC.Leave
        RemoveHandler NumCh4TD.Leave, AddressOf Ch4Times_Leave
        RemoveHandler NumCh4TW.Leave, AddressOf Ch4Times_Leave
        RemoveHandler NumCh4TP.Leave, AddressOf Ch4Times_Leave
        RemoveHandler NumCh4PW.Leave, AddressOf Ch4Times_Leave
        RemoveHandler NumCh4PP.Leave, AddressOf Ch4Times_Leave
        RemoveHandler NumCh4PD.Leave, AddressOf Ch4Times_Leave
        RemoveHandler NumCh4PI.Leave, AddressOf Ch4Times_Leave
        RemoveHandler NumCh4ScS.Leave, AddressOf Ch4Times_Leave
        RemoveHandler NumCh4ScC.Leave, AddressOf Ch4Times_Leave

        Dim curval As Decimal
        Dim upd As NumericUpDown
        Dim pos As Integer
        ' The control's Tag is the STRINGData index for this field of this channel.
        upd = CType(sender, NumericUpDown)
        ' get control postion in arrays
        pos = CInt(upd.Tag)
        If upd.Text <> "" Then curval = upd.Value
        ' TryParse reads the typed text, which may not yet be committed to Value when focus
        ' leaves.
        Decimal.TryParse(upd.Text, curval)
        'convert to seconds
        Dim time As String = (curval / factor(frmUnitsRes.cbUnitsCh4.SelectedIndex)).ToString
        If STRINGData(pos) <> time Then
            Ch4TimeChange(pos, time, sender)
        End If

        AddHandler NumCh4TD.Leave, AddressOf Ch4Times_Leave
        AddHandler NumCh4TW.Leave, AddressOf Ch4Times_Leave
        AddHandler NumCh4TP.Leave, AddressOf Ch4Times_Leave
        AddHandler NumCh4PW.Leave, AddressOf Ch4Times_Leave
        AddHandler NumCh4PP.Leave, AddressOf Ch4Times_Leave
        AddHandler NumCh4PD.Leave, AddressOf Ch4Times_Leave
        AddHandler NumCh4PI.Leave, AddressOf Ch4Times_Leave
        AddHandler NumCh4ScS.Leave, AddressOf Ch4Times_Leave
        AddHandler NumCh4ScC.Leave, AddressOf Ch4Times_Leave
    End Sub

    ''' <summary>
    ''' Stores and sends one changed time, then rebuilds the derived fields that the square options
    ''' tie to it. The channel is switched off through its status byte while values are sent and
    ''' switched back on afterwards. Ch4CheckTimes runs last and sends the off byte again if any
    ''' timing rule fails.
    ''' </summary>
    Private Sub Ch4TimeChange(ByVal pos As Integer, ByVal time As String, ByVal sender As Object)


        ' turn off stimulator if on
        If ckCh4Stat.Checked Then comm.Sendbyte(CInt(ckCh4Stat.Tag), 0)
        ' save and send string data to dbar
        STRINGData(pos) = time
        comm.SendString(pos, STRINGData(pos))

        ' In the layout Ch5ResUnit_Change reads, the blocks of eight slots start at 100 for TD,
        ' 124 for PD, 132 for PW, 140 for PP and 148 for PI. Each offset below moves the edited
        ' slot to the same channel's slot in the 140 block, which is the slot Ch4PWchange and
        ' Ch4Allchange expect; for example, slot 135 maps to 143.
        If (ckCh4SquareAll.Checked And ckCh4SquarePW.Checked) Then
            If pos > 131 And pos < 140 Then                     'PD1-8
                Ch4PWchange(pos + 8)
                Ch4Allchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then                 'PS1-8 PS Start chan5
                Ch4PWchange(pos + 16)
                Ch4Allchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then                 'PI1-8
                Ch4PWchange(pos - 8)
                Ch4Allchange(pos - 8)
            ElseIf pos > 99 And pos < 108 Then                  'DY1-8 DY Start chan5
                ' A change in the 100 block affects only the train values, so only Ch4Allchange
                ' runs here; for example, 103 + 40 gives 143.
                Ch4Allchange(pos + 40)
            End If
        ElseIf ckCh4SquareAll.Checked Then
            ' With only the train option on, an edit of PP itself is what must refresh the train
            ' values.
            If pos > 139 And pos < 148 Then                     'PW1-8
                Ch4Allchange(pos)
            ElseIf pos > 99 And pos < 108 Then                  'DY1-8 DY Start chan5
                Ch4Allchange(pos + 40)
            End If
        ElseIf ckCh4SquarePW.Checked Then
            If pos > 131 And pos < 140 Then                     'PD1-8
                Ch4PWchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then                 'PS1-8 PS Start chan5
                Ch4PWchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then                 'PI1-8
                Ch4PWchange(pos - 8)
            End If
        End If

        ' turn stimulator back on if it was on
        If ckCh4Stat.Checked Then comm.Sendbyte(CInt(ckCh4Stat.Tag), 1)
        ' update time duration calc
        Update_TimeCalc(sender)
        ' see if times are within compliance
        Ch4CheckTimes()
    End Sub

    ''' <summary>
    ''' A mouse release on a channel 4 amplitude box, such as after clicking its spin arrows,
    ''' applies the value. Only this control's MouseUp handler is detached during the update.
    ''' </summary>
    Private Sub Ch4Volts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh4AO.MouseUp, NumCh4AN.MouseUp, NumCh4AC.MouseUp, NumCh4AP.MouseUp, NumCh4AS.MouseUp
        Dim upd As NumericUpDown
        upd = CType(sender, NumericUpDown)
        RemoveHandler upd.MouseUp, AddressOf Ch4Volts_MouseUp
        Ch4VoltsChanged(sender)
        AddHandler upd.MouseUp, AddressOf Ch4Volts_MouseUp

    End Sub

    ''' <summary>
    ''' Only Enter and the arrow keys apply a typed amplitude, so ordinary keystrokes do not send
    ''' partial values.
    ''' </summary>
    Private Sub Ch4Volts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh4AO.KeyUp, NumCh4AN.KeyUp, NumCh4AC.KeyUp, NumCh4AP.KeyUp, NumCh4AS.KeyUp
        Dim upd As NumericUpDown
        upd = CType(sender, NumericUpDown)
        RemoveHandler upd.KeyUp, AddressOf Ch4Volts_KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Ch4VoltsChanged(sender)
        End If
        AddHandler upd.KeyUp, AddressOf Ch4Volts_KeyUp

    End Sub

    ''' <summary>
    ''' Leaving the box applies a value that was typed without pressing Enter.
    ''' </summary>
    Private Sub Ch4Volts_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh4AO.Leave, NumCh4AN.Leave, NumCh4AC.Leave, NumCh4AP.Leave, NumCh4AS.Leave
        Dim upd As NumericUpDown
        upd = CType(sender, NumericUpDown)
        RemoveHandler upd.Leave, AddressOf Ch4Volts_Leave
        Ch4VoltsChanged(sender)
        AddHandler upd.Leave, AddressOf Ch4Volts_Leave

    End Sub

    ''' <summary>
    ''' When the bipolar option is turned on, the slot eight above the Tag slot is set to the mirror
    ''' of the Tag slot's word around 32768. NumCh4AN is updated to show it and then locked, so the
    ''' pair stays symmetric.
    ''' </summary>
    Private Sub ckCh4BiPulse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh4BiPulse.CheckedChanged
        Dim ck As CheckBox
        Dim pos As Integer
        ck = CType(sender, CheckBox)
        pos = CInt(ck.Tag)

        If ckCh4BiPulse.Checked = True Then
            ' need to send both aP and aN values if we have check
            WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
            ' The word is turned back into display units by removing the 32768 offset and dividing
            ' by the voltage factor for the selected unit.
            NumCh4AN.Value = (WORDData(pos + 8) - 32768) / vf(Me.cbVUnitsCh4.SelectedIndex)
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh4AN.Enabled = False
        Else
            NumCh4AN.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Converts an amplitude box's value to an offset word, then stores and sends it. While the
    ''' bipolar option is on, it also keeps the mirrored negative amplitude in step.
    ''' </summary>
    Private Sub Ch4VoltsChanged(ByVal sender As Object)
        Dim newWord As Integer
        Dim upd As NumericUpDown
        Dim pos As Integer
        upd = CType(sender, NumericUpDown)
        ' get control postion in arrays
        pos = CInt(upd.Tag)
        ' convert to DbarValues value
        newWord = Convert.ToInt32((upd.Value * vf(Me.cbVUnitsCh4.SelectedIndex)) + 32768)

        ' An unchanged word is not resent, so the MouseUp, KeyUp and Leave events raised by one
        ' edit send it only once.
        If WORDData(pos) = newWord Then Exit Sub

        ' convert to DbarValues value
        WORDData(pos) = Convert.ToInt32((upd.Value * vf(Me.cbVUnitsCh4.SelectedIndex)) + 32768)
        ' send value to stimulator
        comm.SendWord(pos, WORDData(pos))
        ' if the check box is checked then we need to send the value twice.
        ' to the serial port.  one value is for VA5D and the next is for VA6D
        If ckCh4BiPulse.Checked = True And upd Is NumCh4AP Then
            ' need to send both aP and aN values if we have check
            WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
            NumCh4AN.Value = (WORDData(pos + 8) - 32768) / vf(Me.cbVUnitsCh4.SelectedIndex)
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh4AN.Enabled = False
        ElseIf Not ckCh4BiPulse.Checked Then
            NumCh4AN.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the channel 4 timing rules against the displayed values and returns one line for each
    ''' broken rule, or an empty string when all rules hold. It also sets the status image, writes
    ''' short rule codes to frmMain.StatTime, and switches the channel off when a rule fails.
    ''' </summary>
    Private Function Ch4CheckTimes() As String
        Dim msg As String
        Dim stat As String
        Dim hasError As Boolean = False
        stat = ""
        msg = ""

        If CbCh4Wave.SelectedIndex = 0 Then
            ' For waveform index 0, the period must cover two widths plus the interphase and the
            ' delay: with PW 1, PI 0.5 and PD 0.2, a PP of 2.7 passes and 2.6 fails. The other
            ' waveforms leave out the second width and the interphase, and they also fail when PP
            ' equals PW + PD.
            If NumCh4PP.Value < (2 * NumCh4PW.Value) + NumCh4PI.Value + NumCh4PD.Value Then
                hasError = True
                msg = msg & "Pulse Period must be > 2 * Pulse Width + Pulse Interphase + Pulse Delay. " & vbCrLf
                stat = stat & "PP>=2*PW+PI+PD "
            End If
        Else
            If NumCh4PP.Value <= NumCh4PW.Value + NumCh4PD.Value Then
                hasError = True
                msg = msg & "Pulse Period must be >  Pulse Width + Pulse Delay. " & vbCrLf
                stat = stat & "PP>=PW+PD "
            End If
        End If
        If NumCh4PW.Value = 0 Then
            hasError = True
            msg = msg & "Pulse Width must be greater than 0. " & vbCrLf
            stat = stat & "PW=0 "
        End If
        If NumCh4TW.Value < NumCh4PP.Value Then
            hasError = True
            msg = msg & "Train Width must be > or = Pulse Period " & vbCrLf
            stat = stat & "TW>=PP "
        End If
        If NumCh4TP.Value < NumCh4TW.Value + NumCh4TD.Value Then
            hasError = True
            msg = msg & "Train Period must be > or =  Train Width + Train Delay  " & vbCrLf
            stat = stat & "TP>=TW+TD "
        End If

        If hasError = True Then
            imgCh4Status.Image = warningImage
            If ckCh4Stat.Checked = True Then comm.Sendbyte(CInt(ckCh4Stat.Tag), 0)
        Else
            ' The on byte is resent only when the warning image was showing, so a passing check
            ' resumes the channel only after a failed check had shown the warning.
            If ckCh4Stat.Checked = True And imgCh4Status.Image Is warningImage Then comm.Sendbyte(CInt(ckCh4Stat.Tag), 1)
            imgCh4Status.Image = My.Resources.check_30
        End If
        ' The rule codes replace the previous text, so the status line is cleared when every rule
        ' holds.
        frmMain.StatTime.Text = stat

        Return msg

    End Function

    Private Sub imgCh4Status_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgCh4Status.Click
        Dim ss As String
        ss = Ch4CheckTimes()
        ' Any non-empty message is longer than two characters, so the box appears whenever some
        ' rule failed.
        If ss.Length > 2 Then MsgBox(ss, MsgBoxStyle.OkOnly, "Timing Error")

    End Sub

    Private Sub ckCh4SquarePW_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh4SquarePW.CheckedChanged

        Dim ck As CheckBox
        Dim pos As Integer
        ck = CType(sender, CheckBox)
        ' get control postion in arrays
        pos = CInt(ck.Tag)
        ' The check box's Tag gives the PP slot that Ch4PWchange recomputes.
        Ch4PWchange(pos)

    End Sub
    ''' <summary>
    ''' With the square-width option on, sets Pulse Period from the pulse fields and locks NumCh4PP;
    ''' with it off, only unlocks NumCh4PP. The pos argument is the STRINGData slot for PP.
    ''' </summary>
    Private Sub Ch4PWchange(ByVal pos As Integer)

        If ckCh4SquarePW.Checked Then

            If ckCh4Stat.Checked Then comm.Sendbyte(CInt(ckCh4Stat.Tag), 0)
            Dim PW As Decimal
            Dim PD As Decimal
            Dim PI As Decimal
            Decimal.TryParse(NumCh4PW.Text, PW)
            Decimal.TryParse(NumCh4PD.Text, PD)
            ' Only waveform index 0 uses the interphase, which matches the first rule in
            ' Ch4CheckTimes.
            If CbCh4Wave.SelectedIndex = 0 Then
                Decimal.TryParse(NumCh4PI.Text, PI)
            Else
                PI = 0
            End If
            ' save and send string data to dbar
            STRINGData(pos) = Math.Round(((PW * 2) + PI + PD) / factor(frmUnitsRes.cbUnitsCh4.SelectedIndex), 3).ToString
            comm.SendString(pos, STRINGData(pos))
            ' The stored value, in the unit shown, is written back to the property.
            NumCh4PP.Value = Decimal.Parse(STRINGData(pos)) * factor(frmUnitsRes.cbUnitsCh4.SelectedIndex)
            NumCh4PP.Enabled = False
            'check heirchial limits on the others
            ' turn stimulator back on if it was on and the limits hold
            If Ch4CheckTimes() = "" And ckCh4Stat.Checked Then comm.Sendbyte(CInt(ckCh4Stat.Tag), 1)
        Else
            NumCh4PP.Enabled = True
        End If
    End Sub

    Private Sub ckCh4SquareAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh4SquareAll.CheckedChanged
        Dim ck As CheckBox
        Dim pos As Integer
        ck = CType(sender, CheckBox)
        ' get control postion in arrays
        pos = CInt(ck.Tag)
        ' The check box's Tag gives the PP slot that Ch4Allchange works from.
        Ch4Allchange(pos)
    End Sub

    ''' <summary>
    ''' With the square-all option on, derives the train fields from the pulse period: Train Period
    ''' becomes PP + TD and Train Width becomes PP, so the TW &gt;= PP and TP &gt;= TW + TD rules in
    ''' Ch4CheckTimes hold. The pos argument is the PP slot; TP sits 24 below it and TW 32 below it,
    ''' so 143 gives 119 and 111.
    ''' </summary>
    Private Sub Ch4Allchange(ByVal pos As Integer)
        If ckCh4SquareAll.Checked Then
            If ckCh4Stat.Checked Then comm.Sendbyte(CInt(ckCh4Stat.Tag), 0)
            Dim PP As Decimal
            Dim TD As Decimal
            Decimal.TryParse(NumCh4PP.Text, PP)
            Decimal.TryParse(NumCh4TD.Text, TD)

            ' save and send string data PT pulse period + pulse Delay      PW=PP)
            STRINGData(pos - 24) = Math.Round((PP + TD) / factor(frmUnitsRes.cbUnitsCh4.SelectedIndex), 3).ToString
            STRINGData(pos - 32) = Math.Round(PP / factor(frmUnitsRes.cbUnitsCh4.SelectedIndex), 3).ToString

            comm.SendString(pos - 24, STRINGData(pos - 24))
            NumCh4TP.Value = Decimal.Parse(STRINGData(pos - 24)) * factor(frmUnitsRes.cbUnitsCh4.SelectedIndex)
            NumCh4TP.Enabled = False

            comm.SendString(pos - 32, STRINGData(pos - 32))
            NumCh4TW.Value = Decimal.Parse(STRINGData(pos - 32)) * factor(frmUnitsRes.cbUnitsCh4.SelectedIndex)
            NumCh4TW.Enabled = False

            ' turn stimulator back on if it was on and the limits hold
            If Ch4CheckTimes() = "" And ckCh4Stat.Checked Then comm.Sendbyte(CInt(ckCh4Stat.Tag), 1)
        Else
            ' Turning the option off only unlocks the boxes; the derived values stay as last sent.
            NumCh4TP.Enabled = True
            NumCh4TW.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' A manual trigger on channel 5 sets its trigger byte to 1, switches the trigger selector to
    ''' index 1 and sends the byte. The sound plays only when the options form's rbOn is checked,
    ''' frmMain.Disable is visible and the channel is on.
    ''' </summary>
    Private Sub btnCh5Mtrig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCh5Mtrig.Click
        Dim pos As Integer
        pos = CInt(Me.btnCh5Mtrig.Tag)
        RemoveHandler Me.btnCh5Mtrig.Click, AddressOf btnCh5Mtrig_Click
        BYTEData(pos) = 1
        Me.CbCh5Trig.SelectedIndex = 1
        comm.Sendbyte(pos, BYTEData(pos))

        If frmOptions.rbOn.Checked And frmMain.Disable.Visible And ckCh5Stat.Checked Then
            My.Computer.Audio.Play(My.Resources.SOUND713, AudioPlayMode.Background)
        End If
        AddHandler Me.btnCh5Mtrig.Click, AddressOf btnCh5Mtrig_Click
    End Sub

    ''' <summary>
    ''' Sends 1 or 0 on the status byte to match the check box, and swaps the button and channel
    ''' label images. The gray images are used while frmMain.Enable is visible. The handler is
    ''' detached during the body, so changes it causes do not re-enter it.
    ''' </summary>
    Private Sub ckCh5Stat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh5Stat.CheckedChanged
        Dim pos As Integer
        pos = CInt(Me.ckCh5Stat.Tag)
        RemoveHandler Me.ckCh5Stat.CheckedChanged, AddressOf ckCh5Stat_CheckedChanged
        If ckCh5Stat.Checked Then
            If frmMain.Enable.Visible Then
                Me.ckCh5Stat.Image = My.Resources.pause_gray_30
            Else
                Me.ckCh5Stat.Image = My.Resources.pause_30
            End If
            Me.lbChCh5.Image = My.Resources.onCh5
            BYTEData(pos) = 1
            comm.Sendbyte(pos, BYTEData(pos))
        Else
            If frmMain.Enable.Visible Then
                Me.ckCh5Stat.Image = My.Resources.play_green__30_gray
            Else
                Me.ckCh5Stat.Image = My.Resources.play_green_30
            End If
            Me.lbChCh5.Image = My.Resources.offCh5
            BYTEData(pos) = 0
            comm.Sendbyte(pos, BYTEData(pos))
        End If
        AddHandler Me.ckCh5Stat.CheckedChanged, AddressOf ckCh5Stat_CheckedChanged
    End Sub

    ''' <summary>
    ''' Refreshes the time boxes for the new units first, then the waveform layout, which also
    ''' copies the time unit text into the labels.
    ''' </summary>
    Friend Sub Ch5Units_Changed()
        Ch5ResUnit_Change()
        CbCh5Wave_Change()
    End Sub

    ''' <summary>
    ''' Reloads the five channel 5 amplitude boxes from WORDData in the newly selected voltage unit.
    ''' Each box's range is first widened to ±99999, because NumericUpDown rejects a Value outside
    ''' its current range. The unit's own limits are applied after the value is in place, and a
    ''' narrower Maximum or Minimum then pulls the value inside them.
    ''' </summary>
    Private Sub cbVUnitsCh5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVUnitsCh5.SelectedIndexChanged
        Dim pos As Integer
        pos = CInt(Me.ckCh5Stat.Tag)
        NumCh5AO.Maximum = 99999D
        NumCh5AO.Minimum = -99999D
        ' The 32768 offset is removed and the word is divided by the voltage factor; the words for
        ' AO, AP, AN, AC and AS sit at pos, pos+8, pos+16, pos+24 and pos+32.
        NumCh5AO.Value = (WORDData(0 + pos) - 32768) / vf(Me.cbVUnitsCh5.SelectedIndex)
        ' Only the AO box uses the vmxo and vmno limit tables; the other four use vmx and vmn.
        NumCh5AO.Maximum = vmxo(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AO.Minimum = vmno(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AO.DecimalPlaces = vp(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AO.Increment = vi(Me.cbVUnitsCh5.SelectedIndex)

        NumCh5AP.Maximum = 99999D
        NumCh5AP.Minimum = -99999D
        NumCh5AP.Value = (WORDData(8 + pos) - 32768) / vf(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AP.Maximum = vmx(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AP.Minimum = vmn(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AP.DecimalPlaces = vp(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AP.Increment = vi(Me.cbVUnitsCh5.SelectedIndex)

        NumCh5AN.Maximum = 99999D
        NumCh5AN.Minimum = -99999D
        NumCh5AN.Value = (WORDData(16 + pos) - 32768) / vf(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AN.DecimalPlaces = vp(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AN.Increment = vi(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AN.Maximum = vmx(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AN.Minimum = vmn(Me.cbVUnitsCh5.SelectedIndex)

        NumCh5AC.Maximum = 99999D
        NumCh5AC.Minimum = -99999D
        NumCh5AC.Value = (WORDData(24 + pos) - 32768) / vf(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AC.DecimalPlaces = vp(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AC.Increment = vi(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AC.Maximum = vmx(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AC.Minimum = vmn(Me.cbVUnitsCh5.SelectedIndex)

        NumCh5AS.Maximum = 99999D
        NumCh5AS.Minimum = -99999D
        NumCh5AS.Value = (WORDData(32 + pos) - 32768) / vf(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AS.DecimalPlaces = vp(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AS.Increment = vi(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AS.Maximum = vmx(Me.cbVUnitsCh5.SelectedIndex)
        NumCh5AS.Minimum = vmn(Me.cbVUnitsCh5.SelectedIndex)
        ' The wave layout is refreshed last so that its labels pick up the new voltage unit text.
        CbCh5Wave_Change()

    End Sub

    ''' <summary>
    ''' Reloads the nine channel 5 time boxes from their stored strings, in the units and resolution
    ''' set for the channel index in ckCh5Stat.Tag. Each range is widened to 999999999 before Value
    ''' is set, for the same reason as in cbVUnitsCh5_SelectedIndexChanged.
    ''' </summary>
    Friend Sub Ch5ResUnit_Change()
        Dim pos As Integer

        pos = CInt(Me.ckCh5Stat.Tag)
        NumCh5TD.Maximum = 999999999D
        NumCh5TD.Minimum = 0D
        ' Multiplying the stored string by the unit's factor gives the displayed number; the nine
        ' fields occupy consecutive blocks of eight slots, from 100 to 164.
        NumCh5TD.Value = Decimal.Parse(STRINGData(100 + pos)) * factor(ResUnits(pos))
        ' The places table holds four entries per unit, indexed by the resolution plus four times
        ' the unit.
        NumCh5TD.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        ' The step is the unit's base increment scaled by the resolution and multiplier powers.
        NumCh5TD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5TD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        ' NumCh5TD is the only box whose Minimum is set here: to 0 before the value is loaded,
        ' then to the increment scaled by the resolution alone.
        NumCh5TD.Minimum = incr(ResUnits(pos)) * power(ResRes(pos))

        NumCh5TW.Maximum = 999999999D
        NumCh5TW.Value = Decimal.Parse(STRINGData(108 + pos)) * factor(ResUnits(pos))
        NumCh5TW.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh5TW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5TW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh5TP.Maximum = 999999999D
        NumCh5TP.Value = Decimal.Parse(STRINGData(116 + pos)) * factor(ResUnits(pos))
        NumCh5TP.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh5TP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5TP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh5PD.Maximum = 999999999D
        NumCh5PD.Value = Decimal.Parse(STRINGData(124 + pos)) * factor(ResUnits(pos))
        NumCh5PD.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh5PD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5PD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh5PW.Maximum = 999999999D
        NumCh5PW.Value = Decimal.Parse(STRINGData(132 + pos)) * factor(ResUnits(pos))
        NumCh5PW.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh5PW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5PW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh5PP.Maximum = 999999999D
        NumCh5PP.Value = Decimal.Parse(STRINGData(140 + pos)) * factor(ResUnits(pos))
        NumCh5PP.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh5PP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5PP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh5PI.Maximum = 999999999D
        NumCh5PI.Value = Decimal.Parse(STRINGData(148 + pos)) * factor(ResUnits(pos))
        NumCh5PI.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh5PI.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5PI.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh5ScS.Maximum = 999999999D
        NumCh5ScS.Value = Decimal.Parse(STRINGData(156 + pos)) * factor(ResUnits(pos))
        NumCh5ScS.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh5ScS.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5ScS.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh5ScC.Maximum = 999999999D
        NumCh5ScC.Value = Decimal.Parse(STRINGData(164 + pos)) * factor(ResUnits(pos))
        NumCh5ScC.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh5ScC.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh5ScC.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

    End Sub

    ''' <summary>
    ''' Copies the time unit into lbTrainCh5, then enables, shows or hides the channel 5 amplitude
    ''' controls for the selected waveform. An index without a Case leaves every control except
    ''' lbTrainCh5 as it was.
    ''' </summary>
    Friend Sub CbCh5Wave_Change()
        lbTrainCh5.Text = frmUnitsRes.cbUnitsCh5.Text
        Select Case CbCh5Wave.SelectedIndex
            Case 0          ' monophasic
                NumCh5AP.Enabled = True
                NumCh5AN.Enabled = True
                ckCh5BiPulse.Enabled = True

                ' NumCh5AS and NumCh5AC stay visible but disabled here; only index 2 enables them.
                NumCh5AS.Show()
                NumCh5AC.Show()
                NumCh5AS.Enabled = False
                NumCh5AC.Enabled = False
                NumCh5ScC.Hide()
                NumCh5ScS.Hide()
                gbCh5.Hide()
                lbCh5Init.Text = cbVUnitsCh5.Text
                lbCh5Step.Text = cbVUnitsCh5.Text
                NumCh5PI.Enabled = True    'set true for Pulse Interphase

            Case 1          ' biphasic positive initial
                NumCh5AP.Enabled = True
                NumCh5AN.Enabled = False
                ckCh5BiPulse.Enabled = False
                ' we want to show the step and increment values
                NumCh5AS.Show()
                NumCh5AC.Show()
                NumCh5AS.Enabled = False
                NumCh5AC.Enabled = False
                NumCh5ScC.Hide()
                NumCh5ScS.Hide()
                gbCh5.Hide()
                lbCh5Init.Text = cbVUnitsCh5.Text
                lbCh5Step.Text = cbVUnitsCh5.Text
                NumCh5PI.Enabled = False    'set false for Pulse Interphase

            Case 6          ' biphasic negative initial
                NumCh5AP.Enabled = False
                NumCh5AN.Enabled = True
                ckCh5BiPulse.Enabled = False
                ' we want to show the step and increment values
                NumCh5AS.Show()
                NumCh5AC.Show()
                NumCh5AS.Enabled = False
                NumCh5AC.Enabled = False
                NumCh5ScC.Hide()
                NumCh5ScS.Hide()
                gbCh5.Hide()
                lbCh5Init.Text = cbVUnitsCh5.Text
                lbCh5Step.Text = cbVUnitsCh5.Text
                NumCh5PI.Enabled = False    'set false for Pulse Interphase

            Case 2          ' Staircase
                NumCh5AP.Enabled = False
                NumCh5AN.Enabled = False
                ckCh5BiPulse.Enabled = False
                ' we want to show the step and increment values
                NumCh5AS.Show()
                NumCh5AC.Show()
                NumCh5AS.Enabled = True
                NumCh5AC.Enabled = True
                NumCh5ScC.Hide()
                NumCh5ScS.Hide()
                gbCh5.Hide()
                lbCh5Init.Text = cbVUnitsCh5.Text
                lbCh5Step.Text = cbVUnitsCh5.Text
                NumCh5PI.Enabled = False    'set false for Pulse Interphase

            ' Index 3 is the only case that hides NumCh5AS and NumCh5AC, shows NumCh5ScC,
            ' NumCh5ScS and gbCh5, and labels lbCh5Init and lbCh5Step with the time unit rather
            ' than the voltage unit.
            Case 3          ' Pump Control
                NumCh5AP.Enabled = True
                NumCh5AN.Enabled = False
                ckCh5BiPulse.Enabled = False
                NumCh5AS.Hide()
                NumCh5AC.Hide()
                NumCh5ScC.Show()
                NumCh5ScS.Show()
                gbCh5.Show()
                lbCh5Init.Text = frmUnitsRes.cbUnitsCh5.Text
                lbCh5Step.Text = frmUnitsRes.cbUnitsCh5.Text
                NumCh5PI.Enabled = False        'set false for Pulse Interphase

        End Select
    End Sub

End Class
