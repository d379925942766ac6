' Part of the panel form that turns edits to channel 6 and channel 7 controls into device
' settings. Each handler reads its slot from a control's Tag, writes the value into the shared
' BYTEData, WORDData or STRINGData arrays, and sends it through comm. Handlers that change timing
' or waveform first switch the running channel off by sending 0 to the status checkbox's Tag. They
' send 1 again afterwards, and in the Ch6 routines and the channel 7 wave handler only when the
' CheckTimes routine returns an empty string. Unit changes rescale the numeric controls from the
' stored arrays, and handlers detach themselves while they run so that their own updates do not
' re-enter them.
Imports System.Drawing.Printing

Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form


#Region "Channels"
#Region "Channel 6"

#Region "Pulses and Square"
    ''' <summary>
    ''' Derives the pair period as 2·PW + PI + PD when the square-width option is checked. PI counts
    ''' only for wave index 0. Example: PW 10, PI 5, PD 2 with factor 1 gives 27, or 22 for any
    ''' other wave. The field is then locked because it is computed; unchecking the option unlocks
    ''' it for manual entry.
    ''' </summary>
    Private Sub Ch6PWchange(ByVal pos As Integer)
        If ckCh6SquarePW.Checked = True Then
            ' A running channel is switched off before the new time is sent and back on at the
            ' end if the timings pass, so the device never runs with a half-updated pulse.
            If ckCh6Stat.Checked = True Then
                comm.Sendbyte(ckCh6Stat.Tag, 0)
            End If
            ' A field that fails to parse leaves its variable at 0, so it adds nothing to the sum.
            Dim pd, pi, pw As Decimal
            Decimal.TryParse(NumCh6PW.Text, pw)
            Decimal.TryParse(NumCh6PD.Text, pd)
            If CbCh6Wave.SelectedIndex = 0 Then
                Decimal.TryParse(NumCh6PI.Text, pi)
            Else : pi = 0
            End If
            ' Dividing by factor turns the displayed unit into the stored unit, and the result is
            ' rounded to 3 decimals. Example: 2·1.5 + 0 + 0 with factor 1000 stores "0.003".
            STRINGData(pos) = (Math.Round((pw * 2 + pi + pd) / factor(frmUnitsRes.cbUnitsCh6.SelectedIndex), 3)).ToString
            comm.SendString(pos, STRINGData(pos))
            ' The stored value, in the unit shown, lands in NumCh6PP.Value.
            NumCh6PP.Value = Decimal.Parse(STRINGData(pos)) * factor(frmUnitsRes.cbUnitsCh6.SelectedIndex)
            NumCh6PP.Enabled = False
            ' And does not short-circuit, so Ch6CheckTimes is evaluated even when the channel is
            ' off.
            If Ch6CheckTimes() = "" And ckCh6Stat.Checked = True Then
                comm.Sendbyte(ckCh6Stat.Tag, 1)
            End If
        Else
            NumCh6PP.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The checkbox Tag is the base position; Ch6Allchange finds the train-period and train-width
    ''' slots 24 and 32 below it.
    ''' </summary>
    Private Sub ckCh6SquareAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh6SquareAll.CheckedChanged
        Dim s As CheckBox = CType(sender, CheckBox)
        Ch6Allchange(s.Tag)
    End Sub
    ''' <summary>
    ''' While checked, sets train period = PP + TD and train width = PP, stores both rounded to 3
    ''' decimals, and locks both fields. Example: PP 27 and TD 3 with factor 1 give TP 30 and TW 27.
    ''' Unchecking unlocks them for manual entry.
    ''' </summary>
    Private Sub Ch6Allchange(ByVal pos As Integer)
        If ckCh6SquareAll.Checked = True Then
            If ckCh6Stat.Checked = True Then
                comm.Sendbyte(ckCh6Stat.Tag, 0)
            End If
            Dim pp, td As Decimal
            Decimal.TryParse(NumCh6PP.Text, pp)
            Decimal.TryParse(NumCh6TD.Text, td)
            STRINGData(pos - 24) = (Math.Round((pp + td) / factor(frmUnitsRes.cbUnitsCh6.SelectedIndex), 3)).ToString
            STRINGData(pos - 32) = (Math.Round(pp / factor(frmUnitsRes.cbUnitsCh6.SelectedIndex), 3)).ToString
            ' The period is sent before the width, and each is displayed back from the rounded
            ' stored string, so the fields show exactly what was sent.
            comm.SendString(pos - 24, STRINGData(pos - 24))
            NumCh6TP.Value = Decimal.Parse(STRINGData(pos - 24)) * factor(frmUnitsRes.cbUnitsCh6.SelectedIndex)
            NumCh6TP.Enabled = False
            comm.SendString(pos - 32, STRINGData(pos - 32))
            NumCh6TW.Value = Decimal.Parse(STRINGData(pos - 32)) * factor(frmUnitsRes.cbUnitsCh6.SelectedIndex)
            NumCh6TW.Enabled = False
            If Ch6CheckTimes() = "" And ckCh6Stat.Checked = True Then
                comm.Sendbyte(ckCh6Stat.Tag, 1)
            End If
        Else
            NumCh6TP.Enabled = True
            NumCh6TW.Enabled = True
        End If
    End Sub
#End Region

#End Region


#Region "Channel 7"
    ''' <summary>
    ''' Sends 1 to the manual-trigger slot. A sound is played only when the options switch is on,
    ''' frmMain.Disable is visible and channel 7 is running.
    ''' </summary>
    Private Sub btnCh7Mtrig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCh7Mtrig.Click
        Dim pos As Integer = btnCh7Mtrig.Tag
        RemoveHandler btnCh7Mtrig.Click, AddressOf btnCh7Mtrig_Click
        BYTEData(pos) = 1
        ' Forcing the trigger combo to index 1 raises Ch7Combo_SelectedIndexChanged when the index
        ' actually changes. That handler sends the trigger mode and keeps this button visible, all
        ' before the trigger byte goes out.
        CbCh7Trig.SelectedIndex = 1
        comm.Sendbyte(pos, BYTEData(pos))
        If frmOptions.rbOn.Checked = True And frmMain.Disable.Visible = True And ckCh7Stat.Checked = True Then
            My.Computer.Audio.Play(My.Resources.SOUND713, AudioPlayMode.Background)
        End If
        AddHandler btnCh7Mtrig.Click, AddressOf btnCh7Mtrig_Click
    End Sub
    ''' <summary>
    ''' The Tag of this checkbox is channel 7's status slot and also the base offset the other
    ''' channel 7 routines index from. Checked sends 1 and shows the pause image; unchecked sends 0
    ''' and shows the play image. Gray variants are used while frmMain.Enable is visible.
    ''' </summary>
    Private Sub ckCh7Stat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh7Stat.CheckedChanged
        Dim pos As Integer = ckCh7Stat.Tag
        RemoveHandler ckCh7Stat.CheckedChanged, AddressOf ckCh7Stat_CheckedChanged
        If ckCh7Stat.Checked = True Then
            If frmMain.Enable.Visible = True Then
                ckCh7Stat.Image = My.Resources.pause_gray_30
            Else : ckCh7Stat.Image = My.Resources.pause_30
            End If
            lbChCh7.Image = My.Resources.onCh7
            BYTEData(pos) = 1
            comm.Sendbyte(pos, BYTEData(pos))
        Else
            If frmMain.Enable.Visible = True Then
                ckCh7Stat.Image = My.Resources.play_green__30_gray
            Else : ckCh7Stat.Image = My.Resources.play_green_30
            End If
            lbChCh7.Image = My.Resources.offCh7
            BYTEData(pos) = 0
            comm.Sendbyte(pos, BYTEData(pos))
        End If
        AddHandler ckCh7Stat.CheckedChanged, AddressOf ckCh7Stat_CheckedChanged
    End Sub
    ''' <summary>
    ''' Times are rescaled first; the wave refresh then copies the new time-unit text into the train
    ''' and step labels.
    ''' </summary>
    Friend Sub Ch7Units_Changed()
        Ch7ResUnit_Change()
        CbCh7Wave_Change()
    End Sub
    ''' <summary>
    ''' Rescales the five amplitude fields to the selected voltage unit. They read words stored 8
    ''' apart from the channel's status Tag, at offsets 0, 8, 16, 24 and 32.
    ''' </summary>
    Private Sub cbVUnitsCh7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVUnitsCh7.SelectedIndexChanged
        Dim off As Integer = ckCh7Stat.Tag
        ' The range is widened first because NumericUpDown throws when Value is set outside
        ' Minimum..Maximum. The real limits are applied after the value is in place.
        NumCh7AO.Maximum = 99999
        NumCh7AO.Minimum = -99999
        ' Words are offset by 32768, so 32768 means zero. Example: a word of 33768 with vf 100
        ' shows 10 and a word of 31768 shows −10.
        NumCh7AO.Value = (WORDData(0 + off) - 32768) / vf(cbVUnitsCh7.SelectedIndex)
        ' The offset field uses the vmxo/vmno limits; the other four amplitudes use vmx/vmn.
        NumCh7AO.Maximum = vmxo(cbVUnitsCh7.SelectedIndex)
        NumCh7AO.Minimum = vmno(cbVUnitsCh7.SelectedIndex)
        NumCh7AO.DecimalPlaces = vp(cbVUnitsCh7.SelectedIndex)
        NumCh7AO.Increment = vi(cbVUnitsCh7.SelectedIndex)

        NumCh7AP.Maximum = 99999
        NumCh7AP.Minimum = -99999
        NumCh7AP.Value = (WORDData(8 + off) - 32768) / vf(cbVUnitsCh7.SelectedIndex)
        NumCh7AP.Maximum = vmx(cbVUnitsCh7.SelectedIndex)
        NumCh7AP.Minimum = vmn(cbVUnitsCh7.SelectedIndex)
        NumCh7AP.DecimalPlaces = vp(cbVUnitsCh7.SelectedIndex)
        NumCh7AP.Increment = vi(cbVUnitsCh7.SelectedIndex)

        NumCh7AN.Maximum = 99999
        NumCh7AN.Minimum = -99999
        NumCh7AN.Value = (WORDData(16 + off) - 32768) / vf(cbVUnitsCh7.SelectedIndex)
        NumCh7AN.DecimalPlaces = vp(cbVUnitsCh7.SelectedIndex)
        NumCh7AN.Increment = vi(cbVUnitsCh7.SelectedIndex)
        NumCh7AN.Maximum = vmx(cbVUnitsCh7.SelectedIndex)
        NumCh7AN.Minimum = vmn(cbVUnitsCh7.SelectedIndex)

        NumCh7AC.Maximum = 99999
        NumCh7AC.Minimum = -99999
        NumCh7AC.Value = (WORDData(24 + off) - 32768) / vf(cbVUnitsCh7.SelectedIndex)
        NumCh7AC.DecimalPlaces = vp(cbVUnitsCh7.SelectedIndex)
        NumCh7AC.Increment = vi(cbVUnitsCh7.SelectedIndex)
        NumCh7AC.Maximum = vmx(cbVUnitsCh7.SelectedIndex)
        NumCh7AC.Minimum = vmn(cbVUnitsCh7.SelectedIndex)

        NumCh7AS.Maximum = 99999
        NumCh7AS.Minimum = -99999
        NumCh7AS.Value = (WORDData(32 + off) - 32768) / vf(cbVUnitsCh7.SelectedIndex)
        NumCh7AS.DecimalPlaces = vp(cbVUnitsCh7.SelectedIndex)
        NumCh7AS.Increment = vi(cbVUnitsCh7.SelectedIndex)
        NumCh7AS.Maximum = vmx(cbVUnitsCh7.SelectedIndex)
        NumCh7AS.Minimum = vmn(cbVUnitsCh7.SelectedIndex)

        CbCh7Wave_Change()
    End Sub
    ''' <summary>
    ''' Reloads every channel 7 time field from its stored string, 8 slots apart from 100 to 164
    ''' above the status Tag. Each value is scaled by the unit in ResUnits, and its precision, step
    ''' and maximum come from the resolution and multiplier tables. Each stored string must parse as
    ''' a decimal or Decimal.Parse throws.
    ''' </summary>
    Friend Sub Ch7ResUnit_Change()
        Dim off As Integer = ckCh7Stat.Tag

        ' Only the delay field also gets a minimum: it is set to 0 so the load cannot fail, then
        ' raised to one unit step at the current resolution.
        NumCh7TD.Maximum = 999999999
        NumCh7TD.Minimum = 0D
        NumCh7TD.Value = Decimal.Parse(STRINGData(100 + off)) * factor(ResUnits(off))
        ' places holds 4 resolution entries per unit. Example: unit 1 with resolution 2 reads
        ' places(6).
        NumCh7TD.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7TD.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7TD.Maximum = max(ResUnits(off)) * power(ResRes(off))
        NumCh7TD.Minimum = incr(ResUnits(off)) * power(ResRes(off))
        NumCh7TW.Maximum = 999999999
        NumCh7TW.Value = Decimal.Parse(STRINGData(108 + off)) * factor(ResUnits(off))
        NumCh7TW.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7TW.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7TW.Maximum = max(ResUnits(off)) * power(ResRes(off))

        NumCh7TP.Maximum = 999999999
        NumCh7TP.Value = Decimal.Parse(STRINGData(116 + off)) * factor(ResUnits(off))
        NumCh7TP.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7TP.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7TP.Maximum = max(ResUnits(off)) * power(ResRes(off))

        NumCh7PD.Maximum = 999999999
        NumCh7PD.Value = Decimal.Parse(STRINGData(124 + off)) * factor(ResUnits(off))
        NumCh7PD.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7PD.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7PD.Maximum = max(ResUnits(off)) * power(ResRes(off))
        NumCh7PW.Maximum = 999999999
        NumCh7PW.Value = Decimal.Parse(STRINGData(132 + off)) * factor(ResUnits(off))
        NumCh7PW.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7PW.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7PW.Maximum = max(ResUnits(off)) * power(ResRes(off))
        NumCh7PP.Maximum = 999999999
        NumCh7PP.Value = Decimal.Parse(STRINGData(140 + off)) * factor(ResUnits(off))
        NumCh7PP.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7PP.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7PP.Maximum = max(ResUnits(off)) * power(ResRes(off))
        NumCh7PI.Maximum = 999999999
        NumCh7PI.Value = Decimal.Parse(STRINGData(148 + off)) * factor(ResUnits(off))
        NumCh7PI.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7PI.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7PI.Maximum = max(ResUnits(off)) * power(ResRes(off))

        NumCh7ScS.Maximum = 999999999
        NumCh7ScS.Value = Decimal.Parse(STRINGData(156 + off)) * factor(ResUnits(off))
        NumCh7ScS.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7ScS.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7ScS.Maximum = max(ResUnits(off)) * power(ResRes(off))
        NumCh7ScC.Maximum = 999999999
        NumCh7ScC.Value = Decimal.Parse(STRINGData(164 + off)) * factor(ResUnits(off))
        NumCh7ScC.DecimalPlaces = places(ResRes(off) + (ResUnits(off) * 4))
        NumCh7ScC.Increment = incr(ResUnits(off)) * power(ResRes(off)) * power(ResMul(off))
        NumCh7ScC.Maximum = max(ResUnits(off)) * power(ResRes(off))
    End Sub
    ''' <summary>
    ''' Lays out the channel 7 controls for the chosen wave. Index 0 enables both amplitudes,
    ''' bipulse and the interval. Indexes 1 and 6 enable only the positive or negative amplitude.
    ''' Index 2 enables the step-amplitude fields instead. Index 3 swaps those for the time-step
    ''' fields and group and labels them in time units. Any other index leaves the controls
    ''' unchanged.
    ''' </summary>
    Friend Sub CbCh7Wave_Change()
        lbTrainCh7.Text = frmUnitsRes.cbUnitsCh7.Text
        Select Case CbCh7Wave.SelectedIndex
            Case 0
                NumCh7AP.Enabled = True
                NumCh7AN.Enabled = True
                ckCh7BiPulse.Enabled = True
                NumCh7AS.Show()
                NumCh7AC.Show()
                NumCh7AS.Enabled = False
                NumCh7AC.Enabled = False
                NumCh7ScC.Hide()
                NumCh7ScS.Hide()
                gbCh7.Hide()
                lbCh7Init.Text = cbVUnitsCh7.Text
                lbCh7Step.Text = cbVUnitsCh7.Text
                NumCh7PI.Enabled = True
            Case 1
                NumCh7AP.Enabled = True
                NumCh7AN.Enabled = False
                ckCh7BiPulse.Enabled = False
                NumCh7AS.Show()
                NumCh7AC.Show()
                NumCh7AS.Enabled = False
                NumCh7AC.Enabled = False
                NumCh7ScC.Hide()
                NumCh7ScS.Hide()
                gbCh7.Hide()
                lbCh7Init.Text = cbVUnitsCh7.Text
                lbCh7Step.Text = cbVUnitsCh7.Text
                NumCh7PI.Enabled = False
            Case 6
                NumCh7AP.Enabled = False
                NumCh7AN.Enabled = True
                ckCh7BiPulse.Enabled = False
                NumCh7AS.Show()
                NumCh7AC.Show()
                NumCh7AS.Enabled = False
                NumCh7AC.Enabled = False
                NumCh7ScC.Hide()
                NumCh7ScS.Hide()
                gbCh7.Hide()
                lbCh7Init.Text = cbVUnitsCh7.Text
                lbCh7Step.Text = cbVUnitsCh7.Text
                NumCh7PI.Enabled = False
            Case 2
                NumCh7AP.Enabled = False
                NumCh7AN.Enabled = False
                ckCh7BiPulse.Enabled = False
                NumCh7AS.Show()
                NumCh7AC.Show()
                NumCh7AS.Enabled = True
                NumCh7AC.Enabled = True
                NumCh7ScC.Hide()
                NumCh7ScS.Hide()
                gbCh7.Hide()
                lbCh7Init.Text = cbVUnitsCh7.Text
                lbCh7Step.Text = cbVUnitsCh7.Text
                NumCh7PI.Enabled = False
            Case 3
                NumCh7AP.Enabled = True
                NumCh7AN.Enabled = False
                ckCh7BiPulse.Enabled = False
                NumCh7AS.Hide()
                NumCh7AC.Hide()
                NumCh7ScC.Show()
                NumCh7ScS.Show()
                gbCh7.Show()
                lbCh7Init.Text = frmUnitsRes.cbUnitsCh7.Text
                lbCh7Step.Text = frmUnitsRes.cbUnitsCh7.Text
                NumCh7PI.Enabled = False
        End Select
    End Sub
    Private Sub CbCh7Wave_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh7Wave.SelectedIndexChanged
        Dim pos As Integer = CbCh7Wave.Tag
        RemoveHandler CbCh7Wave.SelectedIndexChanged, AddressOf CbCh7Wave_SelectedIndexChanged
        If ckCh7Stat.Checked = True Then
            comm.Sendbyte(ckCh7Stat.Tag, 0)
        End If
        ' Maps list position to device code: 0→0, 1→2, 2→4 and 3→5. Every other position,
        ' including 6, sends 0 like position 0.
        Select Case CByte(CbCh7Wave.SelectedIndex)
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
        ' The layout is refreshed before CheckTimes so the timing check runs against the new wave
        ' selection.
        CbCh7Wave_Change()
        If Ch7CheckTimes() = "" And ckCh7Stat.Checked = True Then
            comm.Sendbyte(ckCh7Stat.Tag, 1)
        End If
        AddHandler CbCh7Wave.SelectedIndexChanged, AddressOf CbCh7Wave_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' A radio button raises CheckedChanged both when it gains and when it loses the check, so the
    ''' slot is resent as 1 or 0 either way.
    ''' </summary>
    Private Sub rbCh7Sdec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCh7Sdec.CheckedChanged
        Dim pos As Integer = rbCh7Sdec.Tag
        RemoveHandler rbCh7Sdec.CheckedChanged, AddressOf rbCh7Sdec_CheckedChanged
        If rbCh7Sdec.Checked Then
            BYTEData(pos) = 1
        Else
            BYTEData(pos) = 0
        End If
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler rbCh7Sdec.CheckedChanged, AddressOf rbCh7Sdec_CheckedChanged
    End Sub
    ''' <summary>
    ''' Shared by the trigger, sync and gate combos; each sends its list position as-is to the slot
    ''' in its Tag. Unlike the wave handler, the channel is resumed whenever its checkbox is
    ''' checked, without a timing check.
    ''' </summary>
    Private Sub Ch7Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCh7Trig.SelectedIndexChanged, CbCh7Sync.SelectedIndexChanged, CbCh7Gate.SelectedIndexChanged
        Dim s As ComboBox = CType(sender, ComboBox)
        RemoveHandler s.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
        If ckCh7Stat.Checked = True Then
            comm.Sendbyte(ckCh7Stat.Tag, 0)
        End If
        Dim pos As Integer = s.Tag
        BYTEData(pos) = s.SelectedIndex
        comm.Sendbyte(pos, BYTEData(pos))
        Ch7ManTrigCheck()
        If ckCh7Stat.Checked = True Then
            comm.Sendbyte(ckCh7Stat.Tag, 1)
        End If
        AddHandler s.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' The manual-trigger button is shown only for trigger mode 1.
    ''' </summary>
    Friend Sub Ch7ManTrigCheck()
        If CbCh7Trig.SelectedIndex = 1 Then
            btnCh7Mtrig.Visible = True
        Else
            btnCh7Mtrig.Visible = False
        End If
    End Sub
    Private Sub NumCh7TrNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh7TrNum.ValueChanged
        Dim pos As Integer = NumCh7TrNum.Tag
        RemoveHandler NumCh7TrNum.ValueChanged, AddressOf NumCh7TrNum_ValueChanged
        ' The Decimal value is converted to a byte, so the control's range must stay within 0..255
        ' or the conversion throws.
        BYTEData(pos) = NumCh7TrNum.Value
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler NumCh7TrNum.ValueChanged, AddressOf NumCh7TrNum_ValueChanged
    End Sub
    ''' <summary>
    ''' Spinner clicks end in MouseUp, so this commits arrow-button changes. All nine time fields
    ''' share this handler and are detached together so the update path cannot re-enter it.
    ''' </summary>
    Private Sub Ch7Time_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh7TD.MouseUp, NumCh7TW.MouseUp, NumCh7TP.MouseUp, NumCh7PW.MouseUp, NumCh7PP.MouseUp, NumCh7PI.MouseUp, NumCh7PD.MouseUp, NumCh7ScS.MouseUp, NumCh7ScC.MouseUp
        RemoveHandler NumCh7TD.MouseUp, AddressOf Ch7Time_MouseUp
        RemoveHandler NumCh7TW.MouseUp, AddressOf Ch7Time_MouseUp
        RemoveHandler NumCh7TP.MouseUp, AddressOf Ch7Time_MouseUp
        RemoveHandler NumCh7PW.MouseUp, AddressOf Ch7Time_MouseUp
        RemoveHandler NumCh7PP.MouseUp, AddressOf Ch7Time_MouseUp
        RemoveHandler NumCh7PD.MouseUp, AddressOf Ch7Time_MouseUp
        RemoveHandler NumCh7PI.MouseUp, AddressOf Ch7Time_MouseUp
        RemoveHandler NumCh7ScS.MouseUp, AddressOf Ch7Time_MouseUp
        RemoveHandler NumCh7ScC.MouseUp, AddressOf Ch7Time_MouseUp
        Dim d As Decimal
        Dim s As NumericUpDown = CType(sender, NumericUpDown)
        Dim pos As Integer = s.Tag
        Dim parsed As Boolean = Decimal.TryParse(s.Text, d)
        ' The entry is converted to the stored unit without rounding. Example: "2.5" with factor
        ' 1000 gives "0.0025".
        Dim str As String = (d / factor(frmUnitsRes.cbUnitsCh7.SelectedIndex)).ToString
        ' The comparison is textual, so Ch7TimeChange runs only for parseable text that differs
        ' from the stored string.
        If parsed And STRINGData(pos) <> str Then
            Ch7TimeChange(pos, str, sender)
        End If
        AddHandler NumCh7TD.MouseUp, AddressOf Ch7Time_MouseUp
        AddHandler NumCh7TW.MouseUp, AddressOf Ch7Time_MouseUp
        AddHandler NumCh7TP.MouseUp, AddressOf Ch7Time_MouseUp
        AddHandler NumCh7PW.MouseUp, AddressOf Ch7Time_MouseUp
        AddHandler NumCh7PP.MouseUp, AddressOf Ch7Time_MouseUp
        AddHandler NumCh7PD.MouseUp, AddressOf Ch7Time_MouseUp
        AddHandler NumCh7PI.MouseUp, AddressOf Ch7Time_MouseUp
        AddHandler NumCh7ScS.MouseUp, AddressOf Ch7Time_MouseUp
        AddHandler NumCh7ScC.MouseUp, AddressOf Ch7Time_MouseUp
    End Sub
    Private Sub Ch7Times_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh7TD.KeyUp, NumCh7TW.KeyUp, NumCh7TP.KeyUp, NumCh7PW.KeyUp, NumCh7PP.KeyUp, NumCh7PI.KeyUp, NumCh7PD.KeyUp, NumCh7ScS.KeyUp, NumCh7ScC.KeyUp
        RemoveHandler NumCh7TD.KeyUp, AddressOf Ch7Times_KeyUp
        RemoveHandler NumCh7TW.KeyUp, AddressOf Ch7Times_KeyUp
        RemoveHandler NumCh7TP.KeyUp, AddressOf Ch7Times_KeyUp
        RemoveHandler NumCh7PW.KeyUp, AddressOf Ch7Times_KeyUp
        RemoveHandler NumCh7PP.KeyUp, AddressOf Ch7Times_KeyUp
        RemoveHandler NumCh7PD.KeyUp, AddressOf Ch7Times_KeyUp
        RemoveHandler NumCh7PI.KeyUp, AddressOf Ch7Times_KeyUp
        RemoveHandler NumCh7ScS.KeyUp, AddressOf Ch7Times_KeyUp
        RemoveHandler NumCh7ScC.KeyUp, AddressOf Ch7Times_KeyUp
        ' Only Enter and the arrow keys commit; other keystrokes just edit the text until one of
        ' these is pressed or the spinner is clicked.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Dim d As Decimal
            Dim s As NumericUpDown = CType(sender, NumericUpDown)
            Dim pos As Integer = s.Tag
            Dim parsed As Boolean = Decimal.TryParse(s.Text, d)
            Dim str As String = (d / factor(frmUnitsRes.cbUnitsCh7.SelectedIndex)).ToString
            If parsed And STRINGData(pos) <> str Then
                Ch7TimeChange(pos, str, sender)
            End If
        End If
        AddHandler NumCh7TD.KeyUp, AddressOf Ch7Times_KeyUp
        AddHandler NumCh7TW.KeyUp, AddressOf Ch7Times_KeyUp
        AddHandler NumCh7TP.KeyUp, AddressOf Ch7Times_KeyUp
        AddHandler NumCh7PW.KeyUp, AddressOf Ch7Times_KeyUp
        AddHandler NumCh7PP.KeyUp, AddressOf Ch7Times_KeyUp
        AddHandler NumCh7PD.KeyUp, AddressOf Ch7Times_KeyUp
        AddHandler NumCh7PI.KeyUp, AddressOf Ch7Times_KeyUp
        AddHandler NumCh7ScS.KeyUp, AddressOf Ch7Times_KeyUp
        AddHandler NumCh7ScC.KeyUp, AddressOf Ch7Times_KeyUp
    End Sub
#End Region

#End Region

End Class
