' Connects the channel 3 and channel 4 controls of the panel to the device, each control's Tag
' giving its slot in the shared arrays BYTEData, STRINGData and WORDData. A handler stores the new
' value in its slot and sends it at once through comm.Sendbyte or comm.SendString. Many handlers
' first switch a running channel off by sending 0 at the slot in the status checkbox's Tag, and
' send 1 afterwards, often only if the channel's CheckTimes call returns an empty string. Handlers
' detach themselves while they run and reattach at the end, so control values they set cannot
' re-enter them. Time fields are shown as the stored value multiplied by a unit factor, and unit
' or resolution changes rebuild each field's range, step and decimals from lookup tables.
Option Strict On

Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

    'Implements events related to CH3 and CH4

    Private Sub Ch3PWchange(ByVal pos As Integer)

        ' Derives the pulse period from PW, PD and PI when square PW is on, and otherwise only
        ' hands NumCh3PP back to the user; pos is the STRINGData slot of the period.
        If Me.ckCh3SquarePW.Checked Then
            ' A running channel is switched off before the derived time is sent and back on at the
            ' end if the timings pass, so it never runs with PP out of step with PW.
            If Me.ckCh3Stat.Checked Then Call comm.Sendbyte(CInt(Me.ckCh3Stat.Tag), 0)
            'calculate pp from pw, pi and pd
            Dim pw As Decimal
            Dim pi As Decimal
            Dim pd As Decimal
            ' Each field whose text fails to parse counts as 0 in the sum.
            Decimal.TryParse(Me.NumCh3PW.Text, pw)
            Decimal.TryParse(Me.NumCh3PD.Text, pd)

            ' PI is added only for waveform index 0; every other waveform counts it as 0.
            If Me.CbCh3Wave.SelectedIndex = 0 Then
                Decimal.TryParse(Me.NumCh3PI.Text, pi)
            Else
                pi = 0
            End If
            'write results
            STRINGData(pos) = Math.Round(((pw * 2) + pi + pd) / factor(frmUnitsRes.cbUnitsCh3.SelectedIndex), 3).ToString()
            ' The stored period is 2·PW + PI + PD divided by the unit factor and rounded to three
            ' places; e.g. PW 10, PI 5, PD 2 give "27" with factor 1 and "0.027" with factor 1000.
            Call comm.SendString(pos, STRINGData(pos))
            ' The stored value, in the unit shown, is written back into the control; it must fit
            ' NumCh3PP's Minimum and Maximum or the assignment throws.
            Me.NumCh3PP.Value = Decimal.Parse(STRINGData(pos)) * factor(frmUnitsRes.cbUnitsCh3.SelectedIndex)
            'disable NumCh3PP
            Me.NumCh3PP.Enabled = False
            ' If the check reports anything, a channel that was running stays off after the stop
            ' above.
            If Me.Ch3CheckTimes() = "" And Me.ckCh3Stat.Checked Then Call comm.Sendbyte(CInt(Me.ckCh3Stat.Tag), 1)
        Else
            'enable unit input 
            Me.NumCh3PP.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The checkbox Tag is the base from which Ch3Allchange finds the TP and TW slots.
    ''' </summary>
    Private Sub ckCh3SquareAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh3SquareAll.CheckedChanged
        Dim c As CheckBox = DirectCast(sender, CheckBox)
        Dim pos As Integer = CInt(c.Tag)
        Call Me.Ch3Allchange(pos)

    End Sub
    ''' <summary>
    ''' When checked, derives TP as PP + TD and TW as PP, stored 24 and 32 slots below pos; e.g. PP
    ''' 4 and TD 1 with factor 1 store "5" and "4". Unchecked, both fields are handed back to the
    ''' user.
    ''' </summary>
    Private Sub Ch3Allchange(ByVal pos As Integer)
        If Me.ckCh3SquareAll.Checked Then
            If Me.ckCh3Stat.Checked Then Call comm.Sendbyte(CInt(Me.ckCh3Stat.Tag), 0)
            'calculate tp and tw from pp and td
            Dim pp As Decimal
            Dim td As Decimal
            ' Unparsable text counts as 0, so an empty TD makes TP equal to PP.
            Decimal.TryParse(Me.NumCh3PP.Text, pp)
            Decimal.TryParse(Me.NumCh3TD.Text, td)
            'write results 
            STRINGData(pos - 24) = Math.Round((pp + td) / factor(frmUnitsRes.cbUnitsCh3.SelectedIndex), 3).ToString()
            STRINGData(pos - 32) = Math.Round(pp / factor(frmUnitsRes.cbUnitsCh3.SelectedIndex), 3).ToString()

            Call comm.SendString(pos - 24, STRINGData(pos - 24))
            ' The rounded value is shown again in the display unit and must fit NumCh3TP's range,
            ' or the assignment throws.
            Me.NumCh3TP.Value = Decimal.Parse(STRINGData(pos - 24)) * factor(frmUnitsRes.cbUnitsCh3.SelectedIndex)
            'disable NumCh3TP & NumCh3TW

            Me.NumCh3TP.Enabled = False

            Call comm.SendString(pos - 32, STRINGData(pos - 32))
            Me.NumCh3TW.Value = Decimal.Parse(STRINGData(pos - 32)) * factor(frmUnitsRes.cbUnitsCh3.SelectedIndex)

            Me.NumCh3TW.Enabled = False
            ' Restarts only a channel that was running, and only when Ch3CheckTimes returns an
            ' empty string.
            If Me.Ch3CheckTimes() = "" And Me.ckCh3Stat.Checked Then Call comm.Sendbyte(CInt(Me.ckCh3Stat.Tag), 1)
        Else
            'enable unit input for Tp and Tw
            Me.NumCh3TP.Enabled = True
            Me.NumCh3TW.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Fires a manual trigger by writing 1 at the button's slot and forcing the trigger mode to
    ''' index 1.
    ''' </summary>
    Private Sub btnCh4Mtrig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCh4Mtrig.Click
        Dim pos As Integer = CInt(Me.btnCh4Mtrig.Tag)
        ' Detached so that nothing raised during the steps below can call this handler again
        ' before it ends.
        RemoveHandler btnCh4Mtrig.Click, AddressOf Me.btnCh4Mtrig_Click
        BYTEData(pos) = 1
        ' If the index actually changes, Ch4Combo_SelectedIndexChanged runs now, sends the combo's
        ' own slot and keeps this button visible.
        Me.CbCh4Trig.SelectedIndex = 1
        ' The sound after the send plays only when the sound option is on, frmMain.Disable is
        ' visible and channel 4 is running.
        Call comm.Sendbyte(pos, BYTEData(pos))
        'play sound
        If frmOptions.rbOn.Checked And frmMain.Disable.Visible And Me.ckCh4Stat.Checked Then _
        My.Computer.Audio.Play(My.Resources.SOUND713, AudioPlayMode.Background)

        AddHandler btnCh4Mtrig.Click, AddressOf Me.btnCh4Mtrig_Click
    End Sub
  
    ''' <summary>
    ''' Keeps the running flag of channel 4 in its slot and sends it; other handlers write 0 or 1
    ''' straight to this same slot to pause and resume the channel.
    ''' </summary>
    Private Sub ckCh4Stat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh4Stat.CheckedChanged
        'Change Stat flag and Label manControl color
        Dim cb As CheckBox = Me.ckCh4Stat
        Dim pos As Integer = CInt(cb.Tag)
        RemoveHandler ckCh4Stat.CheckedChanged, AddressOf Me.ckCh4Stat_CheckedChanged
        'set status
        If cb.Checked Then
            ' The gray variants of the pause and play images are used while frmMain.Enable is
            ' visible.
            If frmMain.Enable.Visible = True Then
                cb.Image = My.Resources.pause_gray_30
            Else
                cb.Image = My.Resources.pause_30
            End If
            Me.lbChCh4.Image = My.Resources.onCh4
            ' BYTEData keeps the flag that was sent, unlike the direct stop and start sends in the
            ' other handlers.
            BYTEData(pos) = 1
            Call comm.Sendbyte(pos, BYTEData(pos))
        Else
            If frmMain.Enable.Visible = True Then
                cb.Image = My.Resources.play_green__30_gray
            Else
                cb.Image = My.Resources.play_green_30
            End If
            Me.lbChCh4.Image = My.Resources.offCh4
            BYTEData(pos) = 0
            Call comm.Sendbyte(pos, BYTEData(pos))
        End If
        ' Reattached only after the image, label and send are done.
        AddHandler ckCh4Stat.CheckedChanged, AddressOf Me.ckCh4Stat_CheckedChanged
    End Sub

    ''' <summary>
    ''' Ranges and values are rebuilt before the labels and enabled states that depend on the wave
    ''' and units.
    ''' </summary>
    Friend Sub Ch4Units_Changed()

        'change units
        Call Me.Ch4ResUnit_Change()
        Call Me.CbCh4Wave_Change()
    End Sub
    ''' <summary>
    ''' Converts the five amplitude fields to the newly chosen voltage unit, reading their raw
    ''' values from WORDData at offsets 0, 8, 16, 24 and 32 from the channel slot.
    ''' </summary>
    Private Sub cbVUnitsCh4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVUnitsCh4.SelectedIndexChanged

        'implements units of res 
        'update units to new values
        Dim pos As Integer = CInt(Me.ckCh4Stat.Tag)

        ' The range is widened first because assigning a Value outside Minimum and Maximum throws.
        Me.NumCh4AO.Maximum = 99999
        Me.NumCh4AO.Minimum = -99999
        ' A raw 32768 is 0, and the difference is scaled by vf; e.g. raw 33768 with vf 1000 gives
        ' 1, raw 31768 gives -1.
        Me.NumCh4AO.Value = (WORDData(0 + pos) - 32768) / Me.vf(Me.cbVUnitsCh4.SelectedIndex)
        ' Narrowing the range afterwards moves a Value lying outside it to the nearest limit; AO
        ' takes its limits from vmxo and vmno, the other four from vmx and vmn.
        Me.NumCh4AO.Maximum = Me.vmxo(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AO.Minimum = Me.vmno(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AO.DecimalPlaces = vp(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AO.Increment = vi(Me.cbVUnitsCh4.SelectedIndex)

        Me.NumCh4AP.Maximum = 99999
        Me.NumCh4AP.Minimum = -99999
        ' Each amplitude kind sits 8 slots after the previous one, with pos selecting the channel
        ' inside that block.
        Me.NumCh4AP.Value = (WORDData(8 + pos) - 32768) / Me.vf(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AP.Maximum = vmx(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AP.Minimum = vmn(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AP.DecimalPlaces = Me.vp(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AP.Increment = vi(Me.cbVUnitsCh4.SelectedIndex)

        Me.NumCh4AN.Maximum = 99999
        Me.NumCh4AN.Minimum = -99999
        Me.NumCh4AN.Value = (WORDData(16 + pos) - 32768) / Me.vf(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AN.DecimalPlaces = Me.vp(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AN.Increment = vi(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AN.Maximum = vmx(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AN.Minimum = vmn(Me.cbVUnitsCh4.SelectedIndex)

        Me.NumCh4AC.Maximum = 99999
        Me.NumCh4AC.Minimum = -99999
        Me.NumCh4AC.Value = (WORDData(24 + pos) - 32768) / Me.vf(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AC.DecimalPlaces = Me.vp(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AC.Increment = vi(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AC.Maximum = vmx(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AC.Minimum = vmn(Me.cbVUnitsCh4.SelectedIndex)

        Me.NumCh4AS.Maximum = 99999
        Me.NumCh4AS.Minimum = -99999
        Me.NumCh4AS.Value = (WORDData(32 + pos) - 32768) / Me.vf(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AS.DecimalPlaces = Me.vp(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AS.Increment = vi(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AS.Maximum = vmx(Me.cbVUnitsCh4.SelectedIndex)
        Me.NumCh4AS.Minimum = vmn(Me.cbVUnitsCh4.SelectedIndex)

        ' Reruns the wave layout so its labels show the new voltage unit.
        Call Me.CbCh4Wave_Change()

    End Sub
    ''' <summary>
    ''' Rebuilds the nine time fields from their stored strings at offsets 100 to 164, in steps of
    ''' 8, using the channel's unit, resolution and multiplier indices.
    ''' </summary>
    Friend Sub Ch4ResUnit_Change()
        'adjust controls of time according to resolution and units
        'max is updated first to avoid spurious min/max switching for old values

        Dim pos As Integer = CInt(Me.ckCh4Stat.Tag)

        Me.NumCh4TD.Maximum = 999999999
        ' Only TD has its Minimum lowered to 0 first; each other field's stored value must already
        ' lie at or above that field's current Minimum.
        Me.NumCh4TD.Minimum = 0
        ' Decimal.Parse throws if the stored string is not a number; the shown value is the stored
        ' value times the unit factor.
        Me.NumCh4TD.Value = Decimal.Parse(STRINGData(100 + pos)) * factor(ResUnits(pos))
        ' The places table holds four entries per unit, indexed by resolution plus four times the
        ' unit; e.g. unit 1 with resolution 2 reads places(6).
        Me.NumCh4TD.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        ' The step grows with both resolution and multiplier, while the maximum below uses
        ' resolution alone.
        Me.NumCh4TD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4TD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        ' TD's smallest value is one step without the multiplier, so after this TD can no longer
        ' be 0.
        Me.NumCh4TD.Minimum = incr(ResUnits(pos)) * power(ResRes(pos))

        Me.NumCh4TW.Maximum = 999999999
        ' After the maximum is narrowed below, a shown value above it is moved down to the new
        ' maximum.
        Me.NumCh4TW.Value = Decimal.Parse(STRINGData(108 + pos)) * factor(ResUnits(pos))
        Me.NumCh4TW.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        Me.NumCh4TW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4TW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        Me.NumCh4TP.Maximum = 999999999
        Me.NumCh4TP.Value = Decimal.Parse(STRINGData(116 + pos)) * factor(ResUnits(pos))
        Me.NumCh4TP.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        Me.NumCh4TP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4TP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        Me.NumCh4PD.Maximum = 999999999
        Me.NumCh4PD.Value = Decimal.Parse(STRINGData(124 + pos)) * factor(ResUnits(pos))
        Me.NumCh4PD.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        Me.NumCh4PD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4PD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        Me.NumCh4PW.Maximum = 999999999
        Me.NumCh4PW.Value = Decimal.Parse(STRINGData(132 + pos)) * factor(ResUnits(pos))
        Me.NumCh4PW.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        Me.NumCh4PW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4PW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        Me.NumCh4PP.Maximum = 999999999
        Me.NumCh4PP.Value = Decimal.Parse(STRINGData(140 + pos)) * factor(ResUnits(pos))
        Me.NumCh4PP.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        Me.NumCh4PP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4PP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        Me.NumCh4PI.Maximum = 999999999
        Me.NumCh4PI.Value = Decimal.Parse(STRINGData(148 + pos)) * factor(ResUnits(pos))
        Me.NumCh4PI.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        Me.NumCh4PI.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4PI.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        Me.NumCh4ScS.Maximum = 999999999
        Me.NumCh4ScS.Value = Decimal.Parse(STRINGData(156 + pos)) * factor(ResUnits(pos))
        Me.NumCh4ScS.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        Me.NumCh4ScS.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4ScS.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        Me.NumCh4ScC.Maximum = 999999999
        Me.NumCh4ScC.Value = Decimal.Parse(STRINGData(164 + pos)) * factor(ResUnits(pos))
        Me.NumCh4ScC.DecimalPlaces = places((ResRes(pos)) + ResUnits(pos) * 4)
        Me.NumCh4ScC.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        Me.NumCh4ScC.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
    End Sub
    ''' <summary>
    ''' Shows, hides and enables the amplitude and staircase controls to suit the chosen wave, and
    ''' copies the time unit into lbTrainCh4.
    ''' </summary>
    Friend Sub CbCh4Wave_Change()

        Me.lbTrainCh4.Text = frmUnitsRes.cbUnitsCh4.Text
        ' Indices 4, 5 and any above 6 match no case, so the controls keep whatever state they
        ' had.
        Select Case Me.CbCh4Wave.SelectedIndex
            Case 0 'rectangular
                'enables disables values
                Me.NumCh4AP.Enabled = True
                Me.NumCh4AN.Enabled = True
                Me.ckCh4BiPulse.Enabled = True
                Me.NumCh4AS.Show()
                Me.NumCh4AC.Show()
                ' AS and AC stay visible in this case but cannot be edited.
                Me.NumCh4AS.Enabled = False
                Me.NumCh4AC.Enabled = False
                Me.NumCh4ScC.Hide()
                Me.NumCh4ScS.Hide()
                Me.gbCh4.Hide()
                Me.lbCh4Init.Text = Me.cbVUnitsCh4.Text
                Me.lbCh4Step.Text = Me.cbVUnitsCh4.Text
                Me.NumCh4PI.Enabled = True

            Case 1 'monophasic anodic
                'enables disables values
                Me.NumCh4AP.Enabled = True
                Me.NumCh4AN.Enabled = False
                Me.ckCh4BiPulse.Enabled = False
                Me.NumCh4AS.Show()
                Me.NumCh4AC.Show()
                Me.NumCh4AS.Enabled = False
                Me.NumCh4AC.Enabled = False
                Me.NumCh4ScC.Hide()
                Me.NumCh4ScS.Hide()
                Me.gbCh4.Hide()
                Me.lbCh4Init.Text = Me.cbVUnitsCh4.Text
                Me.lbCh4Step.Text = Me.cbVUnitsCh4.Text
                ' PI is enabled only for the rectangular wave, the one case in which Ch3PWchange
                ' counts PI.
                Me.NumCh4PI.Enabled = False

            Case 6 'monophasic cathodic
                'enables disables values
                Me.NumCh4AP.Enabled = False
                Me.NumCh4AN.Enabled = True
                Me.ckCh4BiPulse.Enabled = False
                Me.NumCh4AS.Show()
                Me.NumCh4AC.Show()
                Me.NumCh4AS.Enabled = False
                Me.NumCh4AC.Enabled = False
                Me.NumCh4ScC.Hide()
                Me.NumCh4ScS.Hide()
                Me.gbCh4.Hide()
                Me.lbCh4Init.Text = Me.cbVUnitsCh4.Text
                Me.lbCh4Step.Text = Me.cbVUnitsCh4.Text
                Me.NumCh4PI.Enabled = False

            Case 2 'saw tooth
                'enables disables values
                Me.NumCh4AP.Enabled = False
                Me.NumCh4AN.Enabled = False
                Me.ckCh4BiPulse.Enabled = False
                Me.NumCh4AS.Show()
                Me.NumCh4AC.Show()
                Me.NumCh4AS.Enabled = True
                Me.NumCh4AC.Enabled = True
                Me.NumCh4ScC.Hide()
                Me.NumCh4ScS.Hide()
                Me.gbCh4.Hide()
                Me.lbCh4Init.Text = Me.cbVUnitsCh4.Text
                Me.lbCh4Step.Text = Me.cbVUnitsCh4.Text
                Me.NumCh4PI.Enabled = False

            ' Staircase swaps AS and AC for ScS and ScC inside gbCh4.
            Case 3 'staircase
                'enables disables values
                Me.NumCh4AP.Enabled = True
                Me.NumCh4AN.Enabled = False
                Me.ckCh4BiPulse.Enabled = False
                Me.NumCh4AS.Hide()
                Me.NumCh4AC.Hide()
                Me.NumCh4ScC.Show()
                Me.NumCh4ScS.Show()
                Me.gbCh4.Show()
                ' Staircase labels take the time unit, since ScS and ScC are rebuilt as time
                ' fields in Ch4ResUnit_Change.
                Me.lbCh4Init.Text = frmUnitsRes.cbUnitsCh4.Text
                Me.lbCh4Step.Text = frmUnitsRes.cbUnitsCh4.Text
                Me.NumCh4PI.Enabled = False

        End Select

    End Sub
    ''' <summary>
    ''' Turns the wave index into the device's wave code, sends it and relays the controls, pausing
    ''' a running channel meanwhile.
    ''' </summary>
    Private Sub CbCh4Wave_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCh4Wave.SelectedIndexChanged

        Dim pos As Integer = CInt(Me.CbCh4Wave.Tag)
        ' Detached so that changes made while the wave is applied do not run this handler again.
        RemoveHandler CbCh4Wave.SelectedIndexChanged, AddressOf Me.CbCh4Wave_SelectedIndexChanged
        If Me.ckCh4Stat.Checked Then Call comm.Sendbyte(CInt(Me.ckCh4Stat.Tag), 0)
        'writes selection as changed 
        Select Case CByte(Me.CbCh4Wave.SelectedIndex)
            Case 0 'rectangular bipolar
                BYTEData(pos) = 0
            Case 1 ' monophasic anodic
                BYTEData(pos) = 2
            Case 2 ' saw tooth
                BYTEData(pos) = 4
            Case 3 ' staircase
                BYTEData(pos) = 5
            ' Any other index, 6 included, sends 0, the same code as index 0.
            Case Else
                BYTEData(pos) = 0
        End Select
        Call comm.Sendbyte(pos, BYTEData(pos))
        ' The device receives the new code before the layout changes and before the times are
        ' checked.
        Call Me.CbCh4Wave_Change()
        ' A running channel resumes only if Ch4CheckTimes returns an empty string; otherwise it
        ' stays off after the stop above.
        If Me.Ch4CheckTimes() = "" And Me.ckCh4Stat.Checked Then Call comm.Sendbyte(CInt(Me.ckCh4Stat.Tag), 1)
        AddHandler CbCh4Wave.SelectedIndexChanged, AddressOf Me.CbCh4Wave_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Radio buttons raise CheckedChanged when they are cleared as well, so losing the check sends
    ''' 0 here.
    ''' </summary>
    Private Sub rbCh4Sdec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCh4Sdec.CheckedChanged
        Dim pos As Integer = CInt(Me.rbCh4Sdec.Tag)
        RemoveHandler rbCh4Sdec.CheckedChanged, AddressOf Me.rbCh4Sdec_CheckedChanged
        'set status
        If Me.rbCh4Sdec.Checked Then
            BYTEData(pos) = 1
        Else
            BYTEData(pos) = 0
        End If
        Call comm.Sendbyte(pos, BYTEData(pos))
        AddHandler rbCh4Sdec.CheckedChanged, AddressOf Me.rbCh4Sdec_CheckedChanged
    End Sub
    ''' <summary>
    ''' Gate, sync and trigger share this handler; each combo's Tag gives its own slot, and the
    ''' handler is detached from the sender only.
    ''' </summary>
    Private Sub Ch4Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCh4Gate.SelectedIndexChanged, CbCh4Sync.SelectedIndexChanged, CbCh4Trig.SelectedIndexChanged
        Dim cb As ComboBox = DirectCast(sender, ComboBox)
        RemoveHandler cb.SelectedIndexChanged, AddressOf Me.Ch4Combo_SelectedIndexChanged
        If Me.ckCh4Stat.Checked Then Call comm.Sendbyte(CInt(Me.ckCh4Stat.Tag), 0)
        Dim pos As Integer = CInt(cb.Tag)
        ' The selected index itself is sent as the byte, so item order in each combo must match
        ' the device's codes.
        BYTEData(pos) = CByte(cb.SelectedIndex)

        Call comm.Sendbyte(pos, BYTEData(pos))

        'Enable Manual trig button
        Call Me.Ch4ManTrigCheck()

        ' Unlike the wave handler, the channel resumes here without checking the times.
        If Me.ckCh4Stat.Checked Then Call comm.Sendbyte(CInt(Me.ckCh4Stat.Tag), 1)
        AddHandler cb.SelectedIndexChanged, AddressOf Me.Ch4Combo_SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' The manual trigger button is shown only while trigger mode is index 1.
    ''' </summary>
    Friend Sub Ch4ManTrigCheck()
        If Me.CbCh4Trig.SelectedIndex = 1 Then
            Me.btnCh4Mtrig.Visible = True
        Else
            Me.btnCh4Mtrig.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' CByte rounds the value to the nearest whole number and throws outside 0 to 255, so the
    ''' control's range must stay inside it.
    ''' </summary>
    Private Sub NumCh4TrNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh4TrNum.ValueChanged
        Dim pos As Integer = CInt(Me.NumCh4TrNum.Tag)
        RemoveHandler NumCh4TrNum.ValueChanged, AddressOf Me.NumCh4TrNum_ValueChanged
        'writes value
        BYTEData(pos) = CByte(Me.NumCh4TrNum.Value)
        Call comm.Sendbyte(pos, BYTEData(pos))
        AddHandler NumCh4TrNum.ValueChanged, AddressOf Me.NumCh4TrNum_ValueChanged
    End Sub
    ''' <summary>
    ''' Handles a mouse-driven edit of any of the nine time fields.
    ''' </summary>
    Private Sub Ch4Time_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh4PI.MouseUp, NumCh4ScC.MouseUp, NumCh4ScS.MouseUp, NumCh4PP.MouseUp, NumCh4PW.MouseUp, NumCh4PD.MouseUp, NumCh4TP.MouseUp, NumCh4TW.MouseUp, NumCh4TD.MouseUp
        'treat both kind of time entries
        'avoid cascade
        RemoveHandler NumCh4TD.MouseUp, AddressOf Me.Ch4Time_MouseUp
        RemoveHandler NumCh4TW.MouseUp, AddressOf Me.Ch4Time_MouseUp
        RemoveHandler NumCh4TP.MouseUp, AddressOf Me.Ch4Time_MouseUp
        RemoveHandler NumCh4PW.MouseUp, AddressOf Me.Ch4Time_MouseUp
        RemoveHandler NumCh4PP.MouseUp, AddressOf Me.Ch4Time_MouseUp
        RemoveHandler NumCh4PD.MouseUp, AddressOf Me.Ch4Time_MouseUp
        RemoveHandler NumCh4PI.MouseUp, AddressOf Me.Ch4Time_MouseUp
        RemoveHandler NumCh4ScS.MouseUp, AddressOf Me.Ch4Time_MouseUp
        RemoveHandler NumCh4ScC.MouseUp, AddressOf Me.Ch4Time_MouseUp

        ' Text is read rather than Value, so a typed number is used even before the control has
        ' taken it in as its Value.
        Dim field As NumericUpDown = DirectCast(sender, NumericUpDown)
        Dim pos As Integer = CInt(field.Tag)
        Dim displayValue As Decimal
        ' Text that does not parse is not sent. Example: 2.5 with a factor of 1000 is stored as
        ' "0.0025".
        Dim parsed As Boolean = Decimal.TryParse(field.Text, displayValue)
        ' Unlike the channel 3 derivations this string is not rounded, and the comparison is by
        ' text, so the same number written with other digits counts as a change.
        Dim newTime As String = (displayValue / factor(frmUnitsRes.cbUnitsCh4.SelectedIndex)).ToString()
        ' Ch4TimeChange runs only when the text parsed and the new stored string differs from the
        ' one in the slot.
        If parsed And STRINGData(pos) <> newTime Then Call Me.Ch4TimeChange(pos, newTime, sender)
        'restore handler
        AddHandler NumCh4TD.MouseUp, AddressOf Me.Ch4Time_MouseUp
        AddHandler NumCh4TW.MouseUp, AddressOf Me.Ch4Time_MouseUp
        AddHandler NumCh4TP.MouseUp, AddressOf Me.Ch4Time_MouseUp
        AddHandler NumCh4PW.MouseUp, AddressOf Me.Ch4Time_MouseUp
        AddHandler NumCh4PP.MouseUp, AddressOf Me.Ch4Time_MouseUp
        AddHandler NumCh4PD.MouseUp, AddressOf Me.Ch4Time_MouseUp
        AddHandler NumCh4PI.MouseUp, AddressOf Me.Ch4Time_MouseUp
        AddHandler NumCh4ScS.MouseUp, AddressOf Me.Ch4Time_MouseUp
        AddHandler NumCh4ScC.MouseUp, AddressOf Me.Ch4Time_MouseUp

    End Sub

    ''' <summary>
    ''' Same conversion as the mouse handler, for edits made from the keyboard.
    ''' </summary>
    Private Sub Ch4Times_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh4PI.KeyUp, NumCh4ScC.KeyUp, NumCh4ScS.KeyUp, NumCh4PP.KeyUp, NumCh4PW.KeyUp, NumCh4PD.KeyUp, NumCh4TP.KeyUp, NumCh4TW.KeyUp, NumCh4TD.KeyUp
        'avoid cascade
        RemoveHandler NumCh4TD.KeyUp, AddressOf Me.Ch4Times_KeyUp
        RemoveHandler NumCh4TW.KeyUp, AddressOf Me.Ch4Times_KeyUp
        RemoveHandler NumCh4TP.KeyUp, AddressOf Me.Ch4Times_KeyUp
        RemoveHandler NumCh4PW.KeyUp, AddressOf Me.Ch4Times_KeyUp
        RemoveHandler NumCh4PP.KeyUp, AddressOf Me.Ch4Times_KeyUp
        RemoveHandler NumCh4PD.KeyUp, AddressOf Me.Ch4Times_KeyUp
        RemoveHandler NumCh4PI.KeyUp, AddressOf Me.Ch4Times_KeyUp
        RemoveHandler NumCh4ScS.KeyUp, AddressOf Me.Ch4Times_KeyUp
        RemoveHandler NumCh4ScC.KeyUp, AddressOf Me.Ch4Times_KeyUp

        ' Only Enter and the arrow keys commit a value; other keystrokes, such as digits still
        ' being typed, send nothing.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Dim field As NumericUpDown = DirectCast(sender, NumericUpDown)


            Dim pos As Integer = CInt(field.Tag)
            Dim displayValue As Decimal
            Dim parsed As Boolean = Decimal.TryParse(field.Text, displayValue)
            Dim newTime As String = (displayValue / factor(frmUnitsRes.cbUnitsCh4.SelectedIndex)).ToString()
            ' The new time reaches Ch4TimeChange in stored units, together with the field that
            ' raised the event.
            If parsed And STRINGData(pos) <> newTime Then Call Me.Ch4TimeChange(pos, newTime, sender)
        End If

        'restore handler
        AddHandler NumCh4TD.KeyUp, AddressOf Me.Ch4Times_KeyUp
        AddHandler NumCh4TW.KeyUp, AddressOf Me.Ch4Times_KeyUp
        AddHandler NumCh4TP.KeyUp, AddressOf Me.Ch4Times_KeyUp
        AddHandler NumCh4PW.KeyUp, AddressOf Me.Ch4Times_KeyUp
        AddHandler NumCh4PP.KeyUp, AddressOf Me.Ch4Times_KeyUp
        AddHandler NumCh4PD.KeyUp, AddressOf Me.Ch4Times_KeyUp
        AddHandler NumCh4PI.KeyUp, AddressOf Me.Ch4Times_KeyUp
        AddHandler NumCh4ScS.KeyUp, AddressOf Me.Ch4Times_KeyUp
        AddHandler NumCh4ScC.KeyUp, AddressOf Me.Ch4Times_KeyUp

    End Sub


End Class
