' Keeps the panel's channel controls and the shared STRINGData, WORDData and BYTEData arrays in
' step, and sends each change through comm. Channel 1 time fields are turned into base-unit
' strings, and amplitudes into words centred on 32768. Linked fields are then derived from them: a
' squared pulse period and a train period and width. While a running channel's timing is
' rewritten, its status byte is set to 0 and only set back to 1 when Ch1CheckTimes finds no rule
' broken. The channel 2 methods do the reverse: when units change they reload each control from
' the stored arrays and rebuild its range, step and enabled state.
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Detaches this handler from every channel 1 time field until the end, so it cannot run again
    ''' for another field while the change below updates linked fields.
    ''' </summary>
    Private Sub Ch1Times_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh1PP.Leave, NumCh1PW.Leave, NumCh1PD.Leave, NumCh1PI.Leave, NumCh1TD.Leave, NumCh1TP.Leave, NumCh1TW.Leave, NumCh1ScC.Leave, NumCh1ScS.Leave
        RemoveHandler NumCh1TD.Leave, AddressOf Ch1Times_Leave
        RemoveHandler NumCh1TW.Leave, AddressOf Ch1Times_Leave
        RemoveHandler NumCh1TP.Leave, AddressOf Ch1Times_Leave
        RemoveHandler NumCh1PW.Leave, AddressOf Ch1Times_Leave
        RemoveHandler NumCh1PP.Leave, AddressOf Ch1Times_Leave
        RemoveHandler NumCh1PD.Leave, AddressOf Ch1Times_Leave
        RemoveHandler NumCh1PI.Leave, AddressOf Ch1Times_Leave
        RemoveHandler NumCh1ScS.Leave, AddressOf Ch1Times_Leave
        RemoveHandler NumCh1ScC.Leave, AddressOf Ch1Times_Leave
        Dim thisnum As NumericUpDown = sender
        Dim pos As Integer = thisnum.Tag
        Dim mdt, baseTime As Decimal
        ' Windows checks typed text against Minimum and Maximum before Leave; Mono does on reading Value.
        If thisnum.Text <> "" Then mdt = thisnum.Value
        Decimal.TryParse(thisnum.Text, mdt)
        ' Stored times are in base units: a field showing 5 with a unit factor of 1000 gives
        ' 0.005.
        baseTime = mdt / factor(frmUnitsRes.cbUnitsCh1.SelectedIndex)
        Dim thistime As String = baseTime.ToString
        ' The comparison is textual, so "5" and "5.0" count as a change. An equal string sends
        ' nothing and leaves the linked fields as they are.
        If Not STRINGData(pos) = thistime Then
            Ch1TimeChange(pos, thistime, sender)
        End If
        AddHandler NumCh1TD.Leave, AddressOf Ch1Times_Leave
        AddHandler NumCh1TW.Leave, AddressOf Ch1Times_Leave
        AddHandler NumCh1TP.Leave, AddressOf Ch1Times_Leave
        AddHandler NumCh1PW.Leave, AddressOf Ch1Times_Leave
        AddHandler NumCh1PP.Leave, AddressOf Ch1Times_Leave
        AddHandler NumCh1PD.Leave, AddressOf Ch1Times_Leave
        AddHandler NumCh1PI.Leave, AddressOf Ch1Times_Leave
        AddHandler NumCh1ScS.Leave, AddressOf Ch1Times_Leave
        AddHandler NumCh1ScC.Leave, AddressOf Ch1Times_Leave
    End Sub

    ''' <summary>
    ''' Pauses a running channel, stores and sends the new time, applies the square-pulse and
    ''' square-all links, then resumes and re-checks the timing rules.
    ''' </summary>
    Private Sub Ch1TimeChange(ByVal pos As Integer, ByVal time As String, sender As Object)
        If ckCh1Stat.Checked Then
            comm.Sendbyte(ckCh1Stat.Tag, 0)
        End If
        STRINGData(pos) = time
        comm.SendString(pos, STRINGData(pos))
        ' The ranges match the blocks of eight that Ch2ResUnit_Change reads: TD 100, TW 108, TP
        ' 116, PD 124, PW 132, PP 140, PI 148. Each offset therefore lands on the same channel's
        ' pulse period slot. For example, pos 133 (PW) gives 141, and Ch1Allchange(141) then
        ' writes TP at 117 and TW at 109. Ch1PWchange runs first so that Ch1Allchange reads the
        ' new period.
        If ckCh1SquareAll.Checked And ckCh1SquarePW.Checked Then
            If pos > 131 And pos < 140 Then
                Ch1PWchange(pos + 8)
                Ch1Allchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then
                Ch1PWchange(pos + 16)
                Ch1Allchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then
                Ch1PWchange(pos - 8)
                Ch1Allchange(pos - 8)
            ElseIf pos > 99 And pos < 108 Then
                Ch1Allchange(pos + 40)
            End If
        ElseIf ckCh1SquareAll.Checked Then
            ' With only square-all on, a changed period (140..147) or train delay (100..107)
            ' re-derives the train period and width.
            If pos > 139 And pos < 148 Then
                Ch1Allchange(pos)
            ElseIf pos > 99 And pos < 108 Then
                Ch1Allchange(pos + 40)
            End If
        ElseIf ckCh1SquarePW.Checked Then
            If pos > 131 And pos < 140 Then
                Ch1PWchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then
                Ch1PWchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then
                Ch1PWchange(pos - 8)
            End If
        End If
        ' Resumes unconditionally; Ch1CheckTimes below sends 0 again if the new times break a
        ' rule.
        If ckCh1Stat.Checked Then
            comm.Sendbyte(ckCh1Stat.Tag, 1)
        End If
        Update_TimeCalc(sender)
        Ch1CheckTimes()
    End Sub

    Private Sub Ch1Volts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh1AC.MouseUp, NumCh1AN.MouseUp, NumCh1AO.MouseUp, NumCh1AP.MouseUp, NumCh1AS.MouseUp
        Dim thisnum As NumericUpDown = sender
        ' Only this control's handler is detached, so a second mouse-up on it cannot re-enter
        ' while the amplitude is being sent.
        RemoveHandler thisnum.MouseUp, AddressOf Ch1Volts_MouseUp
        Ch1VoltsChanged(sender)
        AddHandler thisnum.MouseUp, AddressOf Ch1Volts_MouseUp
    End Sub

    Private Sub Ch1Volts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh1AC.KeyUp, NumCh1AN.KeyUp, NumCh1AO.KeyUp, NumCh1AP.KeyUp, NumCh1AS.KeyUp
        Dim thisnum As NumericUpDown = sender
        RemoveHandler thisnum.KeyUp, AddressOf Ch1Volts_KeyUp
        ' Typed digits are ignored here; only Enter or the arrow keys commit the value, and Leave
        ' catches the rest.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Ch1VoltsChanged(sender)
        End If
        AddHandler thisnum.KeyUp, AddressOf Ch1Volts_KeyUp
    End Sub

    Private Sub Ch1Volts_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh1AC.Leave, NumCh1AN.Leave, NumCh1AO.Leave, NumCh1AP.Leave, NumCh1AS.Leave
        Dim thisnum As NumericUpDown = sender
        RemoveHandler thisnum.Leave, AddressOf Ch1Volts_Leave
        Ch1VoltsChanged(sender)
        AddHandler thisnum.Leave, AddressOf Ch1Volts_Leave
    End Sub

    Private Sub ckCh1BiPulse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh1BiPulse.CheckedChanged
        Dim thischeck As CheckBox = sender
        Dim pos As Integer = thischeck.Tag
        ' pos from the check box's Tag is the positive amplitude word, and pos+8 the negative one,
        ' matching the AP/AN spacing of 8 in cbVUnitsCh2_SelectedIndexChanged. The mirror 65536 -
        ' WORD turns 34268 into 31268, that is +1500 into -1500 counts about 32768.
        If ckCh1BiPulse.Checked Then
            WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
            NumCh1AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh1.SelectedIndex)
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh1AN.Enabled = False
        Else
            NumCh1AN.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Converts the shown amplitude to a word with 32768 as zero; with a factor of 1000, 1.5
    ''' becomes 34268. Assigning the Decimal to an Integer rounds it. Nothing is sent when the word
    ''' is unchanged.
    ''' </summary>
    Private Sub Ch1VoltsChanged(ByVal sender As Object)
        Dim thisnum As NumericUpDown = sender
        Dim pos As Integer = thisnum.Tag
        Dim voltage As Integer
        voltage = (thisnum.Value * vf(cbVUnitsCh1.SelectedIndex)) + 32768
        If Not WORDData(pos) = voltage Then
            WORDData(pos) = (thisnum.Value * vf(cbVUnitsCh1.SelectedIndex)) + 32768
            comm.SendWord(pos, WORDData(pos))
            ' In bipulse mode a new positive amplitude also rewrites, sends and locks the negative
            ' one. Other amplitude fields do not touch it.
            If ckCh1BiPulse.Checked And thisnum Is NumCh1AP Then
                WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
                NumCh1AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh1.SelectedIndex)
                comm.SendWord(pos + 8, WORDData(pos + 8))
                NumCh1AN.Enabled = False
            ElseIf Not ckCh1BiPulse.Checked Then
                NumCh1AN.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the current field values against the pulse and train rules and returns all broken
    ''' rules as lines of text, or an empty string. It also sets the status image and the main
    ''' form's short status text. It pauses a running channel on any warning, and resumes it only
    ''' when the image shows the previous check had warned.
    ''' </summary>
    Private Function Ch1CheckTimes() As String
        Dim warn As Boolean = False
        Dim retval As String = ""
        Dim retvaltime As String = ""
        ' Wave index 0 is the only one whose period must also cover the interphase and a second
        ' pulse width, matching Ch1PWchange.
        If CbCh1Wave.SelectedIndex = 0 Then
            If NumCh1PP.Value < 2 * NumCh1PW.Value + NumCh1PI.Value + NumCh1PD.Value Then
                warn = True
                retval = retval + "Pulse Period must be > 2 * Pulse Width + Pulse Interphase + Pulse Delay. " + vbCrLf
                retvaltime = retvaltime + "PP>=2*PW+PI+PD "
            End If
        Else
            If NumCh1PP.Value <= NumCh1PW.Value + NumCh1PD.Value Then
                warn = True
                retval = retval + "Pulse Period must be >  Pulse Width + Pulse Delay. " + vbCrLf
                retvaltime = retvaltime + "PP>=PW+PD "
            End If
        End If
        If NumCh1PW.Value = 0 Then
            warn = True
            retval = retval + "Pulse Width must be greater than 0. " + vbCrLf
            retvaltime = retvaltime + "PW=0 "
        End If
        If NumCh1TW.Value < NumCh1PP.Value Then
            warn = True
            retval = retval + "Train Width must be > or = Pulse Period " + vbCrLf
            retvaltime = retvaltime + "TW>=PP "
        End If

        If NumCh1TP.Value < NumCh1TW.Value + NumCh1TD.Value Then
            warn = True
            retval = retval + "Train Period must be > or =  Train Width + Train Delay  " + vbCrLf
            retvaltime = retvaltime + "TP>=TW+TD "
        End If
        If warn = True Then
            imgCh1Status.Image = warningImage
            If ckCh1Stat.Checked Then
                comm.Sendbyte(ckCh1Stat.Tag, 0)
            End If
        Else
            If ckCh1Stat.Checked = True And imgCh1Status.Image Is warningImage Then
                comm.Sendbyte(ckCh1Stat.Tag, 1)
            End If
            imgCh1Status.Image = My.Resources.check_30
        End If
        frmMain.StatTime.Text = retvaltime
        Return retval
    End Function

    Private Sub imgCh1Status_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgCh1Status.Click
        Dim msg As String
        msg = Ch1CheckTimes()
        ' Any broken rule gives a message far longer than two characters, so the box appears
        ' exactly when Ch1CheckTimes found a problem.
        If msg.Length > 2 Then
            MsgBox(msg, MsgBoxStyle.OkOnly, "Timing Error")
        End If
    End Sub

    Private Sub ckCh1SquarePW_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh1SquarePW.CheckedChanged
        Dim thischeck As CheckBox = sender
        Dim pos As Integer = thischeck.Tag
        Ch1PWchange(pos)
    End Sub

    ''' <summary>
    ''' With square pulse on, sets the period at pos to 2*PW + PI + PD (PI only for wave 0), rounded
    ''' to 3 places in base units. For example, PW 1, PI 0.5, PD 0 shown gives 2.5. The period field
    ''' is then locked; turning the option off only unlocks it.
    ''' </summary>
    Private Sub Ch1PWchange(ByVal pos As Integer)
        If ckCh1SquarePW.Checked Then
            If ckCh1Stat.Checked Then
                comm.Sendbyte(ckCh1Stat.Tag, 0)
            End If
            Dim pitime, pwtime, pdtime As Decimal
            ' Fields are read from their text, so a value still being typed is used. Unparsable
            ' text counts as 0.
            Decimal.TryParse(NumCh1PW.Text, pwtime)
            Decimal.TryParse(NumCh1PD.Text, pdtime)
            If CbCh1Wave.SelectedIndex = 0 Then
                Decimal.TryParse(NumCh1PI.Text, pitime)
            Else
                pitime = 0
            End If
            STRINGData(pos) = Math.Round((pwtime * 2 + pitime + pdtime) / factor(frmUnitsRes.cbUnitsCh1.SelectedIndex), 3).ToString
            comm.SendString(pos, STRINGData(pos))
            ' The stored value times the unit factor sets NumCh1PP.Value. The value must lie
            ' between the control's Minimum and Maximum or the assignment throws.
            NumCh1PP.Value = Decimal.Parse(STRINGData(pos)) * factor(frmUnitsRes.cbUnitsCh1.SelectedIndex)
            NumCh1PP.Enabled = False
            ' Resumes only when every rule holds; otherwise the channel stays paused.
            If Ch1CheckTimes() = "" And ckCh1Stat.Checked Then
                comm.Sendbyte(ckCh1Stat.Tag, 1)
            End If
        Else
            NumCh1PP.Enabled = True
        End If
    End Sub

    Private Sub ckCh1SquareAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh1SquareAll.CheckedChanged
        Dim thischeck As CheckBox = sender
        Dim pos As Integer = thischeck.Tag
        Ch1Allchange(pos)
    End Sub

    ''' <summary>
    ''' With square-all on, derives train period = PP + TD at pos-24 and train width = PP at pos-32,
    ''' where pos is the pulse period slot. Both are rounded to 3 places in base units, sent and
    ''' shown, and the two fields locked.
    ''' </summary>
    Private Sub Ch1Allchange(ByVal pos As Integer)
        If ckCh1SquareAll.Checked Then
            If ckCh1Stat.Checked Then
                comm.Sendbyte(ckCh1Stat.Tag, 0)
            End If
            Dim pptime, tdtime As Decimal
            Decimal.TryParse(NumCh1PP.Text, pptime)
            Decimal.TryParse(NumCh1TD.Text, tdtime)
            STRINGData(pos - 24) = Math.Round((pptime + tdtime) / factor(frmUnitsRes.cbUnitsCh1.SelectedIndex), 3).ToString
            STRINGData(pos - 32) = Math.Round(pptime / factor(frmUnitsRes.cbUnitsCh1.SelectedIndex), 3).ToString
            comm.SendString(pos - 24, STRINGData(pos - 24))
            ' Setting Value throws if the derived time times the factor is outside the field's
            ' Minimum..Maximum.
            NumCh1TP.Value = Decimal.Parse(STRINGData(pos - 24)) * factor(frmUnitsRes.cbUnitsCh1.SelectedIndex)
            NumCh1TP.Enabled = False
            comm.SendString(pos - 32, STRINGData(pos - 32))
            NumCh1TW.Value = Decimal.Parse(STRINGData(pos - 32)) * factor(frmUnitsRes.cbUnitsCh1.SelectedIndex)
            NumCh1TW.Enabled = False
            If Ch1CheckTimes() = "" And ckCh1Stat.Checked Then
                comm.Sendbyte(ckCh1Stat.Tag, 1)
            End If
        Else
            NumCh1TP.Enabled = True
            NumCh1TW.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Detaches itself while the trigger byte is set to 1 and sent, so the click cannot re-enter.
    ''' The sound only plays when the options enable it, frmMain.Disable is visible and channel 2 is
    ''' running.
    ''' </summary>
    Private Sub btnCh2Mtrig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCh2Mtrig.Click
        Dim trigpos As Integer = btnCh2Mtrig.Tag
        RemoveHandler btnCh2Mtrig.Click, AddressOf btnCh2Mtrig_Click
        BYTEData(trigpos) = 1
        CbCh2Trig.SelectedIndex = 1
        comm.Sendbyte(trigpos, BYTEData(trigpos))
        If frmOptions.rbOn.Checked And frmMain.Disable.Visible And ckCh2Stat.Checked Then
            My.Computer.Audio.Play(My.Resources.SOUND713, AudioPlayMode.Background)
        End If
        AddHandler btnCh2Mtrig.Click, AddressOf btnCh2Mtrig_Click
    End Sub

    Private Sub ckCh2Stat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh2Stat.CheckedChanged
        Dim pos As Integer = ckCh2Stat.Tag
        RemoveHandler ckCh2Stat.CheckedChanged, AddressOf ckCh2Stat_CheckedChanged
        ' The image set depends on frmMain.Enable being visible, which selects the gray variants.
        ' The status byte is 1 for running and 0 for stopped, sent at once.
        If ckCh2Stat.Checked Then
            If frmMain.Enable.Visible Then
                ckCh2Stat.Image = My.Resources.pause_gray_30
            Else
                ckCh2Stat.Image = My.Resources.pause_30
            End If
            lbChCh2.Image = My.Resources.onCh2
            BYTEData(pos) = 1
            comm.Sendbyte(pos, BYTEData(pos))
        Else
            If frmMain.Enable.Visible Then
                ckCh2Stat.Image = My.Resources.play_green__30_gray
            Else
                ckCh2Stat.Image = My.Resources.play_green_30
            End If
            lbChCh2.Image = My.Resources.offCh2
            BYTEData(pos) = 0
            comm.Sendbyte(pos, BYTEData(pos))
        End If
        AddHandler ckCh2Stat.CheckedChanged, AddressOf ckCh2Stat_CheckedChanged
    End Sub

    ''' <summary>
    ''' The time fields must be rebuilt before CbCh2Wave_Change copies the time-unit text to the
    ''' labels.
    ''' </summary>
    Friend Sub Ch2Units_Changed()
        Ch2ResUnit_Change()
        CbCh2Wave_Change()
    End Sub

    ''' <summary>
    ''' Each amplitude field is widened to ±99999 first so the stored value can be assigned under
    ''' the old limits. The new limits then clamp Value if it falls outside them. Word offsets from
    ''' the channel Tag are AO 0, AP 8, AN 16, AC 24, AS 32, and AO alone uses vmxo/vmno.
    ''' </summary>
    Private Sub cbVUnitsCh2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVUnitsCh2.SelectedIndexChanged
        Dim pos As Integer = ckCh2Stat.Tag
        NumCh2AO.Maximum = 99999
        NumCh2AO.Minimum = -99999
        NumCh2AO.Value = (WORDData(0 + pos) - 32768) / vf(cbVUnitsCh2.SelectedIndex)
        NumCh2AO.Maximum = vmxo(cbVUnitsCh2.SelectedIndex)
        NumCh2AO.Minimum = vmno(cbVUnitsCh2.SelectedIndex)
        NumCh2AO.DecimalPlaces = vp(cbVUnitsCh2.SelectedIndex)
        NumCh2AO.Increment = vi(cbVUnitsCh2.SelectedIndex)
        NumCh2AP.Maximum = 99999
        NumCh2AP.Minimum = -99999
        NumCh2AP.Value = (WORDData(8 + pos) - 32768) / vf(cbVUnitsCh2.SelectedIndex)
        NumCh2AP.Maximum = vmx(cbVUnitsCh2.SelectedIndex)
        NumCh2AP.Minimum = vmn(cbVUnitsCh2.SelectedIndex)
        NumCh2AP.DecimalPlaces = vp(cbVUnitsCh2.SelectedIndex)
        NumCh2AP.Increment = vi(cbVUnitsCh2.SelectedIndex)
        NumCh2AN.Maximum = 99999
        NumCh2AN.Minimum = -99999
        NumCh2AN.Value = (WORDData(16 + pos) - 32768) / vf(cbVUnitsCh2.SelectedIndex)
        NumCh2AN.DecimalPlaces = vp(cbVUnitsCh2.SelectedIndex)
        NumCh2AN.Increment = vi(cbVUnitsCh2.SelectedIndex)
        NumCh2AN.Maximum = vmx(cbVUnitsCh2.SelectedIndex)
        NumCh2AN.Minimum = vmn(cbVUnitsCh2.SelectedIndex)
        NumCh2AC.Maximum = 99999
        NumCh2AC.Minimum = -99999
        NumCh2AC.Value = (WORDData(24 + pos) - 32768) / vf(cbVUnitsCh2.SelectedIndex)
        NumCh2AC.DecimalPlaces = vp(cbVUnitsCh2.SelectedIndex)
        NumCh2AC.Increment = vi(cbVUnitsCh2.SelectedIndex)
        NumCh2AC.Maximum = vmx(cbVUnitsCh2.SelectedIndex)
        NumCh2AC.Minimum = vmn(cbVUnitsCh2.SelectedIndex)
        NumCh2AS.Maximum = 99999
        NumCh2AS.Minimum = -99999
        NumCh2AS.Value = (WORDData(32 + pos) - 32768) / vf(cbVUnitsCh2.SelectedIndex)
        NumCh2AS.DecimalPlaces = vp(cbVUnitsCh2.SelectedIndex)
        NumCh2AS.Increment = vi(cbVUnitsCh2.SelectedIndex)
        NumCh2AS.Maximum = vmx(cbVUnitsCh2.SelectedIndex)
        NumCh2AS.Minimum = vmn(cbVUnitsCh2.SelectedIndex)
        CbCh2Wave_Change()
    End Sub

    ''' <summary>
    ''' Rebuilds each time field from its base-unit string times the channel's stored unit factor.
    ''' Its places, step and maximum come from the unit, resolution and multiplier tables, and each
    ''' field is widened first so assigning Value cannot throw. Decimal.Parse throws on a stored
    ''' string that is not a number.
    ''' </summary>
    Friend Sub Ch2ResUnit_Change()
        Dim pos As Integer = ckCh2Stat.Tag
        NumCh2TD.Maximum = 999999999
        ' Only the train delay field gets its Minimum reset and then raised to one step; the other
        ' fields keep theirs.
        NumCh2TD.Minimum = 0
        NumCh2TD.Value = Decimal.Parse(STRINGData(100 + pos)) * factor(ResUnits(pos))
        NumCh2TD.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2TD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2TD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh2TD.Minimum = incr(ResUnits(pos)) * power(ResRes(pos))
        NumCh2TW.Maximum = 999999999
        NumCh2TW.Value = Decimal.Parse(STRINGData(108 + pos)) * factor(ResUnits(pos))
        NumCh2TW.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2TW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2TW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh2TP.Maximum = 999999999
        NumCh2TP.Value = Decimal.Parse(STRINGData(116 + pos)) * factor(ResUnits(pos))
        NumCh2TP.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2TP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2TP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh2PD.Maximum = 999999999
        NumCh2PD.Value = Decimal.Parse(STRINGData(124 + pos)) * factor(ResUnits(pos))
        NumCh2PD.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2PD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2PD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh2PW.Maximum = 999999999
        NumCh2PW.Value = Decimal.Parse(STRINGData(132 + pos)) * factor(ResUnits(pos))
        NumCh2PW.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2PW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2PW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh2PP.Maximum = 999999999
        NumCh2PP.Value = Decimal.Parse(STRINGData(140 + pos)) * factor(ResUnits(pos))
        NumCh2PP.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2PP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2PP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh2PI.Maximum = 999999999
        NumCh2PI.Value = Decimal.Parse(STRINGData(148 + pos)) * factor(ResUnits(pos))
        NumCh2PI.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2PI.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2PI.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh2ScS.Maximum = 999999999
        NumCh2ScS.Value = Decimal.Parse(STRINGData(156 + pos)) * factor(ResUnits(pos))
        NumCh2ScS.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2ScS.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2ScS.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh2ScC.Maximum = 999999999
        NumCh2ScC.Value = Decimal.Parse(STRINGData(164 + pos)) * factor(ResUnits(pos))
        NumCh2ScC.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh2ScC.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh2ScC.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
    End Sub
    ''' <summary>
    ''' Shows or enables the amplitude and timing fields that each wave index uses. An index with no
    ''' case here changes only the train label. Index 3 swaps the AS/AC fields for the ScS/ScC
    ''' fields and their group, and labels them in time units instead of volts. The interphase field
    ''' is enabled only for index 0.
    ''' </summary>
    Friend Sub CbCh2Wave_Change()
        lbTrainCh2.Text = frmUnitsRes.cbUnitsCh2.Text
        Select Case CbCh2Wave.SelectedIndex
            Case 0
                NumCh2AP.Enabled = True
                NumCh2AN.Enabled = True
                ckCh2BiPulse.Enabled = True
                NumCh2AS.Show()
                NumCh2AC.Show()
                NumCh2AS.Enabled = False
                NumCh2AC.Enabled = False
                NumCh2ScC.Hide()
                NumCh2ScS.Hide()
                gbCh2.Hide()
                lbCh2Init.Text = cbVUnitsCh2.Text
                lbCh2Step.Text = cbVUnitsCh2.Text
                NumCh2PI.Enabled = True
            Case 1
                NumCh2AP.Enabled = True
                NumCh2AN.Enabled = False
                ckCh2BiPulse.Enabled = False
                NumCh2AS.Show()
                NumCh2AC.Show()
                NumCh2AS.Enabled = False
                NumCh2AC.Enabled = False
                NumCh2ScC.Hide()
                NumCh2ScS.Hide()
                gbCh2.Hide()
                lbCh2Init.Text = cbVUnitsCh2.Text
                lbCh2Step.Text = cbVUnitsCh2.Text
                NumCh2PI.Enabled = False
            Case 6
                NumCh2AP.Enabled = False
                NumCh2AN.Enabled = True
                ckCh2BiPulse.Enabled = False
                NumCh2AS.Show()
                NumCh2AC.Show()
                NumCh2AS.Enabled = False
                NumCh2AC.Enabled = False
                NumCh2ScC.Hide()
                NumCh2ScS.Hide()
                gbCh2.Hide()
                lbCh2Init.Text = cbVUnitsCh2.Text
                lbCh2Step.Text = cbVUnitsCh2.Text
                NumCh2PI.Enabled = False
            Case 2
                NumCh2AP.Enabled = False
                NumCh2AN.Enabled = False
                ckCh2BiPulse.Enabled = False
                NumCh2AS.Show()
                NumCh2AC.Show()
                NumCh2AS.Enabled = True
                NumCh2AC.Enabled = True
                NumCh2ScC.Hide()
                NumCh2ScS.Hide()
                gbCh2.Hide()
                lbCh2Init.Text = cbVUnitsCh2.Text
                lbCh2Step.Text = cbVUnitsCh2.Text
                NumCh2PI.Enabled = False
            Case 3
                NumCh2AP.Enabled = True
                NumCh2AN.Enabled = False
                ckCh2BiPulse.Enabled = False
                NumCh2AS.Hide()
                NumCh2AC.Hide()
                NumCh2ScC.Show()
                NumCh2ScS.Show()
                gbCh2.Show()
                lbCh2Init.Text = frmUnitsRes.cbUnitsCh2.Text
                lbCh2Step.Text = frmUnitsRes.cbUnitsCh2.Text
                NumCh2PI.Enabled = False
        End Select
    End Sub
End Class
