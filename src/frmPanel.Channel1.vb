' Implements the channel 1 controls of the panel form. Each control's Tag holds an index into the
' shared BYTEData, WORDData and STRINGData arrays. Handlers store the new setting in that slot and
' pass it to Sendbyte. Ch1Units_Changed refreshes the display by running Ch1ResUnit_Change and
' then CbCh1Wave_Change. Most handlers detach themselves while they run and reattach at the end,
' so changes they make to their own control do not run them again. Waveform and trigger/gate/sync
' changes first send 0 to the status slot and send 1 again afterwards while the channel is
' checked.
Imports System.Windows.Forms
Imports System.Drawing
Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

#Region "Bi-pulse check boxes"
    ''' <summary>
    ''' One bi-pulse box each for channels 2 to 8, declared WithEvents so that Handles clauses can
    ''' bind to their events.
    ''' </summary>
    Friend WithEvents ckCh2BiPulse As System.Windows.Forms.CheckBox
    Friend WithEvents ckCh3BiPulse As System.Windows.Forms.CheckBox
    Friend WithEvents ckCh4BiPulse As System.Windows.Forms.CheckBox
    Friend WithEvents ckCh5BiPulse As System.Windows.Forms.CheckBox
    Friend WithEvents ckCh6BiPulse As System.Windows.Forms.CheckBox
    Friend WithEvents ckCh7BiPulse As System.Windows.Forms.CheckBox
    Friend WithEvents ckCh8BiPulse As System.Windows.Forms.CheckBox
#End Region

