' Binds the channel 7 and channel 8 controls of the panel to the shared STRINGData, WORDData and
' BYTEData arrays, and pushes each change to the instrument through comm; each control's Tag gives
' its slot. Time boxes are divided by factor to turn the shown unit into the stored one. Voltages
' are stored as Value × vf + 32768, and combo, check and radio boxes are stored as bytes. While a
' setting is rewritten, the channel is usually paused by sending 0 to its status slot and resumed
' with 1 afterwards. The square pulse and square train options derive pulse period, train period
' and train width from the other times, and the CheckTimes functions then test the timing rules
' and set the status icon. Most handlers detach themselves while they run and reattach at the end,
' so the control changes they cause don't re-enter them.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits a typed time when focus leaves any of the nine channel 7 time boxes. The shown value
    ''' is converted to the stored unit with factor(frmUnitsRes.cbUnitsCh7.SelectedIndex).
    ''' Ch7TimeChange is called only when the resulting text differs from STRINGData at the box's
    ''' Tag, so leaving an unchanged box sends nothing.
    ''' </summary>
    Private Sub Ch7Times_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh7TD.Leave, NumCh7TW.Leave, NumCh7TP.Leave, NumCh7PW.Leave, NumCh7PP.Leave, NumCh7PD.Leave, NumCh7PI.Leave, NumCh7ScS.Leave, NumCh7ScC.Leave
        Dim pos As Integer
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        Dim data As Decimal
        Dim entry As String

        ' All nine Leave handlers are detached before Ch7TimeChange runs, because it can rewrite
        ' and disable NumCh7PP, NumCh7TP and NumCh7TW. A Leave raised by those changes is
        ' therefore not handled a second time.
        RemoveHandler NumCh7TD.Leave, AddressOf Ch7Times_Leave
        RemoveHandler NumCh7TW.Leave, AddressOf Ch7Times_Leave
        RemoveHandler NumCh7TP.Leave, AddressOf Ch7Times_Leave
        RemoveHandler NumCh7PW.Leave, AddressOf Ch7Times_Leave
        RemoveHandler NumCh7PP.Leave, AddressOf Ch7Times_Leave
        RemoveHandler NumCh7PD.Leave, AddressOf Ch7Times_Leave
        RemoveHandler NumCh7PI.Leave, AddressOf Ch7Times_Leave
        RemoveHandler NumCh7ScS.Leave, AddressOf Ch7Times_Leave
        RemoveHandler NumCh7ScC.Leave, AddressOf Ch7Times_Leave

        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        pos = UpDownBoxBase.Tag
        If UpDownBoxBase.Text <> "" Then data = UpDownBoxBase.Value
        ' TryParse overwrites the value taken from Value on the line above. When Text does not
        ' parse, including an empty Text, data ends as 0, and that 0 is what gets compared and
        ' sent.
        Decimal.TryParse(UpDownBoxBase.Text, data)

        ' For example, with a factor entry of 1000 and 2.5 in the box, entry is "0.0025". The test
        ' below compares text, not numbers.
        entry = (data / factor(frmUnitsRes.cbUnitsCh7.SelectedIndex)).ToString()
        If STRINGData(pos) <> entry Then Ch7TimeChange(pos, entry, sender)

        AddHandler NumCh7TD.Leave, AddressOf Ch7Times_Leave
        AddHandler NumCh7TW.Leave, AddressOf Ch7Times_Leave
        AddHandler NumCh7TP.Leave, AddressOf Ch7Times_Leave
        AddHandler NumCh7PW.Leave, AddressOf Ch7Times_Leave
        AddHandler NumCh7PP.Leave, AddressOf Ch7Times_Leave
        AddHandler NumCh7PD.Leave, AddressOf Ch7Times_Leave
        AddHandler NumCh7PI.Leave, AddressOf Ch7Times_Leave
        AddHandler NumCh7ScS.Leave, AddressOf Ch7Times_Leave
        AddHandler NumCh7ScC.Leave, AddressOf Ch7Times_Leave
    End Sub
    ''' <summary>
    ''' Stores and sends one time slot, then applies whichever square pulse or square train
    ''' derivations depend on it. It then refreshes the readouts through Update_TimeCalc and reruns
    ''' Ch7CheckTimes. When ckCh7Stat is checked, the channel is held off on the instrument for the
    ''' whole update.
    ''' </summary>
    Private Sub Ch7TimeChange(ByVal pos As Integer, ByVal time As String, ByVal sender As Object)
        If ckCh7Stat.Checked Then comm.Sendbyte(ckCh7Stat.Tag, 0)
        STRINGData(pos) = time

        comm.SendString(pos, STRINGData(pos))
        ' The ranges are the 8-slot blocks that Ch8ResUnit_Change reads: &H64 train delay, &H7C
        ' pulse delay, &H84 pulse width, &H8C pulse period and &H94 interphase. Each branch shifts
        ' pos onto the pulse-period slot of the same channel; for example, &H64 + 40 = &H8C and
        ' &H94 − 8 = &H8C.
        If ckCh7SquareAll.Checked And ckCh7SquarePW.Checked Then
            If pos > &H83 And pos < &H8C Then
                ' Ch7Allchange reads NumCh7PP.Text, so it has to run after Ch7PWchange has shown
                ' the new period there. Swapping the two calls would build the train from the old
                ' period.
                Ch7PWchange(pos + 8)
                Ch7Allchange(pos + 8)
            ElseIf pos > &H7B And pos < &H84 Then
                Ch7PWchange(pos + 16)
                Ch7Allchange(pos + 16)
            ElseIf pos > &H93 And pos < &H9C Then
                Ch7PWchange(pos - 8)
                Ch7Allchange(pos - 8)
            ElseIf pos > &H63 And pos < &H6C Then
                Ch7Allchange(pos + 40)
            End If
        ElseIf ckCh7SquareAll.Checked Then
            ' Here a pulse-period edit (&H8C–&H93) drives the train values directly. The branch
            ' above has no case for that block, because while ckCh7SquarePW is checked,
            ' Ch7PWchange keeps NumCh7PP disabled.
            If pos > &H8B And pos < &H94 Then
                Ch7Allchange(pos)
            ElseIf pos > &H63 And pos < &H6C Then
                Ch7Allchange(pos + 40)
            End If

        ElseIf ckCh7SquarePW.Checked Then
            ' With only square PW on, a width, delay or interphase edit recomputes the pulse
            ' period, and the train boxes are left as they are.
            If pos > &H83 And pos < &H8C Then
                Ch7PWchange(pos + 8)
            ElseIf pos > &H7B And pos < &H84 Then
                Ch7PWchange(pos + 16)
            ElseIf pos > &H93 And pos < &H9C Then
                Ch7PWchange(pos - 8)
            End If
        End If
        ' The channel is resumed here whether or not the new times are valid. Ch7CheckTimes, two
        ' lines below, sends 0 again when a rule fails.
        If ckCh7Stat.Checked Then comm.Sendbyte(ckCh7Stat.Tag, 1)
        Update_TimeCalc(sender)
        Ch7CheckTimes()

    End Sub

    ''' <summary>
    ''' Voltage boxes commit on mouse release, on Return, Up or Down, and on focus loss, and all
    ''' three paths go through Ch7VoltsChanged. Because that method sends only when the stored word
    ''' changes, the overlapping triggers do not resend an unchanged value. Only the sending box's
    ''' handler is detached here, whereas the time handlers detach all nine.
    ''' </summary>
    Private Sub Ch7Volts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh7AO.MouseUp, NumCh7AN.MouseUp, NumCh7AC.MouseUp, NumCh7AP.MouseUp, NumCh7AS.MouseUp
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        RemoveHandler UpDownBoxBase.MouseUp, AddressOf Ch7Volts_MouseUp
        Ch7VoltsChanged(sender)
        AddHandler UpDownBoxBase.MouseUp, AddressOf Ch7Volts_MouseUp
    End Sub
    Private Sub Ch7Volts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh7AO.KeyUp, NumCh7AN.KeyUp, NumCh7AC.KeyUp, NumCh7AP.KeyUp, NumCh7AS.KeyUp
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        RemoveHandler UpDownBoxBase.KeyUp, AddressOf Ch7Volts_KeyUp
        ' Other keys, typed digits among them, leave the value uncommitted until one of these keys
        ' is pressed or the box loses focus.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then Ch7VoltsChanged(sender)
        AddHandler UpDownBoxBase.KeyUp, AddressOf Ch7Volts_KeyUp
    End Sub

    Private Sub Ch7Volts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh7AO.Leave, NumCh7AN.Leave, NumCh7AC.Leave, NumCh7AP.Leave, NumCh7AS.Leave
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        RemoveHandler UpDownBoxBase.Leave, AddressOf Ch7Volts_Leave
        Ch7VoltsChanged(sender)
        AddHandler UpDownBoxBase.Leave, AddressOf Ch7Volts_Leave
    End Sub

    ''' <summary>
    ''' Turning the option on mirrors the amplitude at once: WORDData(pos + 8) becomes 65536 −
    ''' WORDData(pos). With a vf entry of 1000, 35268 (2.5) becomes 30268 (−2.5). Because pos is
    ''' this checkbox's Tag, that Tag has to hold the slot of the amplitude being mirrored, the one
    ''' whose +8 neighbour NumCh7AN shows. Turning the option off only unlocks NumCh7AN and keeps
    ''' its value.
    ''' </summary>
    Private Sub ckCh7BiPulse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh7BiPulse.CheckedChanged
        Dim chkBoxBase As System.Windows.Forms.CheckBox
        chkBoxBase = CType(sender, System.Windows.Forms.CheckBox)
        Dim pos As Integer = chkBoxBase.Tag
        If ckCh7BiPulse.Checked Then

            WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
            NumCh7AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh7.SelectedIndex)
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh7AN.Enabled = False
        Else
            NumCh7AN.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Stores a voltage box as an offset word: Value × vf(cbVUnitsCh7.SelectedIndex) + 32768,
    ''' rounded to a whole number by the implicit Integer conversion, so 0 maps to 32768. For
    ''' example, 2.5 with a vf entry of 1000 gives 35268. The word is stored and sent only when it
    ''' differs from WORDData at the box's Tag.
    ''' </summary>
    Private Sub Ch7VoltsChanged(ByVal sender As Object)
        Dim pos As Integer
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        Dim data As Integer

        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        pos = UpDownBoxBase.Tag

        data = UpDownBoxBase.Value * vf(cbVUnitsCh7.SelectedIndex) + 32768
        If WORDData(pos) <> data Then
            ' This is recomputed from Value and gives the same number as data above.
            WORDData(pos) = UpDownBoxBase.Value * vf(cbVUnitsCh7.SelectedIndex) + 32768  'setting the usbudint value in the datafile
            comm.SendWord(pos, WORDData(pos))
            ' Only an edit of NumCh7AP updates the mirror. Edits to the other boxes leave NumCh7AN
            ' alone while the option is checked.
            If ckCh7BiPulse.Checked And UpDownBoxBase Is NumCh7AP Then
                WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
                NumCh7AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh7.SelectedIndex)
                comm.SendWord(pos + 8, WORDData(pos + 8))
                NumCh7AN.Enabled = False
            ElseIf Not ckCh7BiPulse.Checked Then
                NumCh7AN.Enabled = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Tests the timing rules on the values shown in the channel 7 boxes and returns the long
    ''' messages joined together, or "" when every rule passes; callers treat "" as a pass. The
    ''' short codes replace frmMain.StatTime's text, so a passing run clears it. For example, PW 1,
    ''' PI 0.5 and PD 2 require PP ≥ 4.5 at wave index 0; at any other index, PP must be greater
    ''' than 3.
    ''' </summary>
    Private Function Ch7CheckTimes() As String
        Dim bCheck As Boolean = False
        Dim Terr, Serr As String
        Serr = "" : Terr = ""
        If CbCh7Wave.SelectedIndex = 0 Then 'square wave

            ' At index 0, a period exactly equal to the sum passes. The other branch uses <=, so
            ' there equality fails.
            If NumCh7PP.Value < 2 * NumCh7PW.Value + NumCh7PI.Value + NumCh7PD.Value Then
                bCheck = True
                Serr = Serr & "Pulse Period must be > 2 * Pulse Width + Pulse Interphase + Pulse Delay. " & vbCrLf
                Terr = Terr & "PP>=2*PW+PI+PD "
            End If
        Else

            If NumCh7PP.Value <= NumCh7PW.Value + NumCh7PD.Value Then
                bCheck = True
                Serr = Serr & "Pulse Period must be >  Pulse Width + Pulse Delay. " & vbCrLf
                Terr = Terr & "PP>=PW+PD "
            End If
        End If
        ' The width rule and both train rules apply to every wave index.
        If NumCh7PW.Value = 0 Then
            Serr = Serr & "Pulse Width must be greater than 0. " & vbCrLf
            bCheck = True
            Terr = Terr & "PW=0 "
        End If
        If NumCh7TW.Value < NumCh7PP.Value Then
            Serr = Serr & "Train Width must be > or = Pulse Period " & vbCrLf
            bCheck = True
            Terr = Terr & "TW>=PP "
        End If
        If NumCh7TP.Value < NumCh7TW.Value + NumCh7TD.Value Then
            Serr = Serr & "Train Period must be > or =  Train Width + Train Delay  " & vbCrLf
            bCheck = True
            Terr = Terr & "TP>=TW+TD "
        End If
        ' The status image doubles as state. The channel is resumed only when the previous run
        ' left warningImage, so two passing runs in a row don't send 1 twice. The test uses Is, so
        ' it depends on warningImage being the very object assigned here.
        If bCheck Then
            Me.imgCh7Status.Image = warningImage
            If ckCh7Stat.Checked Then comm.Sendbyte(ckCh7Stat.Tag, 0)
        Else
            If ckCh7Stat.Checked And Me.imgCh7Status.Image Is warningImage Then comm.Sendbyte(ckCh7Stat.Tag, 1)

            Me.imgCh7Status.Image = My.Resources.check_30
        End If
        frmMain.StatTime.Text = Terr

        Return Serr
    End Function

    Private Sub imgCh7Status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgCh7Status.Click
        Dim strError As String = Ch7CheckTimes()
        ' Each message ends with vbCrLf, so any failure yields more than 2 characters, and a
        ' passing "" shows no box.
        If strError.Length > 2 Then MsgBox(strError, MsgBoxStyle.OkOnly, "Timing Error")
    End Sub


    ''' <summary>
    ''' The checkbox's Tag is passed on as the pulse-period slot that Ch7PWchange writes. Checking
    ''' it recomputes the period at once; unchecking it only unlocks NumCh7PP.
    ''' </summary>
    Private Sub ckCh7SquarePW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh7SquarePW.CheckedChanged
        Dim chkBoxBase As System.Windows.Forms.CheckBox
        chkBoxBase = CType(sender, System.Windows.Forms.CheckBox)
        Dim pos As Integer = chkBoxBase.Tag
        Ch7PWchange(pos)
    End Sub
    ''' <summary>
    ''' While square PW is on, derives the pulse period from width, delay and, at CbCh7Wave index 0
    ''' only, interphase. It then stores and sends the period at pos, shows it in NumCh7PP and locks
    ''' that box. For example, with a factor entry of 1000, PW 2, PI 1 and PD 0.5 give 0.0055, which
    ''' rounds to 0.006 in the stored unit, so the box shows 6 rather than 5.5. Box text that fails
    ''' to parse counts as 0.
    ''' </summary>
    Private Sub Ch7PWchange(ByVal pos As Integer)
        Dim pwidth, pinterph, pdelay As Decimal    'variables

        If ckCh7SquarePW.Checked Then 'square wave
            If ckCh7Stat.Checked Then comm.Sendbyte(ckCh7Stat.Tag, 0)

            Decimal.TryParse(Me.NumCh7PW.Text, pwidth)
            Decimal.TryParse(Me.NumCh7PD.Text, pdelay)

            If CbCh7Wave.SelectedIndex = 0 Then
                Decimal.TryParse(Me.NumCh7PI.Text, pinterph)
            Else : pinterph = 0
            End If
            STRINGData(pos) = Math.Round((pwidth * 2 + pinterph + pdelay) / factor(frmUnitsRes.cbUnitsCh7.SelectedIndex), 3).ToString()
            comm.SendString(pos, STRINGData(pos))
            ' The stored value, in the unit shown, is written back into Value.
            Me.NumCh7PP.Value = Decimal.Parse(STRINGData(pos)) * factor(frmUnitsRes.cbUnitsCh7.SelectedIndex)
            Me.NumCh7PP.Enabled = False

            ' The channel is resumed only when all rules pass. Otherwise it stays off, since
            ' Ch7CheckTimes has just sent 0.
            If Ch7CheckTimes() = "" And ckCh7Stat.Checked Then comm.Sendbyte(ckCh7Stat.Tag, 1)
        Else
            Me.NumCh7PP.Enabled = True
        End If
    End Sub
    Private Sub ckCh7SquareAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh7SquareAll.CheckedChanged
        Dim chkBoxBase As System.Windows.Forms.CheckBox
        chkBoxBase = CType(sender, System.Windows.Forms.CheckBox)
        Dim pos As Integer = chkBoxBase.Tag
        Ch7Allchange(pos)
    End Sub
    ''' <summary>
    ''' pos is the pulse-period slot; pos − 24 is train period and pos − 32 is train width, matching
    ''' bases 140, 116 and 108 in Ch8ResUnit_Change. With a factor entry of 1000, PP 6 and TD 10
    ''' store 0.016 and 0.006 and show 16 and 6. NumCh7PP.Text is read, so the period has to be
    ''' current before this runs.
    ''' </summary>
    Private Sub Ch7Allchange(ByVal pos As Integer)
        Dim period, delay As Decimal    'variables

        If ckCh7SquareAll.Checked Then 'square wave
            If ckCh7Stat.Checked Then comm.Sendbyte(ckCh7Stat.Tag, 0)

            Decimal.TryParse(Me.NumCh7PP.Text, period)
            Decimal.TryParse(Me.NumCh7TD.Text, delay)

            STRINGData(pos - 24) = Math.Round((period + delay) / factor(frmUnitsRes.cbUnitsCh7.SelectedIndex), 3).ToString()
            STRINGData(pos - 32) = Math.Round(period / factor(frmUnitsRes.cbUnitsCh7.SelectedIndex), 3).ToString()

            comm.SendString(pos - 24, STRINGData(pos - 24))
            Me.NumCh7TP.Value = Decimal.Parse(STRINGData(pos - 24)) * factor(frmUnitsRes.cbUnitsCh7.SelectedIndex)
            Me.NumCh7TP.Enabled = False
            comm.SendString(pos - 32, STRINGData(pos - 32))
            Me.NumCh7TW.Value = Decimal.Parse(STRINGData(pos - 32)) * factor(frmUnitsRes.cbUnitsCh7.SelectedIndex)
            Me.NumCh7TW.Enabled = False
            If Ch7CheckTimes() = "" And ckCh7Stat.Checked Then comm.Sendbyte(ckCh7Stat.Tag, 1)
        Else
            Me.NumCh7TP.Enabled = True
            Me.NumCh7TW.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Writes 1 at the button's slot and selects trigger index 1. If that index actually changes,
    ''' Ch8Combo_SelectedIndexChanged also sends the trigger byte and keeps the button visible. The
    ''' sound plays only when frmOptions.rbOn is checked, frmMain.Disable is visible and channel 8
    ''' is on; Background lets the handler return without waiting for it.
    ''' </summary>
    Private Sub btnCh8Mtrig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCh8Mtrig.Click
        Dim pos As Integer = btnCh8Mtrig.Tag
        RemoveHandler btnCh8Mtrig.Click, AddressOf btnCh8Mtrig_Click
        BYTEData(pos) = 1
        CbCh8Trig.SelectedIndex = 1
        comm.Sendbyte(pos, BYTEData(pos))
        If frmOptions.rbOn.Checked And frmMain.Disable.Visible And ckCh8Stat.Checked Then My.Computer.Audio.Play(My.Resources.SOUND713, AudioPlayMode.Background)
        AddHandler btnCh8Mtrig.Click, AddressOf btnCh8Mtrig_Click
    End Sub

    ''' <summary>
    ''' Sends 1 or 0 to the same Tag slot that every other handler uses to pause and resume channel
    ''' 8. The gray image variants are chosen while frmMain.Enable is visible.
    ''' </summary>
    Private Sub ckCh8Stat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh8Stat.CheckedChanged
        Dim pos As Integer = ckCh8Stat.Tag
        RemoveHandler ckCh8Stat.CheckedChanged, AddressOf ckCh8Stat_CheckedChanged

        If ckCh8Stat.Checked = True Then
            If frmMain.Enable.Visible = True Then ckCh8Stat.Image = My.Resources.pause_gray_30 Else ckCh8Stat.Image = My.Resources.pause_30
            lbChCh8.Image = My.Resources.onCh8
            BYTEData(pos) = 1
            comm.Sendbyte(pos, BYTEData(pos))
        Else
            If frmMain.Enable.Visible = True Then ckCh8Stat.Image = My.Resources.play_green__30_gray Else ckCh8Stat.Image = My.Resources.play_green_30
            lbChCh8.Image = My.Resources.offCh8
            BYTEData(pos) = 0
            comm.Sendbyte(pos, BYTEData(pos))
        End If
        AddHandler ckCh8Stat.CheckedChanged, AddressOf ckCh8Stat_CheckedChanged


    End Sub
    ''' <summary>
    ''' The order matters: the time boxes are first reloaded in the new unit, and then the layout
    ''' copies the new unit name into lbTrainCh8 and the step labels.
    ''' </summary>
    Friend Sub Ch8Units_Changed()
        Ch8ResUnit_Change()
        CbCh8Wave_Change()
    End Sub
    ''' <summary>
    ''' The slots are ckCh8Stat.Tag plus 0 for AO, 8 for AP, 16 for AN, 24 for AC and 32 for AS.
    ''' Each box is widened to ±99999 before Value is set, because NumericUpDown rejects a Value
    ''' outside the current limits and the old unit's limits may not fit the converted number. Then
    ''' the real limits are applied, and NumericUpDown clamps Value into them. For example, word
    ''' 30268 with a vf entry of 1000 shows −2.5.
    ''' </summary>
    Private Sub cbVUnitsCh8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVUnitsCh8.SelectedIndexChanged
        Dim pos As Integer = ckCh8Stat.Tag
        NumCh8AO.Maximum = 99999
        NumCh8AO.Minimum = -99999
        NumCh8AO.Value = (WORDData(0 + pos) - 32768) / vf(cbVUnitsCh8.SelectedIndex)
        ' NumCh8AO alone takes its limits from vmxo and vmno; the other four use vmx and vmn.
        NumCh8AO.Maximum = vmxo(cbVUnitsCh8.SelectedIndex)
        NumCh8AO.Minimum = vmno(cbVUnitsCh8.SelectedIndex)

        NumCh8AO.DecimalPlaces = vp(cbVUnitsCh8.SelectedIndex)
        NumCh8AO.Increment = vi(cbVUnitsCh8.SelectedIndex)

        NumCh8AP.Maximum = 99999
        NumCh8AP.Minimum = -99999
        NumCh8AP.Value = (WORDData(8 + pos) - 32768) / vf(cbVUnitsCh8.SelectedIndex)
        NumCh8AP.Maximum = vmx(cbVUnitsCh8.SelectedIndex)
        NumCh8AP.Minimum = vmn(cbVUnitsCh8.SelectedIndex)

        NumCh8AP.DecimalPlaces = vp(cbVUnitsCh8.SelectedIndex)
        NumCh8AP.Increment = vi(cbVUnitsCh8.SelectedIndex)

        NumCh8AN.Maximum = 99999
        NumCh8AN.Minimum = -99999
        NumCh8AN.Value = (WORDData(16 + pos) - 32768) / vf(cbVUnitsCh8.SelectedIndex)
        NumCh8AN.DecimalPlaces = vp(cbVUnitsCh8.SelectedIndex)
        NumCh8AN.Increment = vi(cbVUnitsCh8.SelectedIndex)
        NumCh8AN.Maximum = vmx(cbVUnitsCh8.SelectedIndex)
        NumCh8AN.Minimum = vmn(cbVUnitsCh8.SelectedIndex)


        NumCh8AC.Maximum = 99999
        NumCh8AC.Minimum = -99999

        NumCh8AC.Value = (WORDData(24 + pos) - 32768) / vf(cbVUnitsCh8.SelectedIndex)
        NumCh8AC.DecimalPlaces = vp(cbVUnitsCh8.SelectedIndex)
        NumCh8AC.Increment = vi(cbVUnitsCh8.SelectedIndex)
        NumCh8AC.Maximum = vmx(cbVUnitsCh8.SelectedIndex)
        NumCh8AC.Minimum = vmn(cbVUnitsCh8.SelectedIndex)


        NumCh8AS.Maximum = 99999
        NumCh8AS.Minimum = -99999

        NumCh8AS.Value = (WORDData(32 + pos) - 32768) / vf(cbVUnitsCh8.SelectedIndex)
        NumCh8AS.DecimalPlaces = vp(cbVUnitsCh8.SelectedIndex)
        NumCh8AS.Increment = vi(cbVUnitsCh8.SelectedIndex)
        NumCh8AS.Maximum = vmx(cbVUnitsCh8.SelectedIndex)
        NumCh8AS.Minimum = vmn(cbVUnitsCh8.SelectedIndex)

        CbCh8Wave_Change()
    End Sub
    ''' <summary>
    ''' Reloads the nine time boxes from STRINGData at base + ckCh8Stat.Tag, with bases 100, 108,
    ''' 116, 124, 132, 140, 148, 156 and 164, each 8 apart. Each Value is the stored text ×
    ''' factor(ResUnits(pos)), so every slot must hold text that Decimal.Parse accepts. Maximum is
    ''' widened first so the new Value isn't rejected. DecimalPlaces comes from places at ResRes +
    ''' ResUnits × 4, so ResUnits 2 with ResRes 1 reads places(9).
    ''' </summary>
    Friend Sub Ch8ResUnit_Change()
        Dim pos As Integer = ckCh8Stat.Tag

        NumCh8TD.Maximum = 999999999
        NumCh8TD.Minimum = 0
        NumCh8TD.Value = Decimal.Parse(STRINGData(100 + pos)) * factor(ResUnits(pos))
        NumCh8TD.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8TD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8TD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
        ' Only NumCh8TD gets its Minimum raised, to one step without the ResMul term. The other
        ' boxes keep whatever Minimum they already have.
        NumCh8TD.Minimum = incr(ResUnits(pos)) * power(ResRes(pos))
        NumCh8TW.Maximum = 999999999
        NumCh8TW.Value = Decimal.Parse(STRINGData(108 + pos)) * factor(ResUnits(pos))
        NumCh8TW.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8TW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8TW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))


        NumCh8TP.Maximum = 999999999
        NumCh8TP.Value = Decimal.Parse(STRINGData(116 + pos)) * factor(ResUnits(pos))
        NumCh8TP.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8TP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8TP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))


        NumCh8PD.Maximum = 999999999
        NumCh8PD.Value = Decimal.Parse(STRINGData(124 + pos)) * factor(ResUnits(pos))
        NumCh8PD.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8PD.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8PD.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh8PW.Maximum = 999999999
        NumCh8PW.Value = Decimal.Parse(STRINGData(132 + pos)) * factor(ResUnits(pos))
        NumCh8PW.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8PW.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8PW.Maximum = max(ResUnits(pos)) * power(ResRes(pos))

        NumCh8PP.Maximum = 999999999
        NumCh8PP.Value = Decimal.Parse(STRINGData(140 + pos)) * factor(ResUnits(pos))
        NumCh8PP.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8PP.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8PP.Maximum = max(ResUnits(pos)) * power(ResRes(pos))


        NumCh8PI.Maximum = 999999999
        NumCh8PI.Value = Decimal.Parse(STRINGData(148 + pos)) * factor(ResUnits(pos))
        NumCh8PI.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8PI.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8PI.Maximum = max(ResUnits(pos)) * power(ResRes(pos))


        NumCh8ScS.Maximum = 999999999
        NumCh8ScS.Value = Decimal.Parse(STRINGData(156 + pos)) * factor(ResUnits(pos))
        NumCh8ScS.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8ScS.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8ScS.Maximum = max(ResUnits(pos)) * power(ResRes(pos))


        NumCh8ScC.Maximum = 999999999
        NumCh8ScC.Value = Decimal.Parse(STRINGData(164 + pos)) * factor(ResUnits(pos))
        NumCh8ScC.DecimalPlaces = places(ResRes(pos) + ResUnits(pos) * 4)
        NumCh8ScC.Increment = incr(ResUnits(pos)) * power(ResRes(pos)) * power(ResMul(pos))
        NumCh8ScC.Maximum = max(ResUnits(pos)) * power(ResRes(pos))
    End Sub
    ''' <summary>
    ''' Sets which voltage and step boxes are shown and enabled for the chosen wave index. Index 3
    ''' shows ScS, ScC and gbCh8, hides AS and AC, and labels the initial and step values in the
    ''' time unit. The other handled indices label them in the voltage unit. Interphase is enabled
    ''' only at index 0, the one index where the CheckTimes functions count it. Indices 4 and 5
    ''' match no Case and leave the layout as it is.
    ''' </summary>
    Friend Sub CbCh8Wave_Change()

        lbTrainCh8.Text = frmUnitsRes.cbUnitsCh8.Text
        Select Case CbCh8Wave.SelectedIndex
            Case 0 'sine
                NumCh8AP.Enabled = True
                NumCh8AN.Enabled = True
                ckCh8BiPulse.Enabled = True
                NumCh8AS.Show()
                NumCh8AC.Show()
                NumCh8AS.Enabled = False
                NumCh8AC.Enabled = False
                NumCh8ScC.Hide()
                NumCh8ScS.Hide()
                Me.gbCh8.Hide()
                lbCh8Init.Text = cbVUnitsCh8.Text
                lbCh8Step.Text = cbVUnitsCh8.Text
                NumCh8PI.Enabled = True
            Case 1 ' square

                NumCh8AP.Enabled = True
                NumCh8AN.Enabled = False
                ckCh8BiPulse.Enabled = False
                NumCh8AS.Show()
                NumCh8AC.Show()
                NumCh8AS.Enabled = False
                NumCh8AC.Enabled = False
                NumCh8ScC.Hide()
                NumCh8ScS.Hide()
                Me.gbCh8.Hide()
                lbCh8Init.Text = cbVUnitsCh8.Text
                lbCh8Step.Text = cbVUnitsCh8.Text
                NumCh8PI.Enabled = False
            Case 6 ' trian

                NumCh8AP.Enabled = False
                NumCh8AN.Enabled = True
                ckCh8BiPulse.Enabled = False
                NumCh8AS.Show()
                NumCh8AC.Show()
                NumCh8AS.Enabled = False
                NumCh8AC.Enabled = False
                NumCh8ScC.Hide()
                NumCh8ScS.Hide()
                Me.gbCh8.Hide()
                lbCh8Init.Text = cbVUnitsCh8.Text
                lbCh8Step.Text = cbVUnitsCh8.Text
                NumCh8PI.Enabled = False
            Case 2 'DC
                NumCh8AP.Enabled = False
                NumCh8AN.Enabled = False
                ckCh8BiPulse.Enabled = False
                NumCh8AS.Show()
                NumCh8AC.Show()
                NumCh8AS.Enabled = True
                NumCh8AC.Enabled = True
                NumCh8ScC.Hide()
                NumCh8ScS.Hide()
                Me.gbCh8.Hide()
                lbCh8Init.Text = cbVUnitsCh8.Text
                lbCh8Step.Text = cbVUnitsCh8.Text
                NumCh8PI.Enabled = False
            Case 3 ' steps
                NumCh8AP.Enabled = True
                NumCh8AN.Enabled = False
                ckCh8BiPulse.Enabled = False
                NumCh8AS.Hide()
                NumCh8AC.Hide()
                NumCh8ScC.Show()
                NumCh8ScS.Show()
                Me.gbCh8.Show()
                lbCh8Init.Text = frmUnitsRes.cbUnitsCh8.Text
                lbCh8Step.Text = frmUnitsRes.cbUnitsCh8.Text
                NumCh8PI.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' The channel is paused while the wave code is sent, and afterwards it is resumed only if
    ''' Ch8CheckTimes passes; otherwise it stays off.
    ''' </summary>
    Private Sub CbCh8Wave_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh8Wave.SelectedIndexChanged
        Dim pos As Integer = CbCh8Wave.Tag
        RemoveHandler CbCh8Wave.SelectedIndexChanged, AddressOf CbCh8Wave_SelectedIndexChanged
        If ckCh8Stat.Checked = True Then
            comm.Sendbyte(ckCh8Stat.Tag, 0)
        End If
        ' Combo index and device code differ: 0→0, 1→2, 2→4, 3→5. Any other index, including 6
        ' handled in CbCh8Wave_Change, is sent as 0.
        Select Case CByte(CbCh8Wave.SelectedIndex)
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
        CbCh8Wave_Change()
        If Ch8CheckTimes() = "" And ckCh8Stat.Checked = True Then
            comm.Sendbyte(ckCh8Stat.Tag, 1)
        End If
        AddHandler CbCh8Wave.SelectedIndexChanged, AddressOf CbCh8Wave_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' The trigger, sync and gate combos share this handler, and each sends its SelectedIndex
    ''' unchanged to its own Tag slot. The channel is resumed afterwards without rerunning
    ''' Ch8CheckTimes. Ch8ManTrigCheck runs for all three combos, but only the trigger index affects
    ''' the button.
    ''' </summary>
    Private Sub Ch8Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCh8Trig.SelectedIndexChanged, CbCh8Sync.SelectedIndexChanged, CbCh8Gate.SelectedIndexChanged
        Dim s As ComboBox = CType(sender, ComboBox)
        RemoveHandler s.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
        If ckCh8Stat.Checked = True Then
            comm.Sendbyte(ckCh8Stat.Tag, 0)
        End If
        Dim pos As Integer = s.Tag
        BYTEData(pos) = s.SelectedIndex
        comm.Sendbyte(pos, BYTEData(pos))
        Ch8ManTrigCheck()
        If ckCh8Stat.Checked = True Then
            comm.Sendbyte(ckCh8Stat.Tag, 1)
        End If
        AddHandler s.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Trigger index 1 is the mode in which the manual trigger button is offered; btnCh8Mtrig_Click
    ''' selects it as well.
    ''' </summary>
    Friend Sub Ch8ManTrigCheck()
        If CbCh8Trig.SelectedIndex = 1 Then
            btnCh8Mtrig.Visible = True
        Else
            btnCh8Mtrig.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The count is stored through an implicit Decimal-to-Byte conversion and sent as a single
    ''' byte.
    ''' </summary>
    Private Sub NumCh8TrNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh8TrNum.ValueChanged
        Dim pos As Integer = NumCh8TrNum.Tag
        RemoveHandler NumCh8TrNum.ValueChanged, AddressOf NumCh8TrNum_ValueChanged
        BYTEData(pos) = NumCh8TrNum.Value
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler NumCh8TrNum.ValueChanged, AddressOf NumCh8TrNum_ValueChanged
    End Sub
    ''' <summary>
    ''' Applies the same rules as Ch7CheckTimes to the channel 8 boxes. For example, PW 2 and PD 1
    ''' at a nonzero wave index fail when PP is 3 and pass when PP is 3.5. Note that
    ''' frmMain.StatTime is shared, so whichever channel ran its check last sets the text.
    ''' </summary>
    Private Function Ch8CheckTimes() As String
        Dim bCheck As Boolean = False
        Dim Terr, Serr As String
        Serr = "" : Terr = ""
        If CbCh8Wave.SelectedIndex = 0 Then 'square wave

            If NumCh8PP.Value < 2 * NumCh8PW.Value + NumCh8PI.Value + NumCh8PD.Value Then
                bCheck = True
                Serr = Serr & "Pulse Period must be > 2 * Pulse Width + Pulse Interphase + Pulse Delay. " & vbCrLf
                Terr = Terr & "PP>=2*PW+PI+PD "
            End If
        Else

            If NumCh8PP.Value <= NumCh8PW.Value + NumCh8PD.Value Then
                bCheck = True
                Serr = Serr & "Pulse Period must be >  Pulse Width + Pulse Delay. " & vbCrLf
                Terr = Terr & "PP>=PW+PD "
            End If
        End If
        If NumCh8PW.Value = 0 Then
            Serr = Serr & "Pulse Width must be greater than 0. " & vbCrLf
            bCheck = True
            Terr = Terr & "PW=0 "
        End If
        If NumCh8TW.Value < NumCh8PP.Value Then
            Serr = Serr & "Train Width must be > or = Pulse Period " & vbCrLf
            bCheck = True
            Terr = Terr & "TW>=PP "
        End If
        If NumCh8TP.Value < NumCh8TW.Value + NumCh8TD.Value Then
            Serr = Serr & "Train Period must be > or =  Train Width + Train Delay  " & vbCrLf
            bCheck = True
            Terr = Terr & "TP>=TW+TD "
        End If
        ' On any timing error the channel is switched off on the instrument while ckCh8Stat stays
        ' checked.
        If bCheck Then
            Me.imgCh8Status.Image = warningImage
            If ckCh8Stat.Checked Then comm.Sendbyte(ckCh8Stat.Tag, 0)
        Else
            If ckCh8Stat.Checked And Me.imgCh8Status.Image Is warningImage Then comm.Sendbyte(ckCh8Stat.Tag, 1)

            Me.imgCh8Status.Image = My.Resources.check_30
        End If
        frmMain.StatTime.Text = Terr

        Return Serr
    End Function

    ''' <summary>
    ''' Follows the same path as Ch7Times_Leave for channel 8, using frmUnitsRes.cbUnitsCh8 as the
    ''' unit. Unlike Ch8Time_MouseUp and Ch8Times_KeyUp, it commits even when Text fails to parse,
    ''' sending 0.
    ''' </summary>
    Private Sub Ch8Times_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh8TD.Leave, NumCh8TW.Leave, NumCh8TP.Leave, NumCh8PW.Leave, NumCh8PP.Leave, NumCh8PD.Leave, NumCh8PI.Leave, NumCh8ScS.Leave, NumCh8ScC.Leave
        Dim pos As Integer
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        Dim data As Decimal
        Dim entry As String

        RemoveHandler NumCh8TD.Leave, AddressOf Ch8Times_Leave
        RemoveHandler NumCh8TW.Leave, AddressOf Ch8Times_Leave
        RemoveHandler NumCh8TP.Leave, AddressOf Ch8Times_Leave
        RemoveHandler NumCh8PW.Leave, AddressOf Ch8Times_Leave
        RemoveHandler NumCh8PP.Leave, AddressOf Ch8Times_Leave
        RemoveHandler NumCh8PD.Leave, AddressOf Ch8Times_Leave
        RemoveHandler NumCh8PI.Leave, AddressOf Ch8Times_Leave
        RemoveHandler NumCh8ScS.Leave, AddressOf Ch8Times_Leave
        RemoveHandler NumCh8ScC.Leave, AddressOf Ch8Times_Leave

        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        pos = UpDownBoxBase.Tag
        If UpDownBoxBase.Text <> "" Then data = UpDownBoxBase.Value
        Decimal.TryParse(UpDownBoxBase.Text, data)

        entry = (data / factor(frmUnitsRes.cbUnitsCh8.SelectedIndex)).ToString()
        If STRINGData(pos) <> entry Then Ch8TimeChange(pos, entry, sender)

        AddHandler NumCh8TD.Leave, AddressOf Ch8Times_Leave
        AddHandler NumCh8TW.Leave, AddressOf Ch8Times_Leave
        AddHandler NumCh8TP.Leave, AddressOf Ch8Times_Leave
        AddHandler NumCh8PW.Leave, AddressOf Ch8Times_Leave
        AddHandler NumCh8PP.Leave, AddressOf Ch8Times_Leave
        AddHandler NumCh8PD.Leave, AddressOf Ch8Times_Leave
        AddHandler NumCh8PI.Leave, AddressOf Ch8Times_Leave
        AddHandler NumCh8ScS.Leave, AddressOf Ch8Times_Leave
        AddHandler NumCh8ScC.Leave, AddressOf Ch8Times_Leave
    End Sub
    ''' <summary>
    ''' Follows the same sequence as Ch7TimeChange for channel 8: pause, store and send the slot,
    ''' run the derivations, resume, refresh Update_TimeCalc, then check. The resume happens before
    ''' the check, and Ch8CheckTimes pauses the channel again if a rule fails.
    ''' </summary>
    Private Sub Ch8TimeChange(ByVal pos As Integer, ByVal time As String, ByVal sender As Object)
        If ckCh8Stat.Checked Then comm.Sendbyte(ckCh8Stat.Tag, 0)
        STRINGData(pos) = time

        comm.SendString(pos, STRINGData(pos))
        If ckCh8SquareAll.Checked And ckCh8SquarePW.Checked Then
            ' Each range is one 8-slot block. Every branch maps pos into &H8C–&H93, the slot
            ' Ch8PWchange writes as pulse period and from which Ch8Allchange derives pos-24 and
            ' pos-32. For example, &H85 + 8 = &H8D and &H7D + 16 = &H8D.
            If pos > &H83 And pos < &H8C Then
                ' Ch8PWchange runs first because Ch8Allchange reads NumCh8PP, which Ch8PWchange
                ' has just rewritten.
                Ch8PWchange(pos + 8)
                Ch8Allchange(pos + 8)
            ElseIf pos > &H7B And pos < &H84 Then
                Ch8PWchange(pos + 16)
                Ch8Allchange(pos + 16)
            ElseIf pos > &H93 And pos < &H9C Then
                Ch8PWchange(pos - 8)
                Ch8Allchange(pos - 8)
            ElseIf pos > &H63 And pos < &H6C Then
                ' A change in this block only feeds the train values, so only Ch8Allchange is
                ' called.
                Ch8Allchange(pos + 40)
            End If
        ElseIf ckCh8SquareAll.Checked Then
            ' With only square train on, a pulse-period edit passes its own slot straight through.
            If pos > &H8B And pos < &H94 Then
                Ch8Allchange(pos)
            ElseIf pos > &H63 And pos < &H6C Then
                Ch8Allchange(pos + 40)
            End If

        ElseIf ckCh8SquarePW.Checked Then
            ' With only square PW on, only the pulse-period derivation runs.
            If pos > &H83 And pos < &H8C Then
                Ch8PWchange(pos + 8)
            ElseIf pos > &H7B And pos < &H84 Then
                Ch8PWchange(pos + 16)
            ElseIf pos > &H93 And pos < &H9C Then
                Ch8PWchange(pos - 8)
            End If
        End If
        If ckCh8Stat.Checked Then comm.Sendbyte(ckCh8Stat.Tag, 1)
        Update_TimeCalc(sender)
        Ch8CheckTimes()

    End Sub

    ''' <summary>
    ''' The mouse, key and focus paths all reach Ch8VoltsChanged, which sends only on a changed
    ''' word. Only the sending box's handler is detached.
    ''' </summary>
    Private Sub Ch8Volts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh8AO.MouseUp, NumCh8AN.MouseUp, NumCh8AC.MouseUp, NumCh8AP.MouseUp, NumCh8AS.MouseUp
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        RemoveHandler UpDownBoxBase.MouseUp, AddressOf Ch8Volts_MouseUp
        Ch8VoltsChanged(sender)
        AddHandler UpDownBoxBase.MouseUp, AddressOf Ch8Volts_MouseUp
    End Sub
    ''' <summary>
    ''' Keys.Return and Keys.Enter have the same value, so this handler and Ch8Times_KeyUp react to
    ''' the same key.
    ''' </summary>
    Private Sub Ch8Volts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh8AO.KeyUp, NumCh8AN.KeyUp, NumCh8AC.KeyUp, NumCh8AP.KeyUp, NumCh8AS.KeyUp
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        RemoveHandler UpDownBoxBase.KeyUp, AddressOf Ch8Volts_KeyUp
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then Ch8VoltsChanged(sender)
        AddHandler UpDownBoxBase.KeyUp, AddressOf Ch8Volts_KeyUp
    End Sub

    Private Sub Ch8Volts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCh8AO.Leave, NumCh8AN.Leave, NumCh8AC.Leave, NumCh8AP.Leave, NumCh8AS.Leave
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        RemoveHandler UpDownBoxBase.Leave, AddressOf Ch8Volts_Leave
        Ch8VoltsChanged(sender)
        AddHandler UpDownBoxBase.Leave, AddressOf Ch8Volts_Leave
    End Sub

    ''' <summary>
    ''' Mirrors in the same way as the channel 7 handler: WORDData(pos + 8) = 65536 − WORDData(pos).
    ''' For example, 33768 becomes 31768, so a vf entry of 1000 shows 1 and −1. Unchecking only
    ''' unlocks NumCh8AN.
    ''' </summary>
    Private Sub ckCh8BiPulse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh8BiPulse.CheckedChanged
        Dim chkBoxBase As System.Windows.Forms.CheckBox
        chkBoxBase = CType(sender, System.Windows.Forms.CheckBox)
        Dim pos As Integer = chkBoxBase.Tag
        If ckCh8BiPulse.Checked Then

            WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
            NumCh8AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh8.SelectedIndex)
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh8AN.Enabled = False
        Else
            NumCh8AN.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The word is Value × vf(cbVUnitsCh8.SelectedIndex) + 32768, rounded to a whole number; for
    ''' example, −0.5 with a vf entry of 1000 gives 32268. Nothing is stored or sent when the word
    ''' is unchanged, so the repeated mouse, key and focus triggers stay quiet.
    ''' </summary>
    Private Sub Ch8VoltsChanged(ByVal sender As Object)
        Dim pos As Integer
        Dim UpDownBoxBase As System.Windows.Forms.NumericUpDown
        Dim data As Integer

        UpDownBoxBase = CType(sender, System.Windows.Forms.NumericUpDown)
        pos = UpDownBoxBase.Tag

        data = UpDownBoxBase.Value * vf(cbVUnitsCh8.SelectedIndex) + 32768
        If WORDData(pos) <> data Then
            WORDData(pos) = UpDownBoxBase.Value * vf(cbVUnitsCh8.SelectedIndex) + 32768  'setting the usbudint value in the datafile
            comm.SendWord(pos, WORDData(pos))
            ' Only an edit of NumCh8AP refreshes the mirror. An edit of any other box while the
            ' option is off unlocks NumCh8AN.
            If ckCh8BiPulse.Checked And UpDownBoxBase Is NumCh8AP Then
                WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
                ' The mirrored value must fall within NumCh8AN's Minimum and Maximum, or the
                ' assignment throws.
                NumCh8AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh8.SelectedIndex)
                comm.SendWord(pos + 8, WORDData(pos + 8))
                NumCh8AN.Enabled = False
            ElseIf Not ckCh8BiPulse.Checked Then
                NumCh8AN.Enabled = True
            End If

        End If
    End Sub

    Private Sub imgCh8Status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgCh8Status.Click
        Dim strError As String = Ch8CheckTimes()
        ' Every message ends with vbCrLf, so "" is the only result that shows no box.
        If strError.Length > 2 Then MsgBox(strError, MsgBoxStyle.OkOnly, "Timing Error")
    End Sub


    ''' <summary>
    ''' Checking recomputes the period into the slot held by this checkbox's Tag; unchecking only
    ''' unlocks NumCh8PP.
    ''' </summary>
    Private Sub ckCh8SquarePW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh8SquarePW.CheckedChanged
        Dim chkBoxBase As System.Windows.Forms.CheckBox
        chkBoxBase = CType(sender, System.Windows.Forms.CheckBox)
        Dim pos As Integer = chkBoxBase.Tag
        Ch8PWchange(pos)
    End Sub
    ''' <summary>
    ''' While square PW is on, writes the derived pulse period at pos, shows it in NumCh8PP and
    ''' locks that box. Width, delay and interphase are read from the box text, and text that fails
    ''' to parse counts as 0.
    ''' </summary>
    Private Sub Ch8PWchange(ByVal pos As Integer)
        Dim pwidth, pinterph, pdelay As Decimal    'variables

        If ckCh8SquarePW.Checked Then 'square wave
            If ckCh8Stat.Checked Then comm.Sendbyte(ckCh8Stat.Tag, 0)

            Decimal.TryParse(Me.NumCh8PW.Text, pwidth)
            Decimal.TryParse(Me.NumCh8PD.Text, pdelay)

            If CbCh8Wave.SelectedIndex = 0 Then
                Decimal.TryParse(Me.NumCh8PI.Text, pinterph)
            Else : pinterph = 0
            End If
            ' Pulse period is 2 × width + interphase + delay, rounded to 3 places. For example, PW
            ' 0.1, PI 0.05 and PD 0.2 give 0.45. Interphase counts only when CbCh8Wave index is 0.
            STRINGData(pos) = Math.Round((pwidth * 2 + pinterph + pdelay) / factor(frmUnitsRes.cbUnitsCh8.SelectedIndex), 3).ToString()
            comm.SendString(pos, STRINGData(pos))
            ' The stored value, in the unit shown, is written back into Value.
            Me.NumCh8PP.Value = Decimal.Parse(STRINGData(pos)) * factor(frmUnitsRes.cbUnitsCh8.SelectedIndex)
            Me.NumCh8PP.Enabled = False

            ' The channel is resumed only when every rule passes.
            If Ch8CheckTimes() = "" And ckCh8Stat.Checked Then comm.Sendbyte(ckCh8Stat.Tag, 1)
        Else
            Me.NumCh8PP.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The Tag here is the pulse-period slot, from which Ch8Allchange steps back 24 and 32 slots.
    ''' </summary>
    Private Sub ckCh8SquareAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCh8SquareAll.CheckedChanged
        Dim chkBoxBase As System.Windows.Forms.CheckBox
        chkBoxBase = CType(sender, System.Windows.Forms.CheckBox)
        Dim pos As Integer = chkBoxBase.Tag
        Ch8Allchange(pos)
    End Sub
    ''' <summary>
    ''' pos − 24 is the train-period slot and pos − 32 the train-width slot, matching bases 116 and
    ''' 108 against 140 in Ch8ResUnit_Change. NumCh8PP.Text is read, so the pulse period must
    ''' already be current.
    ''' </summary>
    Private Sub Ch8Allchange(ByVal pos As Integer)
        Dim period, delay As Decimal    'variables

        If ckCh8SquareAll.Checked Then 'square wave
            If ckCh8Stat.Checked Then comm.Sendbyte(ckCh8Stat.Tag, 0)

            Decimal.TryParse(Me.NumCh8PP.Text, period)
            Decimal.TryParse(Me.NumCh8TD.Text, delay)

            ' Train period becomes pulse period + train delay, and train width becomes the pulse
            ' period. For example, PP 0.45 and TD 1 give TP 1.45 and TW 0.45, which meet both
            ' train checks in Ch8CheckTimes exactly.
            STRINGData(pos - 24) = Math.Round((period + delay) / factor(frmUnitsRes.cbUnitsCh8.SelectedIndex), 3).ToString()
            STRINGData(pos - 32) = Math.Round(period / factor(frmUnitsRes.cbUnitsCh8.SelectedIndex), 3).ToString()

            comm.SendString(pos - 24, STRINGData(pos - 24))
            Me.NumCh8TP.Value = Decimal.Parse(STRINGData(pos - 24)) * factor(frmUnitsRes.cbUnitsCh8.SelectedIndex)
            Me.NumCh8TP.Enabled = False
            comm.SendString(pos - 32, STRINGData(pos - 32))
            Me.NumCh8TW.Value = Decimal.Parse(STRINGData(pos - 32)) * factor(frmUnitsRes.cbUnitsCh8.SelectedIndex)
            Me.NumCh8TW.Enabled = False
            ' If the derived train still fails a pulse rule, the channel stays off.
            If Ch8CheckTimes() = "" And ckCh8Stat.Checked Then comm.Sendbyte(ckCh8Stat.Tag, 1)
        Else
            Me.NumCh8TP.Enabled = True
            Me.NumCh8TW.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' A radio button raises CheckedChanged both when it gains and when it loses the check, so both
    ''' 1 and 0 are sent as the group changes.
    ''' </summary>
    Private Sub rbCh8Sdec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCh8Sdec.CheckedChanged
        Dim pos As Integer = rbCh8Sdec.Tag
        RemoveHandler rbCh8Sdec.CheckedChanged, AddressOf rbCh8Sdec_CheckedChanged
        If rbCh8Sdec.Checked Then
            BYTEData(pos) = 1
        Else
            BYTEData(pos) = 0
        End If
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler rbCh8Sdec.CheckedChanged, AddressOf rbCh8Sdec_CheckedChanged
    End Sub
    ''' <summary>
    ''' Commits a time on mouse release, for example after clicking a spin arrow. It converts the
    ''' value the same way as Ch8Times_Leave but changes nothing when Text fails to parse. All nine
    ''' handlers are detached because Ch8TimeChange can rewrite NumCh8PP, NumCh8TP and NumCh8TW.
    ''' </summary>
    Private Sub Ch8Time_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh8TD.MouseUp, NumCh8TW.MouseUp, NumCh8TP.MouseUp, NumCh8PW.MouseUp, NumCh8PP.MouseUp, NumCh8PI.MouseUp, NumCh8PD.MouseUp, NumCh8ScS.MouseUp, NumCh8ScC.MouseUp
        RemoveHandler NumCh8TD.MouseUp, AddressOf Ch8Time_MouseUp
        RemoveHandler NumCh8TW.MouseUp, AddressOf Ch8Time_MouseUp
        RemoveHandler NumCh8TP.MouseUp, AddressOf Ch8Time_MouseUp
        RemoveHandler NumCh8PW.MouseUp, AddressOf Ch8Time_MouseUp
        RemoveHandler NumCh8PP.MouseUp, AddressOf Ch8Time_MouseUp
        RemoveHandler NumCh8PD.MouseUp, AddressOf Ch8Time_MouseUp
        RemoveHandler NumCh8PI.MouseUp, AddressOf Ch8Time_MouseUp
        RemoveHandler NumCh8ScS.MouseUp, AddressOf Ch8Time_MouseUp
        RemoveHandler NumCh8ScC.MouseUp, AddressOf Ch8Time_MouseUp
        Dim d As Decimal
        Dim s As NumericUpDown = CType(sender, NumericUpDown)
        Dim pos As Integer = s.Tag
        Dim parsed As Boolean = Decimal.TryParse(s.Text, d)
        ' Converts back to the stored base using frmUnitsRes.cbUnitsCh8; this index must match the
        ' ResUnits value used when loading.
        Dim str As String = (d / factor(frmUnitsRes.cbUnitsCh8.SelectedIndex)).ToString
        ' Both conditions must hold. An unchanged or unparseable entry sends nothing and leaves
        ' the pause state alone.
        If parsed And STRINGData(pos) <> str Then
            Ch8TimeChange(pos, str, sender)
        End If
        AddHandler NumCh8TD.MouseUp, AddressOf Ch8Time_MouseUp
        AddHandler NumCh8TW.MouseUp, AddressOf Ch8Time_MouseUp
        AddHandler NumCh8TP.MouseUp, AddressOf Ch8Time_MouseUp
        AddHandler NumCh8PW.MouseUp, AddressOf Ch8Time_MouseUp
        AddHandler NumCh8PP.MouseUp, AddressOf Ch8Time_MouseUp
        AddHandler NumCh8PD.MouseUp, AddressOf Ch8Time_MouseUp
        AddHandler NumCh8PI.MouseUp, AddressOf Ch8Time_MouseUp
        AddHandler NumCh8ScS.MouseUp, AddressOf Ch8Time_MouseUp
        AddHandler NumCh8ScC.MouseUp, AddressOf Ch8Time_MouseUp
    End Sub
    ''' <summary>
    ''' Enter, Up and Down commit the value through the same path as Ch8Time_MouseUp. Any other key
    ''' leaves the value to be committed on Leave.
    ''' </summary>
    Private Sub Ch8Times_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh8TD.KeyUp, NumCh8TW.KeyUp, NumCh8TP.KeyUp, NumCh8PW.KeyUp, NumCh8PP.KeyUp, NumCh8PI.KeyUp, NumCh8PD.KeyUp, NumCh8ScS.KeyUp, NumCh8ScC.KeyUp
        RemoveHandler NumCh8TD.KeyUp, AddressOf Ch8Times_KeyUp
        RemoveHandler NumCh8TW.KeyUp, AddressOf Ch8Times_KeyUp
        RemoveHandler NumCh8TP.KeyUp, AddressOf Ch8Times_KeyUp
        RemoveHandler NumCh8PW.KeyUp, AddressOf Ch8Times_KeyUp
        RemoveHandler NumCh8PP.KeyUp, AddressOf Ch8Times_KeyUp
        RemoveHandler NumCh8PD.KeyUp, AddressOf Ch8Times_KeyUp
        RemoveHandler NumCh8PI.KeyUp, AddressOf Ch8Times_KeyUp
        RemoveHandler NumCh8ScS.KeyUp, AddressOf Ch8Times_KeyUp
        RemoveHandler NumCh8ScC.KeyUp, AddressOf Ch8Times_KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Dim d As Decimal
            Dim s As NumericUpDown = CType(sender, NumericUpDown)
            Dim pos As Integer = s.Tag
            Dim parsed As Boolean = Decimal.TryParse(s.Text, d)
            Dim str As String = (d / factor(frmUnitsRes.cbUnitsCh8.SelectedIndex)).ToString
            If parsed And STRINGData(pos) <> str Then
                Ch8TimeChange(pos, str, sender)
            End If
        End If
        AddHandler NumCh8TD.KeyUp, AddressOf Ch8Times_KeyUp
        AddHandler NumCh8TW.KeyUp, AddressOf Ch8Times_KeyUp
        AddHandler NumCh8TP.KeyUp, AddressOf Ch8Times_KeyUp
        AddHandler NumCh8PW.KeyUp, AddressOf Ch8Times_KeyUp
        AddHandler NumCh8PP.KeyUp, AddressOf Ch8Times_KeyUp
        AddHandler NumCh8PD.KeyUp, AddressOf Ch8Times_KeyUp
        AddHandler NumCh8PI.KeyUp, AddressOf Ch8Times_KeyUp
        AddHandler NumCh8ScS.KeyUp, AddressOf Ch8Times_KeyUp
        AddHandler NumCh8ScC.KeyUp, AddressOf Ch8Times_KeyUp
    End Sub

End Class
