' Drives the channel 2 and channel 3 controls of the panel. Each control's Tag holds an index into
' the shared BYTEData, STRINGData and WORDData arrays, and each handler writes the new setting
' there and sends that entry through comm with Sendbyte, SendString or SendWord. Handlers detach
' themselves before working and reattach at the end, so changes they make to controls do not
' re-run them. While channel 2 runs (ckCh2Stat checked), most edits first send 0 to the status
' index, then send 1 afterwards if Ch2CheckTimes finds no timing error. Times are stored as
' strings divided by the chosen unit's factor, and voltages as words offset by 32768 and scaled by
' vf.
Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

#Region " Ch2 Controls "

    ''' <summary>
    ''' Turns the wave-type selection into the device code stored at the combo's Tag index, and
    ''' sends it while channel 2 is held paused.
    ''' </summary>
    Private Sub CbCh2Wave_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh2Wave.SelectedIndexChanged
        '3 - Type
        Dim pos As Integer = CInt(CbCh2Wave.Tag)
        ' Detaching here means any selection change made during this handler does not re-enter it.
        RemoveHandler CbCh2Wave.SelectedIndexChanged, AddressOf CbCh2Wave_SelectedIndexChanged
        ' The running channel is paused while the wave type changes and resumed if the timing
        ' check passes.
        If ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 0)
        ' Selection index to code: 0 gives 0, 1 gives 2, 2 gives 4, 3 gives 5. Any higher index
        ' falls back to 0, the same code as index 0.
        Select Case CByte(CbCh2Wave.SelectedIndex)
            Case 0  'Biphasic
                BYTEData(pos) = 0
            Case 1  'Square
                BYTEData(pos) = 2
            Case 2  'Pulse Train
                BYTEData(pos) = 4
            Case 3  'dbS pulse train
                BYTEData(pos) = 5
            Case Else
                BYTEData(pos) = 0
        End Select
        comm.Sendbyte(pos, BYTEData(pos))
        CbCh2Wave_Change()
        ' Ch2CheckTimes returns an empty string only when every timing rule passes, so a running
        ' channel resumes only with valid timing. Otherwise it stays paused and Ch2CheckTimes
        ' shows the warning.
        If Ch2CheckTimes() = "" And ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 1)
        AddHandler CbCh2Wave.SelectedIndexChanged, AddressOf CbCh2Wave_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Stores 1 when the radio button is checked and 0 when it is cleared, at the button's Tag
    ''' index, and sends that byte at once.
    ''' </summary>
    Private Sub rbCh2Sdec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCh2Sdec.CheckedChanged
        '6 - Sdec 0=off 1=on
        Dim pos As Integer = CInt(rbCh2Sdec.Tag)
        RemoveHandler rbCh2Sdec.CheckedChanged, AddressOf rbCh2Sdec_CheckedChanged
        If rbCh2Sdec.Checked Then BYTEData(pos) = 1 Else BYTEData(pos) = 0
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler rbCh2Sdec.CheckedChanged, AddressOf rbCh2Sdec_CheckedChanged
    End Sub

    ''' <summary>
    ''' Shared by the trigger, gate and sync combos. The selected index itself is the stored byte,
    ''' so the item order in each combo must match the device codes.
    ''' </summary>
    Private Sub Ch2Combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh2Trig.SelectedIndexChanged, CbCh2Gate.SelectedIndexChanged, CbCh2Sync.SelectedIndexChanged
        'Not followed by sendstring
        Dim sndr As ComboBox = CType(sender, ComboBox)
        ' Only the sender's handler is detached, because the other two combos are not touched
        ' here.
        RemoveHandler sndr.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
        If ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 0)
        Dim pos As Integer = CInt(sndr.Tag)
        BYTEData(pos) = CByte(sndr.SelectedIndex)
        comm.Sendbyte(pos, BYTEData(pos))
        ' The trigger combo may have just changed, so the manual-trigger button's visibility is
        ' refreshed before the channel resumes.
        Ch2ManTrigCheck()
        If ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 1)
        AddHandler sndr.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The manual-trigger button is shown only while trigger index 1 is selected, and hidden for
    ''' every other index.
    ''' </summary>
    Friend Sub Ch2ManTrigCheck()
        If CbCh2Trig.SelectedIndex = 1 Then btnCh2Mtrig.Visible = True Else btnCh2Mtrig.Visible = False
    End Sub

    Private Sub NumCh2TrNum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh2TrNum.ValueChanged
        Dim pos As Integer = CInt(NumCh2TrNum.Tag)
        RemoveHandler NumCh2TrNum.ValueChanged, AddressOf NumCh2TrNum_ValueChanged
        ' CByte accepts only 0 to 255, so the control's range must stay inside that span or this
        ' conversion throws.
        BYTEData(pos) = CByte(NumCh2TrNum.Value)
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler NumCh2TrNum.ValueChanged, AddressOf NumCh2TrNum_ValueChanged
    End Sub

    Private Sub Ch2Time_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh2TP.MouseUp, NumCh2TW.MouseUp, NumCh2TD.MouseUp, NumCh2ScS.MouseUp, NumCh2ScC.MouseUp, NumCh2PP.MouseUp, NumCh2PW.MouseUp, NumCh2PI.MouseUp, NumCh2PD.MouseUp
        ' All nine time fields are detached together, not just the sender, so no time field's
        ' MouseUp reaches this handler while the linked fields are being rewritten.
        RemoveHandler NumCh2TD.MouseUp, AddressOf Ch2Time_MouseUp : RemoveHandler NumCh2TW.MouseUp, AddressOf Ch2Time_MouseUp : RemoveHandler NumCh2TP.MouseUp, AddressOf Ch2Time_MouseUp : RemoveHandler NumCh2PW.MouseUp, AddressOf Ch2Time_MouseUp : RemoveHandler NumCh2PP.MouseUp, AddressOf Ch2Time_MouseUp : RemoveHandler NumCh2PD.MouseUp, AddressOf Ch2Time_MouseUp : RemoveHandler NumCh2PI.MouseUp, AddressOf Ch2Time_MouseUp : RemoveHandler NumCh2ScS.MouseUp, AddressOf Ch2Time_MouseUp : RemoveHandler NumCh2ScC.MouseUp, AddressOf Ch2Time_MouseUp
        Dim newvalue As Decimal
        Dim field As NumericUpDown = CType(sender, NumericUpDown)
        Dim pos As Integer = CInt(field.Tag)
        ' Text is read instead of Value, so a typed entry that is not yet committed is used. Text
        ' that does not parse is not sent.
        Dim parsed As Boolean = Decimal.TryParse(field.Text, newvalue)
        Dim newstring As String = (newvalue / factor(frmUnitsRes.cbUnitsCh2.SelectedIndex)).ToString
        ' The empty Then branch skips the update when the text does not parse or the converted
        ' string equals the stored one, so an unchanged time is not resent.
        If Not parsed Or STRINGData(pos) = newstring Then
        Else
            Ch2TimeChange(pos, newstring, sender)
        End If
        AddHandler NumCh2TD.MouseUp, AddressOf Ch2Time_MouseUp : AddHandler NumCh2TW.MouseUp, AddressOf Ch2Time_MouseUp : AddHandler NumCh2TP.MouseUp, AddressOf Ch2Time_MouseUp : AddHandler NumCh2PW.MouseUp, AddressOf Ch2Time_MouseUp : AddHandler NumCh2PP.MouseUp, AddressOf Ch2Time_MouseUp : AddHandler NumCh2PD.MouseUp, AddressOf Ch2Time_MouseUp : AddHandler NumCh2PI.MouseUp, AddressOf Ch2Time_MouseUp : AddHandler NumCh2ScS.MouseUp, AddressOf Ch2Time_MouseUp : AddHandler NumCh2ScC.MouseUp, AddressOf Ch2Time_MouseUp
    End Sub

    ''' <summary>
    ''' Same conversion and duplicate check as the MouseUp path, but it acts only on Enter, Up or
    ''' Down. Other keys just pass through the detach and reattach.
    ''' </summary>
    Private Sub Ch2Times_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh2TP.KeyUp, NumCh2TW.KeyUp, NumCh2TD.KeyUp, NumCh2ScS.KeyUp, NumCh2ScC.KeyUp, NumCh2PP.KeyUp, NumCh2PW.KeyUp, NumCh2PI.KeyUp, NumCh2PD.KeyUp
        RemoveHandler NumCh2TD.KeyUp, AddressOf Ch2Times_KeyUp : RemoveHandler NumCh2TW.KeyUp, AddressOf Ch2Times_KeyUp : RemoveHandler NumCh2TP.KeyUp, AddressOf Ch2Times_KeyUp : RemoveHandler NumCh2PW.KeyUp, AddressOf Ch2Times_KeyUp : RemoveHandler NumCh2PP.KeyUp, AddressOf Ch2Times_KeyUp : RemoveHandler NumCh2PD.KeyUp, AddressOf Ch2Times_KeyUp : RemoveHandler NumCh2PI.KeyUp, AddressOf Ch2Times_KeyUp : RemoveHandler NumCh2ScS.KeyUp, AddressOf Ch2Times_KeyUp : RemoveHandler NumCh2ScC.KeyUp, AddressOf Ch2Times_KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Dim newvalue As Decimal
            Dim field As NumericUpDown = CType(sender, NumericUpDown)
            Dim pos As Integer = CInt(field.Tag)
            Dim parsed As Boolean = Decimal.TryParse(field.Text, newvalue)
            Dim newstring As String = (newvalue / factor(frmUnitsRes.cbUnitsCh2.SelectedIndex)).ToString
            If Not parsed Or STRINGData(pos) = newstring Then
            Else
                Ch2TimeChange(pos, newstring, sender)
            End If
        End If
        AddHandler NumCh2TD.KeyUp, AddressOf Ch2Times_KeyUp : AddHandler NumCh2TW.KeyUp, AddressOf Ch2Times_KeyUp : AddHandler NumCh2TP.KeyUp, AddressOf Ch2Times_KeyUp : AddHandler NumCh2PW.KeyUp, AddressOf Ch2Times_KeyUp : AddHandler NumCh2PP.KeyUp, AddressOf Ch2Times_KeyUp : AddHandler NumCh2PD.KeyUp, AddressOf Ch2Times_KeyUp : AddHandler NumCh2PI.KeyUp, AddressOf Ch2Times_KeyUp : AddHandler NumCh2ScS.KeyUp, AddressOf Ch2Times_KeyUp : AddHandler NumCh2ScC.KeyUp, AddressOf Ch2Times_KeyUp
    End Sub

    ''' <summary>
    ''' Commits a time field when it loses focus. Unlike the MouseUp and KeyUp paths, it has no
    ''' parse check before comparing with the stored string.
    ''' </summary>
    Private Sub Ch2Times_Leave(ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles NumCh2TP.Leave, NumCh2TW.Leave, NumCh2TD.Leave, NumCh2ScS.Leave, NumCh2ScC.Leave, NumCh2PP.Leave, NumCh2PW.Leave, NumCh2PI.Leave, NumCh2PD.Leave
        RemoveHandler NumCh2TD.Leave, AddressOf Ch2Times_Leave : RemoveHandler NumCh2TW.Leave, AddressOf Ch2Times_Leave : RemoveHandler NumCh2TP.Leave, AddressOf Ch2Times_Leave : RemoveHandler NumCh2PW.Leave, AddressOf Ch2Times_Leave : RemoveHandler NumCh2PP.Leave, AddressOf Ch2Times_Leave : RemoveHandler NumCh2PD.Leave, AddressOf Ch2Times_Leave : RemoveHandler NumCh2PI.Leave, AddressOf Ch2Times_Leave : RemoveHandler NumCh2ScS.Leave, AddressOf Ch2Times_Leave : RemoveHandler NumCh2ScC.Leave, AddressOf Ch2Times_Leave
        Dim newvalue As Decimal
        Dim field As NumericUpDown = CType(sender, NumericUpDown)
        Dim pos As Integer = CInt(field.Tag)
        If field.Text <> "" Then newvalue = field.Value
        ' Decimal.TryParse sets newvalue to 0 when the text does not parse, so leaving an empty
        ' field stores and sends "0".
        Decimal.TryParse(field.Text, newvalue)
        Dim newstring As String = (newvalue / factor(frmUnitsRes.cbUnitsCh2.SelectedIndex)).ToString
        If STRINGData(pos) = newstring Then
        Else
            Ch2TimeChange(pos, newstring, sender)
        End If
        AddHandler NumCh2TD.Leave, AddressOf Ch2Times_Leave : AddHandler NumCh2TW.Leave, AddressOf Ch2Times_Leave : AddHandler NumCh2TP.Leave, AddressOf Ch2Times_Leave : AddHandler NumCh2PW.Leave, AddressOf Ch2Times_Leave : AddHandler NumCh2PP.Leave, AddressOf Ch2Times_Leave : AddHandler NumCh2PD.Leave, AddressOf Ch2Times_Leave : AddHandler NumCh2PI.Leave, AddressOf Ch2Times_Leave : AddHandler NumCh2ScS.Leave, AddressOf Ch2Times_Leave : AddHandler NumCh2ScC.Leave, AddressOf Ch2Times_Leave
    End Sub

    ''' <summary>
    ''' Common path for any committed channel 2 time. It stores and sends the string, updates the
    ''' square-linked values, resumes the channel, recalculates, and rechecks the timing.
    ''' </summary>
    Private Sub Ch2TimeChange(ByVal pos As Integer, ByVal time As String, ByVal sender As Object)
        If ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 0)
        STRINGData(pos) = time
        comm.SendString(pos, STRINGData(pos))

        ' Each range maps its source block onto 140–147, the index Ch2PWchange and Ch2Allchange
        ' expect. For example, pos 133 becomes 141, and Ch2Allchange then writes 117 and 109.
        ' Ch2PWchange runs first because Ch2Allchange reads the pulse period that Ch2PWchange just
        ' wrote into NumCh2PP.
        If Me.ckCh2SquareAll.Checked And Me.ckCh2SquarePW.Checked Then
            If pos > 131 And pos < 140 Then Ch2PWchange(pos + 8) : Ch2Allchange(pos + 8)
            If pos > 123 And pos < 132 Then Ch2PWchange(pos + 16) : Ch2Allchange(pos + 16)
            If pos > 147 And pos < 156 Then Ch2PWchange(pos - 8) : Ch2Allchange(pos - 8)
            If pos > 99 And pos < 108 Then Ch2Allchange(pos + 40)
        ElseIf Me.ckCh2SquareAll.Checked Then
            If pos > 139 And pos < 148 Then Ch2Allchange(pos)
            If pos > 99 And pos < 108 Then Ch2Allchange(pos + 40)
        ElseIf Me.ckCh2SquarePW.Checked Then
            If pos > 131 And pos < 140 Then Ch2PWchange(pos + 8)
            If pos > 123 And pos < 132 Then Ch2PWchange(pos + 16)
            If pos > 147 And pos < 156 Then Ch2PWchange(pos - 8)
        End If

        ' Resuming comes before the recalculation, because Ch2CheckTimes may send the pause again
        ' if the new timing breaks a rule.
        If ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 1)
        Update_TimeCalc(sender)
        Ch2CheckTimes()
    End Sub

    ''' <summary>
    ''' The five amplitude fields share one commit routine. Only the sender is detached because
    ''' Ch2VoltsChanged touches no other field's MouseUp.
    ''' </summary>
    Private Sub Ch2Volts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh2AP.MouseUp, NumCh2AN.MouseUp, NumCh2AO.MouseUp, NumCh2AS.MouseUp, NumCh2AC.MouseUp
        Dim field As NumericUpDown = CType(sender, NumericUpDown)
        RemoveHandler field.MouseUp, AddressOf Ch2Volts_MouseUp
        Ch2VoltsChanged(sender)
        AddHandler field.MouseUp, AddressOf Ch2Volts_MouseUp
    End Sub

    ''' <summary>
    ''' Commits only on Enter, Up or Down, matching the time fields.
    ''' </summary>
    Private Sub Ch2Volts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh2AP.KeyUp, NumCh2AN.KeyUp, NumCh2AO.KeyUp, NumCh2AS.KeyUp, NumCh2AC.KeyUp
        Dim field As NumericUpDown = CType(sender, NumericUpDown)
        RemoveHandler field.KeyUp, AddressOf Ch2Volts_KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then Ch2VoltsChanged(sender)
        AddHandler field.KeyUp, AddressOf Ch2Volts_KeyUp
    End Sub

    Private Sub Ch2Volts_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh2AP.Leave, NumCh2AN.Leave, NumCh2AO.Leave, NumCh2AS.Leave, NumCh2AC.Leave
        Dim field As NumericUpDown = CType(sender, NumericUpDown)
        RemoveHandler field.Leave, AddressOf Ch2Volts_Leave
        Ch2VoltsChanged(sender)
        AddHandler field.Leave, AddressOf Ch2Volts_Leave
    End Sub

    ''' <summary>
    ''' The checkbox's Tag must be the positive amplitude's word index; the negative amplitude sits
    ''' 8 above it. Checking mirrors the value around 32768 and locks NumCh2AN. Unchecking only
    ''' unlocks it and keeps the last value.
    ''' </summary>
    Private Sub ckCh2BiPulse_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckCh2BiPulse.CheckedChanged
        Dim ck As CheckBox = CType(sender, CheckBox)
        Dim pos As Integer = CInt(ck.Tag)
        If ckCh2BiPulse.Checked = True Then
            ' Offset-binary mirror, for example 40000 becomes -(40000-32768)+32768 = 25536, so
            ' NumCh2AN shows -7232 divided by vf.
            WORDData(pos + 8) = -(WORDData(pos) - 32768) + 32768
            NumCh2AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh2.SelectedIndex)
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh2AN.Enabled = False
        Else
            NumCh2AN.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Converts a volt field to its offset word and sends it only when the word differs from the
    ''' stored one. When bipulse is on, a change to the positive amplitude also drives the negative
    ''' one.
    ''' </summary>
    Private Sub Ch2VoltsChanged(ByVal sender As Object)
        Dim newvalue As Integer
        Dim field As NumericUpDown = CType(sender, NumericUpDown)
        Dim pos As Integer = CInt(field.Tag)
        ' The shown value times vf, plus 32768, converted to Integer. For example, 1.5 with vf
        ' 1000 gives 34268, and 0 always maps to 32768.
        newvalue = (field.Value * vf(cbVUnitsCh2.SelectedIndex)) + 32768
        If WORDData(pos) = newvalue Then
        Else
            WORDData(pos) = (field.Value * vf(cbVUnitsCh2.SelectedIndex)) + 32768
            comm.SendWord(pos, WORDData(pos))
            If ckCh2BiPulse.Checked = True And field Is NumCh2AP Then
                WORDData(pos + 8) = -(WORDData(pos) - 32768) + 32768
                ' Setting NumCh2AN.Value raises none of the MouseUp, KeyUp or Leave events handled
                ' here, so this write does not re-enter Ch2VoltsChanged.
                NumCh2AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh2.SelectedIndex)
                comm.SendWord(pos + 8, WORDData(pos + 8))
                NumCh2AN.Enabled = False
            ElseIf Not ckCh2BiPulse.Checked Then
                NumCh2AN.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the channel 2 timing rules on the controls' shown values. It returns all failure
    ''' messages joined together, or an empty string when every rule passes, and updates the status
    ''' image and status text.
    ''' </summary>
    Private Function Ch2CheckTimes() As String
        Dim stattext, message As String
        Dim hasError As Boolean = False
        message = "" : stattext = ""
        ' Wave index 0 allows equality: with PW 1, PI 0.5 and PD 0, a PP of 2.5 passes and 2.4
        ' fails. Other wave types need PP strictly greater than PW+PD.
        If CbCh2Wave.SelectedIndex = 0 Then
            If NumCh2PP.Value < 2 * NumCh2PW.Value + NumCh2PI.Value + NumCh2PD.Value Then
                hasError = True
                message = message & "Pulse Period must be > 2 * Pulse Width + Pulse Interphase + Pulse Delay. " & vbNewLine
                stattext = stattext & "PP>=2*PW+PI+PD "
            End If
        Else
            If NumCh2PP.Value <= NumCh2PW.Value + NumCh2PD.Value Then
                hasError = True
                message = message & "Pulse Period must be >  Pulse Width + Pulse Delay. " & vbNewLine
                stattext = stattext & "PP>=PW+PD "
            End If
        End If
        If NumCh2PW.Value = 0 Then
            hasError = True
            message = message & "Pulse Width must be greater than 0. " & vbNewLine
            stattext = stattext & "PW=0 "
        End If
        If NumCh2TW.Value < NumCh2PP.Value Then
            hasError = True
            message = message & "Train Width must be > or = Pulse Period " & vbNewLine
            stattext = stattext & "TW>=PP "
        End If
        If NumCh2TP.Value < NumCh2TW.Value + NumCh2TD.Value Then
            hasError = True
            message = message & "Train Period must be > or =  Train Width + Train Delay  " & vbNewLine
            stattext = stattext & "TP>=TW+TD "
        End If
        ' An error pauses a running channel. Resuming happens only when the image is still the
        ' warning image, that is, on the change from error to valid, and the image is compared by
        ' reference.
        If hasError Then
            imgCh2Status.Image = warningImage
            If ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 0)
        Else
            If ckCh2Stat.Checked And (imgCh2Status.Image Is warningImage) Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 1)
            imgCh2Status.Image = My.Resources.check_30
        End If
        ' When nothing fails, stattext is empty, so this also clears the previous error text on
        ' the main form.
        frmMain.StatTime.Text = stattext
        Return message
    End Function

    Private Sub imgCh2Status_Click(ByVal sender As Object, ByVal e As EventArgs) Handles imgCh2Status.Click
        Dim errstring As String = Ch2CheckTimes()
        ' Any failure message is longer than two characters, so an empty result never opens a box.
        If errstring.Length > 2 Then MsgBox(errstring, , "Timing Error")
    End Sub

    ''' <summary>
    ''' The checkbox's Tag is the pulse-period index in the 140–147 block, the same index
    ''' Ch2TimeChange passes.
    ''' </summary>
    Private Sub ckCh2SquarePW_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh2SquarePW.CheckedChanged
        'this square control comes into effect at time change, bypassing this action
        Dim ck As CheckBox = CType(sender, CheckBox)
        Dim pos As Integer = CInt(ck.Tag)
        Ch2PWchange(pos)
    End Sub

    ''' <summary>
    ''' When locked, pulse period = 2*PW + PI + PD, with PI counted only for wave index 0. It is
    ''' computed in shown units, converted, rounded to three decimals, sent, and written back, and
    ''' the field is disabled. Unlocking only re-enables the field.
    ''' </summary>
    Private Sub Ch2PWchange(ByVal pos As Integer)
        If ckCh2SquarePW.Checked Then 'keep pulse period = 2 * pulse width + pulse interphase + pulse delay
            If ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 0)
            Dim delay, inter, width As Decimal
            Decimal.TryParse(NumCh2PW.Text, width) : Decimal.TryParse(NumCh2PD.Text, delay)
            If CbCh2Wave.SelectedIndex = 0 Then Decimal.TryParse(NumCh2PI.Text, inter) Else inter = 0
            ' Rounding happens after division. For example, with factor 1000, PW 1, PI 0.5 and PD
            ' 0.2 give 2.7 and then 0.0027, which is stored as 0.003, so the field shows 3.
            STRINGData(pos) = Math.Round((width * 2 + inter + delay) / factor(frmUnitsRes.cbUnitsCh2.SelectedIndex), 3).ToString
            comm.SendString(pos, STRINGData(pos))
            ' The stored value, in the unit shown, is written back into NumCh2PP.Value.
            NumCh2PP.Value = Decimal.Parse(STRINGData(pos)) * factor(frmUnitsRes.cbUnitsCh2.SelectedIndex)
            NumCh2PP.Enabled = False
            If Ch2CheckTimes() = "" And ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 1)
        Else
            NumCh2PP.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The checkbox's Tag is likewise a pulse-period index in 140–147, from which Ch2Allchange
    ''' finds the train slots.
    ''' </summary>
    Private Sub ckCh2SquareAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh2SquareAll.CheckedChanged
        'comes into effect at time change, bypassing this action
        Dim ck As CheckBox = CType(sender, CheckBox)
        Dim pos As Integer = CInt(ck.Tag)
        Ch2Allchange(pos)
    End Sub

    ''' <summary>
    ''' When locked, train period = pulse period + train delay, stored 24 below pos, and train width
    ''' = pulse period, stored 32 below. For example, pos 140 writes 116 and 108. Both use the same
    ''' three-decimal rounding, and both fields are disabled until the lock is cleared.
    ''' </summary>
    Private Sub Ch2Allchange(ByVal pos As Integer)
        If ckCh2SquareAll.Checked Then 'keep train period = pulse period + train delay and train width = pulse period
            If ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 0)
            Dim pperio, tdelay As Decimal
            Decimal.TryParse(NumCh2PP.Text, pperio) : Decimal.TryParse(NumCh2TD.Text, tdelay)
            STRINGData(pos - 24) = Math.Round((pperio + tdelay) / factor(frmUnitsRes.cbUnitsCh2.SelectedIndex), 3).ToString
            STRINGData(pos - 32) = Math.Round(pperio / factor(frmUnitsRes.cbUnitsCh2.SelectedIndex), 3).ToString
            comm.SendString(pos - 24, STRINGData(pos - 24))
            NumCh2TP.Value = Decimal.Parse(STRINGData(pos - 24)) * factor(frmUnitsRes.cbUnitsCh2.SelectedIndex)
            NumCh2TP.Enabled = False
            comm.SendString(pos - 32, STRINGData(pos - 32))
            NumCh2TW.Value = Decimal.Parse(STRINGData(pos - 32)) * factor(frmUnitsRes.cbUnitsCh2.SelectedIndex)
            NumCh2TW.Enabled = False
            ' Resumes only if the derived train values pass every timing rule.
            If Ch2CheckTimes() = "" And ckCh2Stat.Checked Then comm.Sendbyte(CInt(ckCh2Stat.Tag), 1)
        Else
            NumCh2TP.Enabled = True : NumCh2TW.Enabled = True
        End If
    End Sub

