' Turns edits to channel 5 controls into device writes, and handles channel 6's manual trigger,
' on/off switch and voltage unit change. Each control keeps the index of its value in its Tag.
' Handlers store the new value in BYTEData, WORDData or STRINGData at that index and send it with
' the matching comm call. While ckCh5Stat is checked, several channel 5 handlers send 0 to that
' checkbox's slot before a change and 1 after it, and Ch5CheckTimes can leave it at 0 when a
' timing rule fails. Timing edits all pass through Ch5TimeChange, which applies the two square
' options through Ch5PWchange and then Ch5Allchange, in that order, before the timing is checked
' again.
Partial Public Class frmPanel
    Inherits Form

    ''' <summary>
    ''' Maps the selected list position to a byte code: positions 0, 1, 2 and 3 give 0, 2, 4 and 5,
    ''' and any higher position gives 0. The handler is detached while it runs, so a change to the
    ''' same list during the call does not enter it again.
    ''' </summary>
    Private Sub CbCh5Wave_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh5Wave.SelectedIndexChanged
        Dim pos As Integer = CbCh5Wave.Tag
        RemoveHandler CbCh5Wave.SelectedIndexChanged, AddressOf CbCh5Wave_SelectedIndexChanged

        ' The channel is stopped before the new code is written. It is restarted only if
        ' Ch5CheckTimes returns an empty string, because the wave choice decides which pulse
        ' period rule applies.
        If ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 0)
        Select Case CByte(CbCh5Wave.SelectedIndex)
            Case 0
                BYTEData(pos) = &H0
            Case 1
                BYTEData(pos) = &H2
            Case 2
                BYTEData(pos) = &H4
            Case 3
                BYTEData(pos) = &H5
            Case Else
                BYTEData(pos) = &H0
        End Select
        comm.Sendbyte(pos, BYTEData(pos))
        CbCh5Wave_Change()
        If Ch5CheckTimes() = "" And ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 1)
        AddHandler CbCh5Wave.SelectedIndexChanged, AddressOf CbCh5Wave_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Writes 1 when checked and 0 when not. Unlike the wave and combo handlers, this one does not
    ''' stop the channel around the write.
    ''' </summary>
    Private Sub rbCh5Sdec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCh5Sdec.CheckedChanged
        Dim pos As Integer = rbCh5Sdec.Tag
        RemoveHandler rbCh5Sdec.CheckedChanged, AddressOf rbCh5Sdec_CheckedChanged
        If rbCh5Sdec.Checked Then
            BYTEData(pos) = &H1
        Else
            BYTEData(pos) = &H0
        End If
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler rbCh5Sdec.CheckedChanged, AddressOf rbCh5Sdec_CheckedChanged
    End Sub

    ''' <summary>
    ''' Serves three lists. Each list's Tag picks its own slot, and the selected position is stored
    ''' as the byte value unchanged. The channel is restarted without a timing check, and
    ''' Ch5ManTrigCheck runs after the write so the trigger button follows the new trigger choice.
    ''' </summary>
    Private Sub Ch5Combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh5Gate.SelectedIndexChanged, CbCh5Sync.SelectedIndexChanged, CbCh5Trig.SelectedIndexChanged
        Dim combo As ComboBox = sender
        RemoveHandler combo.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged

        If ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 0)
        Dim pos As Integer = combo.Tag
        BYTEData(pos) = combo.SelectedIndex
        comm.Sendbyte(pos, BYTEData(pos))
        Ch5ManTrigCheck()
        If ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 1)
        AddHandler combo.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged
    End Sub

    Friend Sub Ch5ManTrigCheck()
        ' The manual trigger button is shown only while trigger position 1 is selected.
        If CbCh5Trig.SelectedIndex = 1 Then
            btnCh5Mtrig.Visible = True
        Else
            btnCh5Mtrig.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The box value is stored and sent as it is, with no unit conversion and no stop of the
    ''' channel.
    ''' </summary>
    Private Sub NumCh5TrNum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh5TrNum.ValueChanged
        Dim pos As Integer = NumCh5TrNum.Tag
        RemoveHandler NumCh5TrNum.ValueChanged, AddressOf NumCh5TrNum_ValueChanged
        BYTEData(pos) = NumCh5TrNum.Value
        comm.Sendbyte(pos, BYTEData(pos))
        AddHandler NumCh5TrNum.ValueChanged, AddressOf NumCh5TrNum_ValueChanged
    End Sub

    ''' <summary>
    ''' All nine timing boxes share this handler, so all nine are detached, not only the sender, and
    ''' all are attached again at the end.
    ''' </summary>
    Private Sub Ch5Time_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh5PI.MouseUp, NumCh5ScC.MouseUp, NumCh5ScS.MouseUp, NumCh5PP.MouseUp, NumCh5PW.MouseUp, NumCh5PD.MouseUp, NumCh5TP.MouseUp, NumCh5TW.MouseUp, NumCh5TD.MouseUp
        RemoveHandler NumCh5TD.MouseUp, AddressOf Ch5Time_MouseUp
        RemoveHandler NumCh5TW.MouseUp, AddressOf Ch5Time_MouseUp
        RemoveHandler NumCh5TP.MouseUp, AddressOf Ch5Time_MouseUp
        RemoveHandler NumCh5PW.MouseUp, AddressOf Ch5Time_MouseUp
        RemoveHandler NumCh5PP.MouseUp, AddressOf Ch5Time_MouseUp
        RemoveHandler NumCh5PD.MouseUp, AddressOf Ch5Time_MouseUp
        RemoveHandler NumCh5PI.MouseUp, AddressOf Ch5Time_MouseUp
        RemoveHandler NumCh5ScS.MouseUp, AddressOf Ch5Time_MouseUp
        RemoveHandler NumCh5ScC.MouseUp, AddressOf Ch5Time_MouseUp
        Dim time As Decimal
        Dim box As NumericUpDown = sender
        Dim pos As Integer = box.Tag
        Dim parsed As Boolean = Decimal.TryParse(box.Text, time)
        ' The box value is divided by the factor for the selected unit before it is stored.
        ' An unreadable entry is not sent, and the comparison with STRINGData skips the device
        ' write when the value is unchanged.
        Dim tstring As String = (time / factor(frmUnitsRes.cbUnitsCh5.SelectedIndex)).ToString
        ' When parsing fails, time stays 0 and the divided string is still built, but parsed is
        ' False and nothing is sent.
        If parsed And STRINGData(pos) <> tstring Then
            Ch5TimeChange(pos, tstring, sender)
        End If
        AddHandler NumCh5TD.MouseUp, AddressOf Ch5Time_MouseUp
        AddHandler NumCh5TW.MouseUp, AddressOf Ch5Time_MouseUp
        AddHandler NumCh5TP.MouseUp, AddressOf Ch5Time_MouseUp
        AddHandler NumCh5PW.MouseUp, AddressOf Ch5Time_MouseUp
        AddHandler NumCh5PP.MouseUp, AddressOf Ch5Time_MouseUp
        AddHandler NumCh5PD.MouseUp, AddressOf Ch5Time_MouseUp
        AddHandler NumCh5PI.MouseUp, AddressOf Ch5Time_MouseUp
        AddHandler NumCh5ScS.MouseUp, AddressOf Ch5Time_MouseUp
        AddHandler NumCh5ScC.MouseUp, AddressOf Ch5Time_MouseUp

    End Sub

    Private Sub Ch5Times_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh5PI.KeyUp, NumCh5ScC.KeyUp, NumCh5ScS.KeyUp, NumCh5PP.KeyUp, NumCh5PW.KeyUp, NumCh5PD.KeyUp, NumCh5TP.KeyUp, NumCh5TW.KeyUp, NumCh5TD.KeyUp
        RemoveHandler NumCh5TD.KeyUp, AddressOf Ch5Times_KeyUp
        RemoveHandler NumCh5TW.KeyUp, AddressOf Ch5Times_KeyUp
        RemoveHandler NumCh5TP.KeyUp, AddressOf Ch5Times_KeyUp
        RemoveHandler NumCh5PW.KeyUp, AddressOf Ch5Times_KeyUp
        RemoveHandler NumCh5PP.KeyUp, AddressOf Ch5Times_KeyUp
        RemoveHandler NumCh5PD.KeyUp, AddressOf Ch5Times_KeyUp
        RemoveHandler NumCh5PI.KeyUp, AddressOf Ch5Times_KeyUp
        RemoveHandler NumCh5ScS.KeyUp, AddressOf Ch5Times_KeyUp
        RemoveHandler NumCh5ScC.KeyUp, AddressOf Ch5Times_KeyUp
        ' Only Enter, Up and Down trigger a write. Other keys, such as digits typed one at a time,
        ' do not, so a half-typed number is never sent.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Dim time As Decimal
            Dim box As NumericUpDown = sender
            Dim pos As Integer = box.Tag
            Dim parsed As Boolean = Decimal.TryParse(box.Text, time)
            Dim tstring As String = (time / factor(frmUnitsRes.cbUnitsCh5.SelectedIndex)).ToString
            If parsed And STRINGData(pos) <> tstring Then
                Ch5TimeChange(pos, tstring, sender)
            End If
        End If
        AddHandler NumCh5TD.KeyUp, AddressOf Ch5Times_KeyUp
        AddHandler NumCh5TW.KeyUp, AddressOf Ch5Times_KeyUp
        AddHandler NumCh5TP.KeyUp, AddressOf Ch5Times_KeyUp
        AddHandler NumCh5PW.KeyUp, AddressOf Ch5Times_KeyUp
        AddHandler NumCh5PP.KeyUp, AddressOf Ch5Times_KeyUp
        AddHandler NumCh5PD.KeyUp, AddressOf Ch5Times_KeyUp
        AddHandler NumCh5PI.KeyUp, AddressOf Ch5Times_KeyUp
        AddHandler NumCh5ScS.KeyUp, AddressOf Ch5Times_KeyUp
        AddHandler NumCh5ScC.KeyUp, AddressOf Ch5Times_KeyUp
    End Sub

    Private Sub Ch5Times_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh5PI.Leave, NumCh5ScC.Leave, NumCh5ScS.Leave, NumCh5PP.Leave, NumCh5PW.Leave, NumCh5PD.Leave, NumCh5TP.Leave, NumCh5TW.Leave, NumCh5TD.Leave
        RemoveHandler NumCh5TD.Leave, AddressOf Ch5Times_Leave
        RemoveHandler NumCh5TW.Leave, AddressOf Ch5Times_Leave
        RemoveHandler NumCh5TP.Leave, AddressOf Ch5Times_Leave
        RemoveHandler NumCh5PW.Leave, AddressOf Ch5Times_Leave
        RemoveHandler NumCh5PP.Leave, AddressOf Ch5Times_Leave
        RemoveHandler NumCh5PD.Leave, AddressOf Ch5Times_Leave
        RemoveHandler NumCh5PI.Leave, AddressOf Ch5Times_Leave
        RemoveHandler NumCh5ScS.Leave, AddressOf Ch5Times_Leave
        RemoveHandler NumCh5ScC.Leave, AddressOf Ch5Times_Leave
        ' Unlike the mouse and key paths, there is no parsed check here. The TryParse result
        ' replaces the box value, and when the text cannot be read the value is 0 and is still
        ' compared and sent.
        Dim time As Decimal
        Dim box As NumericUpDown = sender
        Dim pos As Integer = box.Tag
        If box.Text <> "" Then time = box.Value
        Decimal.TryParse(box.Text, time)
        Dim tstring As String = (time / factor(frmUnitsRes.cbUnitsCh5.SelectedIndex)).ToString
        If STRINGData(pos) <> tstring Then
            Ch5TimeChange(pos, tstring, sender)
        End If
        AddHandler NumCh5TD.Leave, AddressOf Ch5Times_Leave
        AddHandler NumCh5TW.Leave, AddressOf Ch5Times_Leave
        AddHandler NumCh5TP.Leave, AddressOf Ch5Times_Leave
        AddHandler NumCh5PW.Leave, AddressOf Ch5Times_Leave
        AddHandler NumCh5PP.Leave, AddressOf Ch5Times_Leave
        AddHandler NumCh5PD.Leave, AddressOf Ch5Times_Leave
        AddHandler NumCh5PI.Leave, AddressOf Ch5Times_Leave
        AddHandler NumCh5ScS.Leave, AddressOf Ch5Times_Leave
        AddHandler NumCh5ScC.Leave, AddressOf Ch5Times_Leave
    End Sub

    ''' <summary>
    ''' Stores and sends the new time string, then applies the square options. Each offset moves the
    ''' edited slot into the range 140–147 with the same remainder, which is where Ch5PWchange
    ''' writes the period. For example, 133 becomes 141, 126 and 150 become 142, and 103 becomes
    ''' 143. Ch5PWchange runs before Ch5Allchange because Ch5Allchange reads the period box that
    ''' Ch5PWchange has just set.
    ''' </summary>
    Private Sub Ch5TimeChange(ByVal pos As Integer, ByVal time As String, ByVal sender As Object)
        If ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 0)
        STRINGData(pos) = time
        comm.SendString(pos, STRINGData(pos))
        If ckCh5SquareAll.Checked And ckCh5SquarePW.Checked Then
            If pos > 131 And pos < 140 Then
                Ch5PWchange(pos + 8)
                Ch5Allchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then
                Ch5PWchange(pos + 16)
                Ch5Allchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then
                Ch5PWchange(pos - 8)
                Ch5Allchange(pos - 8)
            ElseIf pos > 99 And pos < 108 Then
                Ch5Allchange(pos + 40)
            End If
        ElseIf ckCh5SquareAll.Checked Then
            If pos > 139 And pos < 148 Then
                Ch5Allchange(pos)
            ElseIf pos > 99 And pos < 108 Then
                Ch5Allchange(pos + 40)
            End If
        ElseIf ckCh5SquarePW.Checked Then
            If pos > 131 And pos < 140 Then
                Ch5PWchange(pos + 8)
            ElseIf pos > 123 And pos < 132 Then
                Ch5PWchange(pos + 16)
            ElseIf pos > 147 And pos < 156 Then
                Ch5PWchange(pos - 8)
            End If
        End If
        ' The channel is restarted here without checking the timing. Ch5CheckTimes then stops it
        ' again if a rule fails.
        If ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 1)
        Update_TimeCalc(sender)
        Ch5CheckTimes()
    End Sub

    ''' <summary>
    ''' Each volts handler detaches only itself from the box that raised the event, and the work is
    ''' done by Ch5VoltsChanged.
    ''' </summary>
    Private Sub Ch5Volts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumCh5AO.MouseUp, NumCh5AN.MouseUp, NumCh5AC.MouseUp, NumCh5AP.MouseUp, NumCh5AS.MouseUp
        Dim box As NumericUpDown = sender
        RemoveHandler box.MouseUp, AddressOf Ch5Volts_MouseUp
        Ch5VoltsChanged(sender)
        AddHandler box.MouseUp, AddressOf Ch5Volts_MouseUp
    End Sub

    Private Sub Ch5Volts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumCh5AO.KeyUp, NumCh5AN.KeyUp, NumCh5AC.KeyUp, NumCh5AP.KeyUp, NumCh5AS.KeyUp
        Dim box As NumericUpDown = sender
        RemoveHandler box.KeyUp, AddressOf Ch5Volts_KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Ch5VoltsChanged(sender)
        End If
        AddHandler box.KeyUp, AddressOf Ch5Volts_KeyUp
    End Sub

    Private Sub Ch5Volts_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumCh5AO.Leave, NumCh5AN.Leave, NumCh5AC.Leave, NumCh5AP.Leave, NumCh5AS.Leave
        Dim box As NumericUpDown = sender
        RemoveHandler box.Leave, AddressOf Ch5Volts_Leave
        Ch5VoltsChanged(sender)
        AddHandler box.Leave, AddressOf Ch5Volts_Leave
    End Sub

    ''' <summary>
    ''' The checkbox's Tag is taken as the slot of the positive amplitude, and its mirror is written
    ''' 8 slots higher. For example, a word of 33768 (32768 + 1000) gives 32768 - 1000 = 31768. The
    ''' matching box is then locked. Unchecking only unlocks it and sends nothing.
    ''' </summary>
    Private Sub ckCh5BiPulse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh5BiPulse.CheckedChanged
        Dim ck As CheckBox = sender
        Dim pos As Integer = ck.Tag
        If ckCh5BiPulse.Checked Then
            WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
            NumCh5AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh5.SelectedIndex)
            comm.SendWord(pos + 8, WORDData(pos + 8))
            NumCh5AN.Enabled = False
        Else
            NumCh5AN.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A word is the box value times vf for the chosen unit, plus 32768, so 32768 stands for zero.
    ''' For example, with a vf of 100 a value of 1.5 gives 32918, and -1.5 gives 32618. Nothing is
    ''' sent when the word has not changed.
    ''' </summary>
    Private Sub Ch5VoltsChanged(ByVal sender As Object)
        Dim word As Integer
        Dim box As NumericUpDown = sender
        Dim pos As Integer = box.Tag
        word = box.Value * vf(cbVUnitsCh5.SelectedIndex) + 32768
        If WORDData(pos) <> word Then
            WORDData(pos) = box.Value * vf(cbVUnitsCh5.SelectedIndex) + 32768
            comm.SendWord(pos, WORDData(pos))
            ' When bi-pulse is on, the positive amplitude is mirrored around 32768 into the slot 8
            ' above it. So 32918 becomes 32618, shown back in NumCh5AN as the negative of
            ' NumCh5AP.
            If ckCh5BiPulse.Checked And box Is NumCh5AP Then
                WORDData(pos + 8) = 32768 - (WORDData(pos) - 32768)
                NumCh5AN.Value = (WORDData(pos + 8) - 32768) / vf(cbVUnitsCh5.SelectedIndex)
                comm.SendWord(pos + 8, WORDData(pos + 8))
                NumCh5AN.Enabled = False
            ElseIf Not ckCh5BiPulse.Checked Then
                NumCh5AN.Enabled = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Checks the timing rules on the box values as they are shown, not on STRINGData. It gathers
    ''' one message line and one short code for each rule that fails. It returns an empty string
    ''' only when all rules pass, and callers test for that.
    ''' </summary>
    Private Function Ch5CheckTimes() As String
        Dim bErr As Boolean = False
        Dim strErr As String = ""
        Dim statusCodes As String = ""
        ' pulse period constains the pulse width and pulse interphase
        If CbCh5Wave.SelectedIndex = 0 Then
            ' For waveform 0, equality passes. With width 0.1, interphase 0.05 and delay 0.2, a
            ' period of 0.45 is accepted and 0.44 is not.
            If NumCh5PP.Value < (2 * NumCh5PW.Value + NumCh5PI.Value + NumCh5PD.Value) Then
                bErr = True
                strErr = strErr & "Pulse Period must be > 2 * Pulse Width + Pulse Interphase + Pulse Delay. " & vbCrLf
                statusCodes = statusCodes & "PP>=2*PW+PI+PD "
            End If
        Else
            ' For the other waveforms, equality fails. With width 0.1 and delay 0.2, a period of
            ' 0.3 is rejected.
            If NumCh5PP.Value <= (NumCh5PW.Value + NumCh5PD.Value) Then
                bErr = True
                strErr = strErr & "Pulse Period must be >  Pulse Width + Pulse Delay. " & vbCrLf
                statusCodes = statusCodes & "PP>=PW+PD "
            End If
        End If
        If NumCh5PW.Value = 0 Then
            bErr = True
            strErr = strErr & "Pulse Width must be greater than 0. " & vbCrLf
            statusCodes = statusCodes & "PW=0 "
        End If
        If NumCh5TW.Value < NumCh5PP.Value Then
            bErr = True
            strErr = strErr & "Train Width must be > or = Pulse Period " & vbCrLf
            statusCodes = statusCodes & "TW>=PP "
        End If
        If NumCh5TP.Value < (NumCh5TW.Value + NumCh5TD.Value) Then
            bErr = True
            strErr = strErr & "Train Period must be > or =  Train Width + Train Delay  " & vbCrLf
            statusCodes = statusCodes & "TP>=TW+TD "
        End If
        ' On failure the warning image is set and the channel is stopped. On success the channel
        ' is restarted only if the image was the warning, so a passing check resumes a channel
        ' that an earlier failing check had stopped.
        If bErr Then
            imgCh5Status.Image = warningImage
            If ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 0)
        Else
            If ckCh5Stat.Checked And imgCh5Status.Image Is warningImage Then comm.Sendbyte(ckCh5Stat.Tag, 1)
            imgCh5Status.Image = My.Resources.check_30
        End If
        ' The codes are written even when empty, which clears the codes left by an earlier
        ' failure.
        frmMain.StatTime.Text = statusCodes
        Return strErr
    End Function

    Private Sub imgCh5Status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgCh5Status.Click
        Dim tError As String = Ch5CheckTimes()
        ' Each message ends with a line break, so any failing rule makes the text longer than 2
        ' characters and shows the box.
        If tError.Length > 2 Then
            MsgBox(tError, , "Timing Error")
        End If
    End Sub

    ''' <summary>
    ''' The checkbox's Tag is the slot that Ch5PWchange writes the derived period into.
    ''' </summary>
    Private Sub ckCh5SquarePW_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh5SquarePW.CheckedChanged
        Dim ck As CheckBox = sender
        Dim pos As Integer = ck.Tag
        Ch5PWchange(pos)
    End Sub

    ''' <summary>
    ''' When checked, derives the pulse period from the width, interphase and delay boxes, sends it
    ''' and locks the period box. When unchecked, it only unlocks the box. A box whose text cannot
    ''' be read counts as 0.
    ''' </summary>
    Private Sub Ch5PWchange(ByVal pos As Integer)
        If ckCh5SquarePW.Checked Then
            If ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 0)
            Dim pw As Decimal
            Decimal.TryParse(NumCh5PW.Text, pw)
            Dim pd, pi As Decimal
            Decimal.TryParse(NumCh5PD.Text, pd)
            If CbCh5Wave.SelectedIndex = 0 Then
                Decimal.TryParse(NumCh5PI.Text, pi)
            Else
                pi = 0
            End If
            ' Here pw holds the pulse width and pd the pulse delay. The period is twice the width
            ' plus interphase plus delay, so width 0.1, interphase 0.05 and delay 0.2 give 0.45.
            ' For waveforms other than 0 the interphase counts as 0, and the result still exceeds
            ' width plus delay.
            STRINGData(pos) = Math.Round((pw * 2 + pi + pd) / factor(frmUnitsRes.cbUnitsCh5.SelectedIndex), 3).ToString
            ' Because the stored string is rounded to 3 places after the division, the value
            ' written back to the box can differ slightly from the exact sum.
            comm.SendString(pos, STRINGData(pos))
            ' The stored value in the box's unit is written back into the box.
            NumCh5PP.Value = Decimal.Parse(STRINGData(pos)) * factor(frmUnitsRes.cbUnitsCh5.SelectedIndex)
            NumCh5PP.Enabled = False
            ' Restarts the channel only when all timing rules pass.
            If Ch5CheckTimes() = "" And ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 1)
        Else
            NumCh5PP.Enabled = True
        End If
    End Sub

    Private Sub ckCh5SquareAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh5SquareAll.CheckedChanged
        Dim ck As CheckBox = sender
        Dim pos As Integer = ck.Tag
        Ch5Allchange(pos)
    End Sub

    ''' <summary>
    ''' Writes the train period to pos - 24 and the train width to pos - 32. Called with 140–147,
    ''' these land in 116–123 and 108–115. Period plus train delay becomes the train period, and the
    ''' period alone becomes the train width. Both train rules then hold with equality: a period of
    ''' 0.45 and delay 0.1 give a train period of 0.55 and a train width of 0.45.
    ''' </summary>
    Private Sub Ch5Allchange(ByVal pos As Integer)
        If ckCh5SquareAll.Checked Then
            If ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 0)
            Dim pp, td, ptd As Decimal
            Decimal.TryParse(NumCh5PP.Text, pp)
            Decimal.TryParse(NumCh5TD.Text, td)
            ' Values are read in the box unit, divided by factor and rounded to 3 places. Each box
            ' is then set from the stored string so that the box and the device hold the same
            ' value.
            ptd = Math.Round((pp + td) / factor(frmUnitsRes.cbUnitsCh5.SelectedIndex), 3)
            STRINGData(pos - 24) = ptd.ToString
            ptd = Math.Round(pp / factor(frmUnitsRes.cbUnitsCh5.SelectedIndex), 3)
            STRINGData(pos - 32) = ptd.ToString
            comm.SendString(pos - 24, STRINGData(pos - 24))
            NumCh5TP.Value = Decimal.Parse(STRINGData(pos - 24)) * factor(frmUnitsRes.cbUnitsCh5.SelectedIndex)
            NumCh5TP.Enabled = False
            comm.SendString(pos - 32, STRINGData(pos - 32))
            NumCh5TW.Value = Decimal.Parse(STRINGData(pos - 32)) * factor(frmUnitsRes.cbUnitsCh5.SelectedIndex)
            NumCh5TW.Enabled = False
            If Ch5CheckTimes() = "" And ckCh5Stat.Checked Then comm.Sendbyte(ckCh5Stat.Tag, 1)
        Else
            NumCh5TP.Enabled = True
            NumCh5TW.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes 1 to the button's slot and selects trigger position 1. The sound plays only when the
    ''' options switch, the Disable indicator on frmMain and the channel 6 switch are all on.
    ''' </summary>
    Private Sub btnCh6Mtrig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCh6Mtrig.Click
        Dim pos As Integer = btnCh6Mtrig.Tag
        RemoveHandler btnCh6Mtrig.Click, AddressOf btnCh6Mtrig_Click
        BYTEData(pos) = 1
        CbCh6Trig.SelectedIndex = 1
        comm.Sendbyte(pos, BYTEData(pos))
        If frmOptions.rbOn.Checked And frmMain.Disable.Visible And ckCh6Stat.Checked Then My.Computer.Audio.Play(My.Resources.SOUND713, AudioPlayMode.Background)
        AddHandler btnCh6Mtrig.Click, AddressOf btnCh6Mtrig_Click
    End Sub

    Private Sub ckCh6Stat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCh6Stat.CheckedChanged
        Dim pos As Integer = ckCh6Stat.Tag
        RemoveHandler ckCh6Stat.CheckedChanged, AddressOf ckCh6Stat_CheckedChanged

        ' The gray images are used while frmMain's Enable indicator is visible. In either case the
        ' slot gets 1 when checked and 0 when not.
        If ckCh6Stat.Checked Then
            If frmMain.Enable.Visible Then
                ckCh6Stat.Image = My.Resources.pause_gray_30
            Else
                ckCh6Stat.Image = My.Resources.pause_30
            End If
            lbChCh6.Image = My.Resources.onCh6
            BYTEData(pos) = 1
            comm.Sendbyte(pos, BYTEData(pos))
        Else
            If frmMain.Enable.Visible Then
                ckCh6Stat.Image = My.Resources.play_green__30_gray
            Else
                ckCh6Stat.Image = My.Resources.play_green_30
            End If
            lbChCh6.Image = My.Resources.offCh6
            BYTEData(pos) = 0
            comm.Sendbyte(pos, BYTEData(pos))
        End If
        AddHandler ckCh6Stat.CheckedChanged, AddressOf ckCh6Stat_CheckedChanged
    End Sub

    Friend Sub Ch6Units_Changed()
        ' Refreshes the resolution unit first and the waveform display second.
        Ch6ResUnit_Change()
        CbCh6Wave_Change()
    End Sub

    ''' <summary>
    ''' The five amplitude words sit at the switch's slot plus 0, 8, 16, 24 and 32, and each is
    ''' shown as (word - 32768) / vf for the new unit. For example, 32918 with a vf of 100 shows as
    ''' 1.5. The limits are widened to ±99999 before Value is set, so a converted value outside the
    ''' old unit's limits is accepted. The new unit's limits are applied afterwards, and
    ''' NumericUpDown moves any value outside them to the nearest limit.
    ''' </summary>
    Private Sub cbVUnitsCh6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVUnitsCh6.SelectedIndexChanged
        Dim p As Integer = ckCh6Stat.Tag
        NumCh6AO.Maximum = 99999
        NumCh6AO.Minimum = -99999
        NumCh6AO.Value = (WORDData(0 + p) - 32768) / vf(cbVUnitsCh6.SelectedIndex)
        ' The offset box takes its limits from vmxo and vmno, while the other four boxes use vmx
        ' and vmn.
        NumCh6AO.Maximum = vmxo(cbVUnitsCh6.SelectedIndex)
        NumCh6AO.Minimum = vmno(cbVUnitsCh6.SelectedIndex)
        NumCh6AO.DecimalPlaces = vp(cbVUnitsCh6.SelectedIndex)
        NumCh6AO.Increment = vi(cbVUnitsCh6.SelectedIndex)
        NumCh6AP.Maximum = 99999
        NumCh6AP.Minimum = -99999
        NumCh6AP.Value = (WORDData(8 + p) - 32768) / vf(cbVUnitsCh6.SelectedIndex)
        NumCh6AP.Maximum = vmx(cbVUnitsCh6.SelectedIndex)
        NumCh6AP.Minimum = vmn(cbVUnitsCh6.SelectedIndex)
        NumCh6AP.DecimalPlaces = vp(cbVUnitsCh6.SelectedIndex)
        NumCh6AP.Increment = vi(cbVUnitsCh6.SelectedIndex)
        NumCh6AN.Maximum = 99999
        NumCh6AN.Minimum = -99999
        NumCh6AN.Value = (WORDData(16 + p) - 32768) / vf(cbVUnitsCh6.SelectedIndex)
        NumCh6AN.DecimalPlaces = vp(cbVUnitsCh6.SelectedIndex)
        NumCh6AN.Increment = vi(cbVUnitsCh6.SelectedIndex)
        NumCh6AN.Maximum = vmx(cbVUnitsCh6.SelectedIndex)
        NumCh6AN.Minimum = vmn(cbVUnitsCh6.SelectedIndex)
        NumCh6AC.Maximum = 99999
        NumCh6AC.Minimum = -99999
        NumCh6AC.Value = (WORDData(24 + p) - 32768) / vf(cbVUnitsCh6.SelectedIndex)
        NumCh6AC.DecimalPlaces = vp(cbVUnitsCh6.SelectedIndex)
        NumCh6AC.Increment = vi(cbVUnitsCh6.SelectedIndex)
        NumCh6AC.Maximum = vmx(cbVUnitsCh6.SelectedIndex)
        NumCh6AC.Minimum = vmn(cbVUnitsCh6.SelectedIndex)
        NumCh6AS.Maximum = 99999
        NumCh6AS.Minimum = -99999
        NumCh6AS.Value = (WORDData(32 + p) - 32768) / vf(cbVUnitsCh6.SelectedIndex)
        NumCh6AS.DecimalPlaces = vp(cbVUnitsCh6.SelectedIndex)
        NumCh6AS.Increment = vi(cbVUnitsCh6.SelectedIndex)
        NumCh6AS.Maximum = vmx(cbVUnitsCh6.SelectedIndex)
        NumCh6AS.Minimum = vmn(cbVUnitsCh6.SelectedIndex)
        CbCh6Wave_Change()

    End Sub
End Class