#Region "Ch 1"

    ''' <summary>
    ''' Forces manual trigger mode and writes 1 to the button's own slot. The sound plays only when
    ''' three conditions hold: the options form's rbOn is checked, frmMain.Disable is visible and
    ''' channel 1 is on.
    ''' </summary>
    Private Sub btnCh1Mtrig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCh1Mtrig.Click
        Dim pos As Integer
        pos = btnCh1Mtrig.Tag

        RemoveHandler btnCh1Mtrig.Click, AddressOf btnCh1Mtrig_Click
        BYTEData(pos) = 1
        ' If the index was not already 1, this raises CbCh1Trig.SelectedIndexChanged and runs
        ' Ch1Combo_SelectedIndexChanged before the send below. That handler stores 1 in the
        ' trigger slot, keeps this button visible and pulses the status slot off and back on if
        ' the channel is checked.
        CbCh1Trig.SelectedIndex = 1

        Sendbyte(pos, BYTEData(pos))

        ' The plain And evaluates all three operands rather than stopping at the first False.
        If frmOptions.rbOn.Checked And frmMain.Disable.Visible = True And ckCh1Stat.Checked = True Then My.Computer.Audio.Play(My.Resources.SOUND713, AudioPlayMode.Background)
        AddHandler btnCh1Mtrig.Click, AddressOf btnCh1Mtrig_Click

    End Sub
    ''' <summary>
    ''' Turns channel 1 on or off. Checked stores and sends 1 in the status slot and unchecked
    ''' stores and sends 0. The icon swaps between pause (running) and play (stopped), and the gray
    ''' variants are used while frmMain.Enable is visible.
    ''' </summary>
    Private Sub ckCh1Stat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh1Stat.CheckedChanged
        Dim pos As Integer
        pos = ckCh1Stat.Tag

        RemoveHandler ckCh1Stat.CheckedChanged, AddressOf ckCh1Stat_CheckedChanged

        If ckCh1Stat.Checked = True Then
            If frmMain.Enable.Visible = True Then
                ckCh1Stat.Image = My.Resources.pause_gray_30
            Else
                ckCh1Stat.Image = My.Resources.pause_30
            End If
            lbChCh1.Image = My.Resources.onCh1
            BYTEData(pos) = 1
            Sendbyte(pos, BYTEData(pos))
        Else
            If frmMain.Enable.Visible = True Then
                ckCh1Stat.Image = My.Resources.play_green__30_gray
            Else
                ckCh1Stat.Image = My.Resources.play_green_30
            End If
            lbChCh1.Image = My.Resources.offCh1
            BYTEData(pos) = 0
            Sendbyte(pos, BYTEData(pos))

        End If

        AddHandler ckCh1Stat.CheckedChanged, AddressOf ckCh1Stat_CheckedChanged
    End Sub
    ''' <summary>
    ''' The order matters: time fields are rescaled first, and only then does the waveform layout
    ''' copy the current unit text into the labels.
    ''' </summary>
    Friend Sub Ch1Units_Changed()
        Ch1ResUnit_Change()
        CbCh1Wave_Change()
    End Sub
    ''' <summary>
    ''' Rebuilds the five amplitude fields for the newly selected voltage unit. The status Tag
    ''' serves as the base offset, and the fields read WORDData at offsets 0, 8, 16, 24 and 32 from
    ''' it. Raw words are centred on 32768, so a word of 33768 with vf = 100 gives a displayed value
    ''' of 10.
    ''' </summary>
    Private Sub cbVUnitsCh1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVUnitsCh1.SelectedIndexChanged
        Dim pos As Integer
        pos = ckCh1Stat.Tag

        ' Opening the bounds to ±99999 before assigning Value keeps NumericUpDown from throwing
        ' when the decoded value lies outside the previous unit's range.
        NumCh1AO.Maximum = 99999
        NumCh1AO.Minimum = -99999
        NumCh1AO.Value = (WORDData(0 + pos) - 32768) / vf(cbVUnitsCh1.SelectedIndex)
        ' Narrowing the bounds after the assignment clamps a decoded value that lies outside them,
        ' and this can raise ValueChanged. The first field takes its limits from vmxo/vmno, while
        ' the other four use vmx/vmn.
        NumCh1AO.Maximum = vmxo(cbVUnitsCh1.SelectedIndex)
        NumCh1AO.Minimum = vmno(cbVUnitsCh1.SelectedIndex)
        NumCh1AO.DecimalPlaces = vp(cbVUnitsCh1.SelectedIndex)
        NumCh1AO.Increment = vi(cbVUnitsCh1.SelectedIndex)

        NumCh1AP.Maximum = 99999
        NumCh1AP.Minimum = -99999
        NumCh1AP.Value = (WORDData(8 + pos) - 32768) / vf(cbVUnitsCh1.SelectedIndex)
        NumCh1AP.Maximum = vmx(cbVUnitsCh1.SelectedIndex)
        NumCh1AP.Minimum = vmn(cbVUnitsCh1.SelectedIndex)
        NumCh1AP.DecimalPlaces = vp(cbVUnitsCh1.SelectedIndex)
        NumCh1AP.Increment = vi(cbVUnitsCh1.SelectedIndex)

        NumCh1AN.Maximum = 99999
        NumCh1AN.Minimum = -99999
        NumCh1AN.Value = (WORDData(16 + pos) - 32768) / vf(cbVUnitsCh1.SelectedIndex)
        NumCh1AN.DecimalPlaces = vp(cbVUnitsCh1.SelectedIndex)
        NumCh1AN.Increment = vi(cbVUnitsCh1.SelectedIndex)
        NumCh1AN.Maximum = vmx(cbVUnitsCh1.SelectedIndex)
        NumCh1AN.Minimum = vmn(cbVUnitsCh1.SelectedIndex)


        NumCh1AC.Maximum = 99999
        NumCh1AC.Minimum = -99999
        NumCh1AC.Value = (WORDData(24 + pos) - 32768) / vf(cbVUnitsCh1.SelectedIndex)
        NumCh1AC.DecimalPlaces = vp(cbVUnitsCh1.SelectedIndex)
        NumCh1AC.Increment = vi(cbVUnitsCh1.SelectedIndex)
        NumCh1AC.Maximum = vmx(cbVUnitsCh1.SelectedIndex)
        NumCh1AC.Minimum = vmn(cbVUnitsCh1.SelectedIndex)

        NumCh1AS.Maximum = 99999
        NumCh1AS.Minimum = -99999
        NumCh1AS.Value = (WORDData(32 + pos) - 32768) / vf(cbVUnitsCh1.SelectedIndex)
        NumCh1AS.DecimalPlaces = vp(cbVUnitsCh1.SelectedIndex)
        NumCh1AS.Increment = vi(cbVUnitsCh1.SelectedIndex)
        NumCh1AS.Maximum = vmx(cbVUnitsCh1.SelectedIndex)
        NumCh1AS.Minimum = vmn(cbVUnitsCh1.SelectedIndex)

        ' Refreshes the layout so that the Init/Step labels show the new voltage unit text (except
        ' for staircase).
        CbCh1Wave_Change()
    End Sub
    ''' <summary>
    ''' Loads the nine time fields from STRINGData, reading base-unit strings at 100 + pos through
    ''' 164 + pos in steps of 8. Each value is multiplied by factor for the channel's unit, so a
    ''' stored "0.5" with factor 1000 displays 500. Decimal.Parse throws on text that is not numeric
    ''' in the current culture.
    ''' </summary>
    Friend Sub Ch1ResUnit_Change()
        Dim pos As Integer
        pos = ckCh1Stat.Tag
        ' Only this field has its Minimum reset before the assignment. The other fields keep their
        ' current Minimum, so a stored value below it makes the assignment throw.
        NumCh1TD.Maximum = 999999999
        NumCh1TD.Minimum = 0
        NumCh1TD.Value = Decimal.Parse(STRINGData(100 + pos)) * factor(ResUnits(pos))
        ' The places table is indexed by resolution plus unit times 4, so each unit owns four
        ' consecutive resolution entries. For example, unit 2 with resolution 1 reads places(9).
        NumCh1TD.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        ' The step size scales the unit's base increment by both the resolution power and the
        ' multiplier power. The limits below use only the resolution power, and the lower limit
        ' equals one step without the multiplier.
        NumCh1TD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1TD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        NumCh1TD.Minimum = incr(ResUnits(pos)) * power(ResRes(pos))


        NumCh1TW.Maximum = 999999999
        NumCh1TW.Value = Decimal.Parse(STRINGData(108 + pos)) * factor(ResUnits(pos))
        NumCh1TW.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh1TW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1TW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh1TP.Maximum = 999999999
        NumCh1TP.Value = Decimal.Parse(STRINGData(116 + pos)) * factor(ResUnits(pos))
        NumCh1TP.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh1TP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1TP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh1PD.Maximum = 999999999
        NumCh1PD.Value = Decimal.Parse(STRINGData(124 + pos)) * factor(ResUnits(pos))
        NumCh1PD.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh1PD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1PD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh1PW.Maximum = 999999999
        NumCh1PW.Value = Decimal.Parse(STRINGData(132 + pos)) * factor(ResUnits(pos))
        NumCh1PW.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh1PW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1PW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh1PP.Maximum = 999999999
        NumCh1PP.Value = Decimal.Parse(STRINGData(140 + pos)) * factor(ResUnits(pos))
        NumCh1PP.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh1PP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1PP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh1PI.Maximum = 999999999
        NumCh1PI.Value = Decimal.Parse(STRINGData(148 + pos)) * factor(ResUnits(pos))
        NumCh1PI.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh1PI.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1PI.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh1ScS.Maximum = 999999999
        NumCh1ScS.Value = Decimal.Parse(STRINGData(156 + pos)) * factor(ResUnits(pos))
        NumCh1ScS.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh1ScS.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1ScS.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh1ScC.Maximum = 999999999
        NumCh1ScC.Value = Decimal.Parse(STRINGData(164 + pos)) * factor(ResUnits(pos))
        NumCh1ScC.DecimalPlaces = places(ResRes(pos) + (ResUnits(pos) * 4))
        NumCh1ScC.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh1ScC.Maximum = max(ResUnits(pos)) * power(ResRes(pos))


    End Sub
    ''' <summary>
    ''' Shows and enables the channel 1 amplitude and staircase controls according to the waveform
    ''' index. Unipolar square (0) is the only case that enables the interval field and the bi-pulse
    ''' box. Staircase (3) swaps the start/count amplitude fields for the staircase fields and
    ''' labels them with the time unit. Indices with no Case, such as 4 or 5, leave every control as
    ''' it was, and only lbTrainCh1 is updated.
    ''' </summary>
    Friend Sub CbCh1Wave_Change()

        ' This label always takes the time-unit text, whichever waveform is selected.
        lbTrainCh1.Text = frmUnitsRes.cbUnitsCh1.Text

        Select Case CbCh1Wave.SelectedIndex

            Case 0      'Unipolar Square

                NumCh1AP.Enabled = True
                NumCh1AN.Enabled = True
                ckCh1BiPulse.Enabled = True

                NumCh1AS.Show()
                NumCh1AC.Show()
                NumCh1AS.Enabled = False
                NumCh1AC.Enabled = False
                NumCh1ScC.Hide()
                NumCh1ScS.Hide()
                gbCh1.Hide()

                lbCh1Init.Text = cbVUnitsCh1.Text
                lbCh1Step.Text = cbVUnitsCh1.Text
                NumCh1PI.Enabled = True
            Case 1      'Single Square

                NumCh1AP.Enabled = True
                NumCh1AN.Enabled = False
                ckCh1BiPulse.Enabled = False

                NumCh1AS.Show()
                NumCh1AC.Show()
                NumCh1AS.Enabled = False
                NumCh1AC.Enabled = False
                NumCh1ScC.Hide()
                NumCh1ScS.Hide()
                gbCh1.Hide()

                lbCh1Init.Text = cbVUnitsCh1.Text
                lbCh1Step.Text = cbVUnitsCh1.Text
                NumCh1PI.Enabled = False
            Case 6      'Negative Square

                NumCh1AP.Enabled = False
                NumCh1AN.Enabled = True
                ckCh1BiPulse.Enabled = False

                NumCh1AS.Show()
                NumCh1AC.Show()
                NumCh1AS.Enabled = False
                NumCh1AC.Enabled = False
                NumCh1ScC.Hide()
                NumCh1ScS.Hide()
                gbCh1.Hide()

                lbCh1Init.Text = cbVUnitsCh1.Text
                lbCh1Step.Text = cbVUnitsCh1.Text
                NumCh1PI.Enabled = False

            Case 2      'Linear Ramp

                NumCh1AP.Enabled = False
                NumCh1AN.Enabled = False
                ckCh1BiPulse.Enabled = False

                NumCh1AS.Show()
                NumCh1AC.Show()
                NumCh1AS.Enabled = True
                NumCh1AC.Enabled = True
                NumCh1ScC.Hide()
                NumCh1ScS.Hide()
                gbCh1.Hide()

                lbCh1Init.Text = cbVUnitsCh1.Text
                lbCh1Step.Text = cbVUnitsCh1.Text
                NumCh1PI.Enabled = False

            Case 3      'Staircase
                NumCh1AP.Enabled = True
                NumCh1AN.Enabled = False
                ckCh1BiPulse.Enabled = False
                NumCh1AS.Hide()
                NumCh1AC.Hide()
                NumCh1ScC.Show()
                NumCh1ScS.Show()
                gbCh1.Show()

                lbCh1Init.Text = frmUnitsRes.cbUnitsCh1.Text
                lbCh1Step.Text = frmUnitsRes.cbUnitsCh1.Text
                NumCh1PI.Enabled = False
        End Select

    End Sub
    ''' <summary>
    ''' Maps the waveform list position to the code sent to the device.
    ''' </summary>
    Private Sub CbCh1Wave_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh1Wave.SelectedIndexChanged
        Dim pos As Integer
        pos = CbCh1Wave.Tag
        RemoveHandler CbCh1Wave.SelectedIndexChanged, AddressOf CbCh1Wave_SelectedIndexChanged
        ' While the channel runs, its output is switched off before the waveform byte is sent, and
        ' back on afterwards if the timings pass. BYTEData for the status slot is left at 1, so the stored
        ' state stays on.
        If ckCh1Stat.Checked Then Sendbyte(ckCh1Stat.Tag, 0)
        ' The mapping is 0 to 0, 1 to 2, 2 to 4 and 3 to 5. Every other index, including 6
        ' (negative square), falls to Case Else and sends 0, the same code as unipolar square.
        ' With no selection (-1), CByte throws OverflowException.
        Select Case CByte(CbCh1Wave.SelectedIndex)

            Case 0      'Unipolar Square
                BYTEData(pos) = 0

            Case 1      'Single Square
                BYTEData(pos) = 2

            Case 2      'Linear Ramp
                BYTEData(pos) = 4

            Case 3      'Staircase
                BYTEData(pos) = 5

            Case Else
                BYTEData(pos) = 0
        End Select
        Sendbyte(pos, BYTEData(pos))
        ' The layout is refreshed before the timing check, so the visible controls already match
        ' the new waveform when Ch1CheckTimes runs.
        CbCh1Wave_Change()
        If Ch1CheckTimes() = "" And ckCh1Stat.Checked Then Sendbyte(ckCh1Stat.Tag, 1)
        AddHandler CbCh1Wave.SelectedIndexChanged, AddressOf CbCh1Wave_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Radio buttons in a group raise CheckedChanged both when checked and when unchecked. A switch
    ''' between buttons therefore sends 1 from this one or 0 when another takes over.
    ''' </summary>
    Private Sub rbCh1Sdec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCh1Sdec.CheckedChanged
        Dim pos As Integer

        pos = rbCh1Sdec.Tag
        RemoveHandler rbCh1Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        If rbCh1Sdec.Checked Then
            BYTEData(pos) = 1
        Else
            BYTEData(pos) = 0
        End If
        Sendbyte(pos, BYTEData(pos))
        AddHandler rbCh1Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
    End Sub
    ''' <summary>
    ''' Trigger, gate and sync share this handler, and each combo's Tag selects its own byte slot.
    ''' The stored byte is the raw list position. Only the sender's handler is detached, so the
    ''' other two combos still respond if code changes them meanwhile.
    ''' </summary>
    Private Sub Ch1Combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh1Trig.SelectedIndexChanged, CbCh1Gate.SelectedIndexChanged, CbCh1Sync.SelectedIndexChanged
        Dim pos As Integer
        Dim tempcombo As ComboBox
        tempcombo = sender
        RemoveHandler tempcombo.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
        If ckCh1Stat.Checked Then Sendbyte(ckCh1Stat.Tag, 0)
        pos = tempcombo.Tag
        BYTEData(pos) = tempcombo.SelectedIndex
        Sendbyte(pos, BYTEData(pos))
        Ch1ManTrigCheck()
        ' Unlike the waveform handler, this re-enables the channel whenever it is checked, without
        ' consulting Ch1CheckTimes.
        If ckCh1Stat.Checked Then Sendbyte(ckCh1Stat.Tag, 1)
        AddHandler tempcombo.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' The manual trigger button is shown only for trigger list position 1. Every other position,
    ''' including no selection, hides it.
    ''' </summary>
    Friend Sub Ch1ManTrigCheck()
        If CbCh1Trig.SelectedIndex = 1 Then
            btnCh1Mtrig.Visible = True
        Else
            btnCh1Mtrig.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sends the train count on every value change, including each spin-button step.
    ''' </summary>
    Private Sub NumCh1TrNum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh1TrNum.ValueChanged
        Dim pos As Integer
        pos = NumCh1TrNum.Tag
        RemoveHandler NumCh1TrNum.ValueChanged, AddressOf NumCh1TrNum_ValueChanged
        BYTEData(pos) = NumCh1TrNum.Value
        Sendbyte(pos, BYTEData(pos))
        AddHandler NumCh1TrNum.ValueChanged, AddressOf NumCh1TrNum_ValueChanged

    End Sub
    ''' <summary>
    ''' Commits a time field when the mouse is released over it, for example after clicking a spin
    ''' arrow. Text is read instead of Value because it already holds typed input that NumericUpDown
    ''' has not yet validated into Value.
    ''' </summary>
    Private Sub Ch1Time_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NumCh1TD.MouseUp, NumCh1TW.MouseUp, NumCh1TP.MouseUp, NumCh1PW.MouseUp, NumCh1PP.MouseUp, NumCh1PD.MouseUp, NumCh1PI.MouseUp, NumCh1ScS.MouseUp, NumCh1ScC.MouseUp
        Dim tTpnum As Decimal
        Dim tempTp As NumericUpDown
        Dim tempstring As String
        Dim pos As Integer
        ' All nine handlers are detached because Ch1TimeChange receives the sender and may change
        ' other time fields.
        RemoveHandler NumCh1TD.MouseUp, AddressOf Ch1Time_MouseUp
        RemoveHandler NumCh1TW.MouseUp, AddressOf Ch1Time_MouseUp
        RemoveHandler NumCh1TP.MouseUp, AddressOf Ch1Time_MouseUp
        RemoveHandler NumCh1PW.MouseUp, AddressOf Ch1Time_MouseUp
        RemoveHandler NumCh1PP.MouseUp, AddressOf Ch1Time_MouseUp
        RemoveHandler NumCh1PD.MouseUp, AddressOf Ch1Time_MouseUp
        RemoveHandler NumCh1PI.MouseUp, AddressOf Ch1Time_MouseUp
        RemoveHandler NumCh1ScS.MouseUp, AddressOf Ch1Time_MouseUp
        RemoveHandler NumCh1ScC.MouseUp, AddressOf Ch1Time_MouseUp
        tempTp = sender
        pos = tempTp.Tag
        Dim parsed As Boolean = Decimal.TryParse(tempTp.Text, tTpnum)
        ' The displayed value is divided by the factor for the selected unit to return to the base
        ' unit. This round trip only matches Ch1ResUnit_Change when the unit list's index equals
        ' ResUnits for this channel. Text that does not parse is not sent.
        tempstring = (tTpnum / factor(frmUnitsRes.cbUnitsCh1.SelectedIndex)).ToString

        ' Ch1TimeChange runs only for parsed input that differs from the stored string. With
        ' factor 1000, a display of 250 becomes "0.25", and nothing is sent if the slot already
        ' holds "0.25".
        If parsed And STRINGData(pos) <> tempstring Then Ch1TimeChange(pos, tempstring, sender)
        AddHandler NumCh1TD.MouseUp, AddressOf Ch1Time_MouseUp
        AddHandler NumCh1TW.MouseUp, AddressOf Ch1Time_MouseUp
        AddHandler NumCh1TP.MouseUp, AddressOf Ch1Time_MouseUp
        AddHandler NumCh1PW.MouseUp, AddressOf Ch1Time_MouseUp
        AddHandler NumCh1PP.MouseUp, AddressOf Ch1Time_MouseUp
        AddHandler NumCh1PD.MouseUp, AddressOf Ch1Time_MouseUp
        AddHandler NumCh1PI.MouseUp, AddressOf Ch1Time_MouseUp
        AddHandler NumCh1ScS.MouseUp, AddressOf Ch1Time_MouseUp
        AddHandler NumCh1ScC.MouseUp, AddressOf Ch1Time_MouseUp

    End Sub
    ''' <summary>
    ''' Commits a time field on Return or on the Up/Down arrow keys, which step the value. Other
    ''' keys, such as digits being typed, only detach and reattach the handlers, so partial entries
    ''' are not sent.
    ''' </summary>
    Private Sub Ch1Times_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh1TD.KeyUp, NumCh1TW.KeyUp, NumCh1TP.KeyUp, NumCh1PW.KeyUp, NumCh1PP.KeyUp, NumCh1PD.KeyUp, NumCh1PI.KeyUp, NumCh1ScS.KeyUp, NumCh1ScC.KeyUp

        Dim tTpnum As Decimal
        Dim tempTp As NumericUpDown
        Dim tempstring As String
        Dim pos As Integer
        RemoveHandler NumCh1TD.KeyUp, AddressOf Ch1Times_KeyUp
        RemoveHandler NumCh1TW.KeyUp, AddressOf Ch1Times_KeyUp
        RemoveHandler NumCh1TP.KeyUp, AddressOf Ch1Times_KeyUp
        RemoveHandler NumCh1PW.KeyUp, AddressOf Ch1Times_KeyUp
        RemoveHandler NumCh1PP.KeyUp, AddressOf Ch1Times_KeyUp
        RemoveHandler NumCh1PD.KeyUp, AddressOf Ch1Times_KeyUp
        RemoveHandler NumCh1PI.KeyUp, AddressOf Ch1Times_KeyUp
        RemoveHandler NumCh1ScS.KeyUp, AddressOf Ch1Times_KeyUp
        RemoveHandler NumCh1ScC.KeyUp, AddressOf Ch1Times_KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.Return Or e.KeyCode = System.Windows.Forms.Keys.Up Or e.KeyCode = System.Windows.Forms.Keys.Down Then
            tempTp = sender
            pos = tempTp.Tag
            Dim parsed As Boolean = Decimal.TryParse(tempTp.Text, tTpnum)

            ' Converts back to the base unit the same way as the mouse handler, so both paths
            ' store strings in the same form for the comparison below.
            tempstring = (tTpnum / factor(frmUnitsRes.cbUnitsCh1.SelectedIndex)).ToString

            If parsed And STRINGData(pos) <> tempstring Then
                Ch1TimeChange(pos, tempstring, sender)
            End If
        End If
        AddHandler NumCh1TD.KeyUp, AddressOf Ch1Times_KeyUp
        AddHandler NumCh1TW.KeyUp, AddressOf Ch1Times_KeyUp
        AddHandler NumCh1TP.KeyUp, AddressOf Ch1Times_KeyUp
        AddHandler NumCh1PW.KeyUp, AddressOf Ch1Times_KeyUp
        AddHandler NumCh1PP.KeyUp, AddressOf Ch1Times_KeyUp
        AddHandler NumCh1PD.KeyUp, AddressOf Ch1Times_KeyUp
        AddHandler NumCh1PI.KeyUp, AddressOf Ch1Times_KeyUp
        AddHandler NumCh1ScS.KeyUp, AddressOf Ch1Times_KeyUp
        AddHandler NumCh1ScC.KeyUp, AddressOf Ch1Times_KeyUp

    End Sub

#End Region

End Class