#End Region

#Region " Ch3 Controls "

    ''' <summary>
    ''' The manual trigger writes 1 at the button's index and forces the trigger combo to index 1
    ''' before sending.
    ''' </summary>
    Private Sub btnCh3Mtrig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCh3Mtrig.Click
        Dim pos As Integer = CInt(btnCh3Mtrig.Tag)
        RemoveHandler btnCh3Mtrig.Click, AddressOf btnCh3Mtrig_Click
        BYTEData(pos) = 1
        CbCh3Trig.SelectedIndex = 1
        comm.Sendbyte(pos, BYTEData(pos))
        ' The sound plays only when the option is on, frmMain.Disable is visible, and channel 3 is
        ' running.
        If frmOptions.rbOn.Checked And frmMain.Disable.Visible And ckCh3Stat.Checked Then My.Computer.Audio.Play(My.Resources.SOUND713, AudioPlayMode.Background)
        AddHandler btnCh3Mtrig.Click, AddressOf btnCh3Mtrig_Click
    End Sub

    ''' <summary>
    ''' Switches channel 3 on or off: it sends 1 or 0 at the checkbox's index and swaps the icons,
    ''' using the gray variants while frmMain.Enable is visible.
    ''' </summary>
    Private Sub ckCh3Stat_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckCh3Stat.CheckedChanged
        Dim pos As Integer = CInt(ckCh3Stat.Tag)
        RemoveHandler ckCh3Stat.CheckedChanged, AddressOf ckCh3Stat_CheckedChanged
        If ckCh3Stat.Checked Then
            If frmMain.Enable.Visible Then ckCh3Stat.Image = My.Resources.pause_gray_30 Else ckCh3Stat.Image = My.Resources.pause_30
            lbChCh3.Image = My.Resources.onCh3
            BYTEData(pos) = 1 : comm.Sendbyte(pos, BYTEData(pos))
        Else
            If frmMain.Enable.Visible Then ckCh3Stat.Image = My.Resources.play_green__30_gray Else ckCh3Stat.Image = My.Resources.play_green_30
            lbChCh3.Image = My.Resources.offCh3
            BYTEData(pos) = 0 : comm.Sendbyte(pos, BYTEData(pos))
        End If
        AddHandler ckCh3Stat.CheckedChanged, AddressOf ckCh3Stat_CheckedChanged
    End Sub

    Friend Sub Ch3Units_Changed()
        Ch3ResUnit_Change()
        CbCh3Wave_Change()
    End Sub

    ''' <summary>
    ''' Rescales the five channel 3 voltage fields to the newly chosen unit. It reads from WORDData
    ''' at offsets 0, 8, 16, 24 and 32 from ckCh3Stat's index, and nothing is sent.
    ''' </summary>
    Private Sub cbVUnitsCh3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVUnitsCh3.SelectedIndexChanged
        Dim pos As Integer = CInt(ckCh3Stat.Tag)
        ' Limits are first widened to ±99999 so the rescaled value can be set without going out of
        ' range. The unit's own limits applied next clamp the value if it falls outside them.
        NumCh3AO.Maximum = 99999 : NumCh3AO.Minimum = -99999
        NumCh3AO.Value = (WORDData(0 + pos) - 32768) / vf(cbVUnitsCh3.SelectedIndex)
        ' The offset field uses its own vmxo/vmno limits, while the other four share vmx/vmn.
        NumCh3AO.Maximum = vmxo(cbVUnitsCh3.SelectedIndex) : NumCh3AO.Minimum = vmno(cbVUnitsCh3.SelectedIndex) : NumCh3AO.DecimalPlaces = vp(cbVUnitsCh3.SelectedIndex) : NumCh3AO.Increment = vi(cbVUnitsCh3.SelectedIndex)

        NumCh3AP.Maximum = 99999 : NumCh3AP.Minimum = -99999
        NumCh3AP.Value = (WORDData(8 + pos) - 32768) / vf(cbVUnitsCh3.SelectedIndex)
        NumCh3AP.Maximum = vmx(cbVUnitsCh3.SelectedIndex) : NumCh3AP.Minimum = vmn(cbVUnitsCh3.SelectedIndex) : NumCh3AP.DecimalPlaces = vp(cbVUnitsCh3.SelectedIndex) : NumCh3AP.Increment = vi(cbVUnitsCh3.SelectedIndex)

        NumCh3AN.Maximum = 99999 : NumCh3AN.Minimum = -99999
        NumCh3AN.Value = (WORDData(16 + pos) - 32768) / vf(cbVUnitsCh3.SelectedIndex)
        NumCh3AN.DecimalPlaces = vp(cbVUnitsCh3.SelectedIndex) : NumCh3AN.Increment = vi(cbVUnitsCh3.SelectedIndex) : NumCh3AN.Maximum = vmx(cbVUnitsCh3.SelectedIndex) : NumCh3AN.Minimum = vmn(cbVUnitsCh3.SelectedIndex)

        NumCh3AC.Maximum = 99999 : NumCh3AC.Minimum = -99999
        NumCh3AC.Value = (WORDData(24 + pos) - 32768) / vf(cbVUnitsCh3.SelectedIndex)
        NumCh3AC.DecimalPlaces = vp(cbVUnitsCh3.SelectedIndex) : NumCh3AC.Increment = vi(cbVUnitsCh3.SelectedIndex) : NumCh3AC.Maximum = vmx(cbVUnitsCh3.SelectedIndex) : NumCh3AC.Minimum = vmn(cbVUnitsCh3.SelectedIndex)

        NumCh3AS.Maximum = 99999 : NumCh3AS.Minimum = -99999
        NumCh3AS.Value = (WORDData(32 + pos) - 32768) / vf(cbVUnitsCh3.SelectedIndex)
        NumCh3AS.DecimalPlaces = vp(cbVUnitsCh3.SelectedIndex) : NumCh3AS.Increment = vi(cbVUnitsCh3.SelectedIndex) : NumCh3AS.Maximum = vmx(cbVUnitsCh3.SelectedIndex) : NumCh3AS.Minimum = vmn(cbVUnitsCh3.SelectedIndex)
        CbCh3Wave_Change()
    End Sub

#End Region

End Class
