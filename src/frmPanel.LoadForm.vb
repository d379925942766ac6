' Fills the instrument panel's eight channel columns from the shared tables BYTEData, WORDData and
' STRINGData and from the unit settings on frmUnitsRes, and handles closing, loading, disposal and
' copying for the panel. LoadForm gathers each channel's controls into arrays indexed 0 to 7 so
' one loop can set all eight channels, each from its own slot in blocks of eight table entries.
' Around that loop it detaches the change handlers and holds NoComms True. It runs the per-channel
' unit routines before and after the loop, then the time and manual trigger checks, and only then
' reattaches the handlers. ExamineBit decodes the per-channel output bitmask, and closing the
' window hides the panel instead of destroying it.
Imports System
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

#Region "Form Code"

    ''' <summary>
    ''' Must run after BYTEData, WORDData and STRINGData hold the values to show; it reads them but
    ''' never writes them. Channel N's values sit at index N-1 within each block of eight, so for
    ''' channel 3 the trigger byte is BYTEData(10) and the train delay string is STRINGData(102).
    ''' </summary>
    Public Sub LoadForm()
        ' Ch runs 0 to 7 and indexes both the control arrays and the data tables.
        Dim Ch As Integer
        ' Each array declared with upper bound 7 has eight slots, element 0 for channel 1 through
        ' element 7 for channel 8. The arrays hold references to controls already on the forms, so
        ' setting an element's property changes that control.
        Dim statusChecks(7) As CheckBox
        Dim triggerCombos(7) As ComboBox
        Dim trainNumberBoxes(7) As NumericUpDown
        Dim resolutionCombos(7) As ComboBox
        Dim voltUnitCombos(7) As ComboBox
        Dim gateCombos(7) As ComboBox
        Dim syncCombos(7) As ComboBox
        Dim trainDelayBoxes(7) As NumericUpDown
        Dim trainPeriodBoxes(7) As NumericUpDown
        Dim pulseDelayBoxes(7) As NumericUpDown
        Dim pulseWidthBoxes(7) As NumericUpDown
        Dim pulsePeriodBoxes(7) As NumericUpDown
        Dim trainWidthBoxes(7) As NumericUpDown
        Dim waveCombos(7) As ComboBox
        Dim spacingDecRadios(7) As RadioButton
        Dim spacingIncRadios(7) As RadioButton
        Dim interphaseBoxes(7) As NumericUpDown
        Dim spacingStartBoxes(7) As NumericUpDown
        Dim spacingChangeBoxes(7) As NumericUpDown
        Dim ampOffsetBoxes(7) As NumericUpDown
        Dim ampPositiveBoxes(7) As NumericUpDown
        Dim ampNegativeBoxes(7) As NumericUpDown
        Dim ampChangeBoxes(7) As NumericUpDown
        Dim ampStartBoxes(7) As NumericUpDown
        Dim timeUnitCombos(7) As ComboBox
        Dim multiplierCombos(7) As ComboBox

        ' Runs first so the resolution, multiplier and time-unit combos already hold their
        ' selections when they are read into ResUnits, ResMul and ResRes further down.
        frmUnitsRes.LoadForm()

        ' Stays True from here until the last line of the method, so any code reading NoComms
        ' while the controls are being filled sees True for the whole fill.
        NoComms = True

        ' These three groups belong to frmUnitsRes, not to this panel; every other array below
        ' holds this panel's own controls.
        resolutionCombos(0) = frmUnitsRes.CbCh1Res
        resolutionCombos(1) = frmUnitsRes.CbCh2Res
        resolutionCombos(2) = frmUnitsRes.CbCh3Res
        resolutionCombos(3) = frmUnitsRes.CbCh4Res
        resolutionCombos(4) = frmUnitsRes.CbCh5Res
        resolutionCombos(5) = frmUnitsRes.CbCh6Res
        resolutionCombos(6) = frmUnitsRes.CbCh7Res
        resolutionCombos(7) = frmUnitsRes.CbCh8Res

        multiplierCombos(0) = frmUnitsRes.cbMulCh1
        multiplierCombos(1) = frmUnitsRes.cbMulCh2
        multiplierCombos(2) = frmUnitsRes.cbMulCh3
        multiplierCombos(3) = frmUnitsRes.cbMulCh4
        multiplierCombos(4) = frmUnitsRes.cbMulCh5
        multiplierCombos(5) = frmUnitsRes.cbMulCh6
        multiplierCombos(6) = frmUnitsRes.cbMulCh7
        multiplierCombos(7) = frmUnitsRes.cbMulCh8

        timeUnitCombos(0) = frmUnitsRes.cbUnitsCh1
        timeUnitCombos(1) = frmUnitsRes.cbUnitsCh2
        timeUnitCombos(2) = frmUnitsRes.cbUnitsCh3
        timeUnitCombos(3) = frmUnitsRes.cbUnitsCh4
        timeUnitCombos(4) = frmUnitsRes.cbUnitsCh5
        timeUnitCombos(5) = frmUnitsRes.cbUnitsCh6
        timeUnitCombos(6) = frmUnitsRes.cbUnitsCh7
        timeUnitCombos(7) = frmUnitsRes.cbUnitsCh8

        statusChecks(0) = ckCh1Stat
        statusChecks(1) = ckCh2Stat
        statusChecks(2) = ckCh3Stat
        statusChecks(3) = ckCh4Stat
        statusChecks(4) = ckCh5Stat
        statusChecks(5) = ckCh6Stat
        statusChecks(6) = ckCh7Stat
        statusChecks(7) = ckCh8Stat

        triggerCombos(0) = CbCh1Trig
        triggerCombos(1) = CbCh2Trig
        triggerCombos(2) = CbCh3Trig
        triggerCombos(3) = CbCh4Trig
        triggerCombos(4) = CbCh5Trig
        triggerCombos(5) = CbCh6Trig
        triggerCombos(6) = CbCh7Trig
        triggerCombos(7) = CbCh8Trig

        trainNumberBoxes(0) = NumCh1TrNum
        trainNumberBoxes(1) = NumCh2TrNum
        trainNumberBoxes(2) = NumCh3TrNum
        trainNumberBoxes(3) = NumCh4TrNum
        trainNumberBoxes(4) = NumCh5TrNum
        trainNumberBoxes(5) = NumCh6TrNum
        trainNumberBoxes(6) = NumCh7TrNum
        trainNumberBoxes(7) = NumCh8TrNum

        waveCombos(0) = CbCh1Wave
        waveCombos(1) = CbCh2Wave
        waveCombos(2) = CbCh3Wave
        waveCombos(3) = CbCh4Wave
        waveCombos(4) = CbCh5Wave
        waveCombos(5) = CbCh6Wave
        waveCombos(6) = CbCh7Wave
        waveCombos(7) = CbCh8Wave

        voltUnitCombos(0) = cbVUnitsCh1
        voltUnitCombos(1) = cbVUnitsCh2
        voltUnitCombos(2) = cbVUnitsCh3
        voltUnitCombos(3) = cbVUnitsCh4
        voltUnitCombos(4) = cbVUnitsCh5
        voltUnitCombos(5) = cbVUnitsCh6
        voltUnitCombos(6) = cbVUnitsCh7
        voltUnitCombos(7) = cbVUnitsCh8

        ' Each channel's decrease and increase radios are set from the same byte below, one to the
        ' opposite of the other.
        spacingDecRadios(0) = rbCh1Sdec
        spacingDecRadios(1) = rbCh2Sdec
        spacingDecRadios(2) = rbCh3Sdec
        spacingDecRadios(3) = rbCh4Sdec
        spacingDecRadios(4) = rbCh5Sdec
        spacingDecRadios(5) = rbCh6Sdec
        spacingDecRadios(6) = rbCh7Sdec
        spacingDecRadios(7) = rbCh8Sdec
        spacingIncRadios(0) = rbCh1Sinc
        spacingIncRadios(1) = rbCh2Sinc
        spacingIncRadios(2) = rbCh3Sinc
        spacingIncRadios(3) = rbCh4Sinc
        spacingIncRadios(4) = rbCh5Sinc
        spacingIncRadios(5) = rbCh6Sinc
        spacingIncRadios(6) = rbCh7Sinc
        spacingIncRadios(7) = rbCh8Sinc

        gateCombos(0) = CbCh1Gate
        gateCombos(1) = CbCh2Gate
        gateCombos(2) = CbCh3Gate
        gateCombos(3) = CbCh4Gate
        gateCombos(4) = CbCh5Gate
        gateCombos(5) = CbCh6Gate
        gateCombos(6) = CbCh7Gate
        gateCombos(7) = CbCh8Gate

        syncCombos(0) = CbCh1Sync
        syncCombos(1) = CbCh2Sync
        syncCombos(2) = CbCh3Sync
        syncCombos(3) = CbCh4Sync
        syncCombos(4) = CbCh5Sync
        syncCombos(5) = CbCh6Sync
        syncCombos(6) = CbCh7Sync
        syncCombos(7) = CbCh8Sync

        trainDelayBoxes(0) = NumCh1TD
        trainDelayBoxes(1) = NumCh2TD
        trainDelayBoxes(2) = NumCh3TD
        trainDelayBoxes(3) = NumCh4TD
        trainDelayBoxes(4) = NumCh5TD
        trainDelayBoxes(5) = NumCh6TD
        trainDelayBoxes(6) = NumCh7TD
        trainDelayBoxes(7) = NumCh8TD

        trainWidthBoxes(0) = NumCh1TW
        trainWidthBoxes(1) = NumCh2TW
        trainWidthBoxes(2) = NumCh3TW
        trainWidthBoxes(3) = NumCh4TW
        trainWidthBoxes(4) = NumCh5TW
        trainWidthBoxes(5) = NumCh6TW
        trainWidthBoxes(6) = NumCh7TW
        trainWidthBoxes(7) = NumCh8TW

        trainPeriodBoxes(0) = NumCh1TP
        trainPeriodBoxes(1) = NumCh2TP
        trainPeriodBoxes(2) = NumCh3TP
        trainPeriodBoxes(3) = NumCh4TP
        trainPeriodBoxes(4) = NumCh5TP
        trainPeriodBoxes(5) = NumCh6TP
        trainPeriodBoxes(6) = NumCh7TP
        trainPeriodBoxes(7) = NumCh8TP

        pulseDelayBoxes(0) = NumCh1PD
        pulseDelayBoxes(1) = NumCh2PD
        pulseDelayBoxes(2) = NumCh3PD
        pulseDelayBoxes(3) = NumCh4PD
        pulseDelayBoxes(4) = NumCh5PD
        pulseDelayBoxes(5) = NumCh6PD
        pulseDelayBoxes(6) = NumCh7PD
        pulseDelayBoxes(7) = NumCh8PD

        pulseWidthBoxes(0) = NumCh1PW
        pulseWidthBoxes(1) = NumCh2PW
        pulseWidthBoxes(2) = NumCh3PW
        pulseWidthBoxes(3) = NumCh4PW
        pulseWidthBoxes(4) = NumCh5PW
        pulseWidthBoxes(5) = NumCh6PW
        pulseWidthBoxes(6) = NumCh7PW
        pulseWidthBoxes(7) = NumCh8PW

        pulsePeriodBoxes(0) = NumCh1PP
        pulsePeriodBoxes(1) = NumCh2PP
        pulsePeriodBoxes(2) = NumCh3PP
        pulsePeriodBoxes(3) = NumCh4PP
        pulsePeriodBoxes(4) = NumCh5PP
        pulsePeriodBoxes(5) = NumCh6PP
        pulsePeriodBoxes(6) = NumCh7PP
        pulsePeriodBoxes(7) = NumCh8PP

        interphaseBoxes(0) = NumCh1PI
        interphaseBoxes(1) = NumCh2PI
        interphaseBoxes(2) = NumCh3PI
        interphaseBoxes(3) = NumCh4PI
        interphaseBoxes(4) = NumCh5PI
        interphaseBoxes(5) = NumCh6PI
        interphaseBoxes(6) = NumCh7PI
        interphaseBoxes(7) = NumCh8PI

        spacingStartBoxes(0) = NumCh1ScS
        spacingStartBoxes(1) = NumCh2ScS
        spacingStartBoxes(2) = NumCh3ScS
        spacingStartBoxes(3) = NumCh4ScS
        spacingStartBoxes(4) = NumCh5ScS
        spacingStartBoxes(5) = NumCh6ScS
        spacingStartBoxes(6) = NumCh7ScS
        spacingStartBoxes(7) = NumCh8ScS

        spacingChangeBoxes(0) = NumCh1ScC
        spacingChangeBoxes(1) = NumCh2ScC
        spacingChangeBoxes(2) = NumCh3ScC
        spacingChangeBoxes(3) = NumCh4ScC
        spacingChangeBoxes(4) = NumCh5ScC
        spacingChangeBoxes(5) = NumCh6ScC
        spacingChangeBoxes(6) = NumCh7ScC
        spacingChangeBoxes(7) = NumCh8ScC

        ampOffsetBoxes(0) = NumCh1AO
        ampOffsetBoxes(1) = NumCh2AO
        ampOffsetBoxes(2) = NumCh3AO
        ampOffsetBoxes(3) = NumCh4AO
        ampOffsetBoxes(4) = NumCh5AO
        ampOffsetBoxes(5) = NumCh6AO
        ampOffsetBoxes(6) = NumCh7AO
        ampOffsetBoxes(7) = NumCh8AO

        ampPositiveBoxes(0) = NumCh1AP
        ampPositiveBoxes(1) = NumCh2AP
        ampPositiveBoxes(2) = NumCh3AP
        ampPositiveBoxes(3) = NumCh4AP
        ampPositiveBoxes(4) = NumCh5AP
        ampPositiveBoxes(5) = NumCh6AP
        ampPositiveBoxes(6) = NumCh7AP
        ampPositiveBoxes(7) = NumCh8AP

        ampNegativeBoxes(0) = NumCh1AN
        ampNegativeBoxes(1) = NumCh2AN
        ampNegativeBoxes(2) = NumCh3AN
        ampNegativeBoxes(3) = NumCh4AN
        ampNegativeBoxes(4) = NumCh5AN
        ampNegativeBoxes(5) = NumCh6AN
        ampNegativeBoxes(6) = NumCh7AN
        ampNegativeBoxes(7) = NumCh8AN

        ampChangeBoxes(0) = NumCh1AC
        ampChangeBoxes(1) = NumCh2AC
        ampChangeBoxes(2) = NumCh3AC
        ampChangeBoxes(3) = NumCh4AC
        ampChangeBoxes(4) = NumCh5AC
        ampChangeBoxes(5) = NumCh6AC
        ampChangeBoxes(6) = NumCh7AC
        ampChangeBoxes(7) = NumCh8AC

        ampStartBoxes(0) = NumCh1AS
        ampStartBoxes(1) = NumCh2AS
        ampStartBoxes(2) = NumCh3AS
        ampStartBoxes(3) = NumCh4AS
        ampStartBoxes(4) = NumCh5AS
        ampStartBoxes(5) = NumCh6AS
        ampStartBoxes(6) = NumCh7AS
        ampStartBoxes(7) = NumCh8AS

        ' Handlers are detached before any value is set, so the SelectedIndex, Value and Checked
        ' assignments below do not fire them one by one while other channel values are still
        ' unloaded. Each RemoveHandler here has a matching AddHandler near the end.
        RemoveHandler CbCh1Trig.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
        RemoveHandler CbCh2Trig.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
        RemoveHandler CbCh3Trig.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
        RemoveHandler CbCh4Trig.SelectedIndexChanged, AddressOf Ch4Combo_SelectedIndexChanged
        RemoveHandler CbCh5Trig.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged
        RemoveHandler CbCh6Trig.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
        RemoveHandler CbCh7Trig.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
        RemoveHandler CbCh8Trig.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
        ' A channel's trigger, gate and sync combos all share that channel's
        ' ChNCombo_SelectedIndexChanged handler.
        RemoveHandler CbCh1Gate.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
        RemoveHandler CbCh2Gate.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
        RemoveHandler CbCh3Gate.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
        RemoveHandler CbCh4Gate.SelectedIndexChanged, AddressOf Ch4Combo_SelectedIndexChanged
        RemoveHandler CbCh5Gate.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged
        RemoveHandler CbCh6Gate.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
        RemoveHandler CbCh7Gate.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
        RemoveHandler CbCh8Gate.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
        RemoveHandler CbCh1Sync.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
        RemoveHandler CbCh2Sync.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
        RemoveHandler CbCh3Sync.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
        RemoveHandler CbCh4Sync.SelectedIndexChanged, AddressOf Ch4Combo_SelectedIndexChanged
        RemoveHandler CbCh5Sync.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged
        RemoveHandler CbCh6Sync.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
        RemoveHandler CbCh7Sync.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
        RemoveHandler CbCh8Sync.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
        RemoveHandler CbCh1Wave.SelectedIndexChanged, AddressOf CbCh1Wave_SelectedIndexChanged
        RemoveHandler CbCh2Wave.SelectedIndexChanged, AddressOf CbCh2Wave_SelectedIndexChanged
        RemoveHandler CbCh3Wave.SelectedIndexChanged, AddressOf CbCh3Wave_SelectedIndexChanged
        RemoveHandler CbCh4Wave.SelectedIndexChanged, AddressOf CbCh4Wave_SelectedIndexChanged
        RemoveHandler CbCh5Wave.SelectedIndexChanged, AddressOf CbCh5Wave_SelectedIndexChanged
        RemoveHandler CbCh6Wave.SelectedIndexChanged, AddressOf CbCh6Wave_SelectedIndexChanged
        RemoveHandler CbCh7Wave.SelectedIndexChanged, AddressOf CbCh7Wave_SelectedIndexChanged
        RemoveHandler CbCh8Wave.SelectedIndexChanged, AddressOf CbCh8Wave_SelectedIndexChanged
        RemoveHandler NumCh1TrNum.ValueChanged, AddressOf NumCh1TrNum_ValueChanged
        RemoveHandler NumCh2TrNum.ValueChanged, AddressOf NumCh2TrNum_ValueChanged
        RemoveHandler NumCh3TrNum.ValueChanged, AddressOf NumCh3TrNum_ValueChanged
        RemoveHandler NumCh4TrNum.ValueChanged, AddressOf NumCh4TrNum_ValueChanged
        RemoveHandler NumCh5TrNum.ValueChanged, AddressOf NumCh5TrNum_ValueChanged
        RemoveHandler NumCh6TrNum.ValueChanged, AddressOf NumCh6TrNum_ValueChanged
        RemoveHandler NumCh7TrNum.ValueChanged, AddressOf NumCh7TrNum_ValueChanged
        RemoveHandler NumCh8TrNum.ValueChanged, AddressOf NumCh8TrNum_ValueChanged
        ' All eight decrease radios share rbCh1Sdec_CheckedChanged, and no handler is removed from
        ' the increase radios.
        RemoveHandler rbCh1Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh2Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh3Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh4Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh5Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh6Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh7Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh8Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged

        ' Resets every channel to time-unit index 1 and multiplier index 0 before the first round
        ' of ChNUnits_Changed calls. That round therefore does not depend on whatever an earlier
        ' load left in ResUnits and ResMul.
        For Ch = 0 To 7
            ResUnits(Ch) = 1
            ResMul(Ch) = 0
        Next

        ' This first round runs with the fixed defaults above, before any box value is loaded. The
        ' second round after the main loop uses the indices read from frmUnitsRes.
        Ch1Units_Changed()
        Ch2Units_Changed()
        Ch3Units_Changed()
        Ch4Units_Changed()
        Ch5Units_Changed()
        Ch6Units_Changed()
        Ch7Units_Changed()
        Ch8Units_Changed()

        For Ch = 0 To 7 Step 1
            ' Any nonzero byte checks the channel's status box; zero clears it.
            statusChecks(Ch).Checked = CBool(BYTEData(Ch))

            ' The volt-unit combo is always reset to its first entry; no table value feeds it.
            voltUnitCombos(Ch).SelectedIndex = 0
            ' Math.Min caps only the top, keeping a stored code inside the list, so a stored 40
            ' selects index 25. Trigger bytes sit at 8 to 15, and train counts at 16 to 23 are
            ' capped at 100.
            triggerCombos(Ch).SelectedIndex = Math.Min(BYTEData(8 + Ch), 25)
            trainNumberBoxes(Ch).Value = Math.Min(BYTEData(16 + Ch), 100)

            ' Stored wave codes collapse onto four list entries: 0 and 1 select entry 0, 2 and 3
            ' select entry 1, 4 selects entry 2, and 5 or anything above it selects entry 3. Case
            ' Else is reached only by a value below zero.
            Select Case Math.Min(BYTEData(32 + Ch), 5)
                Case 0
                    waveCombos(Ch).SelectedIndex = 0
                Case 1
                    waveCombos(Ch).SelectedIndex = 0
                Case 2
                    waveCombos(Ch).SelectedIndex = 1
                Case 3
                    waveCombos(Ch).SelectedIndex = 1
                Case 4
                    waveCombos(Ch).SelectedIndex = 2
                Case 5
                    waveCombos(Ch).SelectedIndex = 3
                Case Else
                    waveCombos(Ch).SelectedIndex = 0
            End Select

            ' Byte 48+Ch is reduced to 0 or 1. A stored 7 becomes 1, which checks decrease and
            ' clears increase; a stored 0 checks increase.
            spacingDecRadios(Ch).Checked = CBool(Math.Min(BYTEData(48 + Ch), 1))
            spacingIncRadios(Ch).Checked = Not CBool(Math.Min(BYTEData(48 + Ch), 1))

            ' Gate bytes at 64 to 71 are capped at list index 3, and sync bytes at 80 to 87 at
            ' index 1.
            gateCombos(Ch).SelectedIndex = Math.Min(BYTEData(64 + Ch), 3)
            syncCombos(Ch).SelectedIndex = Math.Min(BYTEData(80 + Ch), 1)

            ' Value is a property passed ByRef, so Visual Basic writes the parsed result back into
            ' the box after the call, and a string that does not parse yields 0. The written value
            ' must fall within the box's Minimum and Maximum, or the Value setter throws. Nine
            ' blocks of eight strings, starting at 100 and 8 apart, feed the nine time boxes.
            Decimal.TryParse(STRINGData(100 + Ch), trainDelayBoxes(Ch).Value)
            Decimal.TryParse(STRINGData(108 + Ch), trainWidthBoxes(Ch).Value)
            Decimal.TryParse(STRINGData(116 + Ch), trainPeriodBoxes(Ch).Value)
            Decimal.TryParse(STRINGData(124 + Ch), pulseDelayBoxes(Ch).Value)
            Decimal.TryParse(STRINGData(132 + Ch), pulseWidthBoxes(Ch).Value)
            Decimal.TryParse(STRINGData(140 + Ch), pulsePeriodBoxes(Ch).Value)
            Decimal.TryParse(STRINGData(148 + Ch), interphaseBoxes(Ch).Value)
            Decimal.TryParse(STRINGData(156 + Ch), spacingStartBoxes(Ch).Value)
            Decimal.TryParse(STRINGData(164 + Ch), spacingChangeBoxes(Ch).Value)

            ' Words store zero as 32768, with a step of one thousandth: 33768 gives 1.000 and
            ' 30268 gives -2.5. The offset is then clamped to -5..5, so 40000 (7.232) shows 5.
            ampOffsetBoxes(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch) - 32768, 1000), 5), -5)
            ' The other four amplitude boxes decode the same way from word blocks starting at 8,
            ' 16, 24 and 32, but clamp to -10..10, so a stored 0 (-32.768) shows -10.
            ampPositiveBoxes(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch + 8) - 32768, 1000), 10), -10)
            ampNegativeBoxes(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch + 16) - 32768, 1000), 10), -10)
            ampChangeBoxes(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch + 24) - 32768, 1000), 10), -10)
            ampStartBoxes(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch + 32) - 32768, 1000), 10), -10)

            ' Read only after the box values are written, so those values went in under the
            ' defaults set before the first ChNUnits_Changed round.
            ResUnits(Ch) = timeUnitCombos(Ch).SelectedIndex
            ResMul(Ch) = multiplierCombos(Ch).SelectedIndex
            ResRes(Ch) = resolutionCombos(Ch).SelectedIndex

            'A Pain addressing conditionally, damn it
            'So just control array the sucker
            For I As Integer = 1 To 8
                Dim CB = DirectCast(Me.Controls.Find("Ch" & (Ch + 1).ToString() & "O" & I.ToString, True)(0), CheckBox)
                CB.Checked = ExamineBit(BYTEData(55 + Ch + 1), I)
            Next

        Next

        ' Second round, now with ResUnits, ResMul and ResRes taken from frmUnitsRes for each
        ' channel.
        Ch1Units_Changed()
        Ch2Units_Changed()
        Ch3Units_Changed()
        Ch4Units_Changed()
        Ch5Units_Changed()
        Ch6Units_Changed()
        Ch7Units_Changed()
        Ch8Units_Changed()

        ' Time checks and manual trigger checks run only after all values and units are in place,
        ' and still before the handlers are reattached.
        Ch1CheckTimes()
        Ch2CheckTimes()
        Ch3CheckTimes()
        Ch4CheckTimes()
        Ch5CheckTimes()
        Ch6CheckTimes()
        Ch7CheckTimes()
        Ch8CheckTimes()

        ' Manual trigger checks come last for each channel, after its time checks.
        Ch1ManTrigCheck()
        Ch2ManTrigCheck()
        Ch3ManTrigCheck()
        Ch4ManTrigCheck()
        Ch5ManTrigCheck()
        Ch6ManTrigCheck()
        Ch7ManTrigCheck()
        Ch8ManTrigCheck()

        ' Reattaches the same handlers removed above, in the same groups and with the same
        ' sharing.
        AddHandler CbCh1Trig.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
        AddHandler CbCh2Trig.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
        AddHandler CbCh3Trig.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
        AddHandler CbCh4Trig.SelectedIndexChanged, AddressOf Ch4Combo_SelectedIndexChanged
        AddHandler CbCh5Trig.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged
        AddHandler CbCh6Trig.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
        AddHandler CbCh7Trig.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
        AddHandler CbCh8Trig.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
        AddHandler CbCh1Gate.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
        AddHandler CbCh2Gate.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
        AddHandler CbCh3Gate.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
        AddHandler CbCh4Gate.SelectedIndexChanged, AddressOf Ch4Combo_SelectedIndexChanged
        AddHandler CbCh5Gate.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged
        AddHandler CbCh6Gate.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
        AddHandler CbCh7Gate.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
        AddHandler CbCh8Gate.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
        AddHandler CbCh1Sync.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
        AddHandler CbCh2Sync.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
        AddHandler CbCh3Sync.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
        AddHandler CbCh4Sync.SelectedIndexChanged, AddressOf Ch4Combo_SelectedIndexChanged
        AddHandler CbCh5Sync.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged
        AddHandler CbCh6Sync.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
        AddHandler CbCh7Sync.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
        AddHandler CbCh8Sync.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
        AddHandler CbCh1Wave.SelectedIndexChanged, AddressOf CbCh1Wave_SelectedIndexChanged
        AddHandler CbCh2Wave.SelectedIndexChanged, AddressOf CbCh2Wave_SelectedIndexChanged
        AddHandler CbCh3Wave.SelectedIndexChanged, AddressOf CbCh3Wave_SelectedIndexChanged
        AddHandler CbCh4Wave.SelectedIndexChanged, AddressOf CbCh4Wave_SelectedIndexChanged
        AddHandler CbCh5Wave.SelectedIndexChanged, AddressOf CbCh5Wave_SelectedIndexChanged
        AddHandler CbCh6Wave.SelectedIndexChanged, AddressOf CbCh6Wave_SelectedIndexChanged
        AddHandler CbCh7Wave.SelectedIndexChanged, AddressOf CbCh7Wave_SelectedIndexChanged
        AddHandler CbCh8Wave.SelectedIndexChanged, AddressOf CbCh8Wave_SelectedIndexChanged
        AddHandler NumCh1TrNum.ValueChanged, AddressOf NumCh1TrNum_ValueChanged
        AddHandler NumCh2TrNum.ValueChanged, AddressOf NumCh2TrNum_ValueChanged
        AddHandler NumCh3TrNum.ValueChanged, AddressOf NumCh3TrNum_ValueChanged
        AddHandler NumCh4TrNum.ValueChanged, AddressOf NumCh4TrNum_ValueChanged
        AddHandler NumCh5TrNum.ValueChanged, AddressOf NumCh5TrNum_ValueChanged
        AddHandler NumCh6TrNum.ValueChanged, AddressOf NumCh6TrNum_ValueChanged
        AddHandler NumCh7TrNum.ValueChanged, AddressOf NumCh7TrNum_ValueChanged
        AddHandler NumCh8TrNum.ValueChanged, AddressOf NumCh8TrNum_ValueChanged
        AddHandler rbCh1Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        AddHandler rbCh2Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        AddHandler rbCh3Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        AddHandler rbCh4Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        AddHandler rbCh5Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        AddHandler rbCh6Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        AddHandler rbCh7Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        AddHandler rbCh8Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged

        ' Cleared only once every handler is back.
        NoComms = False
    End Sub

    ''' <summary>
    ''' MyBit counts from 1, so 1 tests the lowest bit and 8 the highest.
    ''' </summary>
    Public Function ExamineBit(ByVal MyByte As Byte, ByVal MyBit As Integer) As Boolean
        Dim MyVar As Short
        ' Computes 2^(MyBit-1) as an Int16, so MyBit 3 gives 4. MyBit 9 to 15 give masks beyond a
        ' byte and always test False. MyBit 16 gives 32768, which does not fit Int16, so Convert
        ' throws. MyBit 0 gives 0.5, which rounds to 0 and tests False.
        MyVar = Convert.ToInt16(Math.Pow(2, (MyBit - 1)))
        ' For example, MyByte 6 with MyBit 2 gives 6 And 2 = 2, which is True; with MyBit 1, 6 And
        ' 1 = 0, which is False.
        Return (MyByte And MyVar) > 0
    End Function

    ''' <summary>
    ''' Every close request is cancelled and turned into a hide, so the instance and its control
    ''' values remain and can be shown again.
    ''' </summary>
    Private Sub frmPanel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Visible = False
        ' Keeps the main form's menu check in step with the panel's visibility.
        frmMain.InstrumentControlsToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The View menu's channel items belong to the panel: they are shown when it loads and hidden
    ''' when it is disposed.
    ''' </summary>
    Private Sub frmPanel_Load(sender As Object, e As EventArgs) Handles Me.Load
        frmMain.DispChChecks()
    End Sub

    ''' <summary>
    ''' Because closing only hides the panel, this runs when the form is disposed directly, not when
    ''' the user closes its window.
    ''' </summary>
    Private Sub frmPanel_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        frmMain.HideChChecks()
    End Sub

    ''' <summary>
    ''' Copies the text of the control the context menu was opened from.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        Dim myItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' Expects the clicked item to sit on a ContextMenuStrip; any other owner makes CType
        ' throw.
        Dim myCms As ContextMenuStrip = CType(myItem.Owner, ContextMenuStrip)
        ' The control whose Text is copied is whatever FieldOf returns for this strip.
        Dim sourceControl As Control = FieldOf(myCms)
        If sourceControl.Text IsNot "" Then
            ' SetDataObject places the string on the system clipboard.
            Clipboard.SetDataObject(sourceControl.Text)
        End If

    End Sub

#End Region

End Class
