Imports System
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

#Region "Form Code"

    Public Sub LoadForm()
        Dim Ch As Integer
        ' Each array holds 8 entries, index 0-7 for channels 1-8, so the loop below can address
        ' the per-channel controls by number.
        Dim TempST(7) As CheckBox
        Dim TempMW(7) As ComboBox
        Dim TempTrZ(7) As NumericUpDown
        Dim TempM(7) As ComboBox
        Dim TempTU(7) As ComboBox
        Dim TempTUVC(7) As ComboBox
        Dim TempTO(7) As ComboBox
        Dim TempWA(7) As ComboBox
        Dim TempWO(7) As NumericUpDown
        Dim TempDO(7) As NumericUpDown
        Dim TempWI(7) As NumericUpDown
        Dim TempVW(7) As NumericUpDown
        Dim TempSM(7) As NumericUpDown
        Dim TempSO(7) As NumericUpDown
        Dim TempVO(7) As ComboBox
        Dim TempAP(7) As RadioButton
        Dim TempAM(7) As RadioButton
        Dim TempAV(7) As NumericUpDown
        Dim TempAO(7) As NumericUpDown
        Dim TempAN(7) As NumericUpDown
        Dim DAC56OUT(7) As NumericUpDown
        Dim DAC810OUT(7) As NumericUpDown
        Dim ADCCHIOFFS(7) As NumericUpDown
        Dim ADCCHICONT(7) As NumericUpDown
        Dim ADCCHSCAL(7) As NumericUpDown
        Dim TempUM(7) As ComboBox
        Dim TempMuM(7) As ComboBox

        ' Must run before the loop, which copies the units, multiplier and resolution selections
        ' from that form's combos into ResUnits, ResMul and ResRes.
        frmUnitsRes.LoadForm()

        ' Raised for the whole load and lowered only on the last line, so an exception anywhere in
        ' between leaves it True.
        NoComms = True

        TempM(0) = frmUnitsRes.CbCh1Res
        TempM(1) = frmUnitsRes.CbCh2Res
        TempM(2) = frmUnitsRes.CbCh3Res
        TempM(3) = frmUnitsRes.CbCh4Res
        TempM(4) = frmUnitsRes.CbCh5Res
        TempM(5) = frmUnitsRes.CbCh6Res
        TempM(6) = frmUnitsRes.CbCh7Res
        TempM(7) = frmUnitsRes.CbCh8Res

        TempMuM(0) = frmUnitsRes.cbMulCh1
        TempMuM(1) = frmUnitsRes.cbMulCh2
        TempMuM(2) = frmUnitsRes.cbMulCh3
        TempMuM(3) = frmUnitsRes.cbMulCh4
        TempMuM(4) = frmUnitsRes.cbMulCh5
        TempMuM(5) = frmUnitsRes.cbMulCh6
        TempMuM(6) = frmUnitsRes.cbMulCh7
        TempMuM(7) = frmUnitsRes.cbMulCh8

        TempUM(0) = frmUnitsRes.cbUnitsCh1
        TempUM(1) = frmUnitsRes.cbUnitsCh2
        TempUM(2) = frmUnitsRes.cbUnitsCh3
        TempUM(3) = frmUnitsRes.cbUnitsCh4
        TempUM(4) = frmUnitsRes.cbUnitsCh5
        TempUM(5) = frmUnitsRes.cbUnitsCh6
        TempUM(6) = frmUnitsRes.cbUnitsCh7
        TempUM(7) = frmUnitsRes.cbUnitsCh8

        TempST(0) = ckCh1Stat
        TempST(1) = ckCh2Stat
        TempST(2) = ckCh3Stat
        TempST(3) = ckCh4Stat
        TempST(4) = ckCh5Stat
        TempST(5) = ckCh6Stat
        TempST(6) = ckCh7Stat
        TempST(7) = ckCh8Stat

        TempMW(0) = CbCh1Trig
        TempMW(1) = CbCh2Trig
        TempMW(2) = CbCh3Trig
        TempMW(3) = CbCh4Trig
        TempMW(4) = CbCh5Trig
        TempMW(5) = CbCh6Trig
        TempMW(6) = CbCh7Trig
        TempMW(7) = CbCh8Trig

        TempTrZ(0) = NumCh1TrNum
        TempTrZ(1) = NumCh2TrNum
        TempTrZ(2) = NumCh3TrNum
        TempTrZ(3) = NumCh4TrNum
        TempTrZ(4) = NumCh5TrNum
        TempTrZ(5) = NumCh6TrNum
        TempTrZ(6) = NumCh7TrNum
        TempTrZ(7) = NumCh8TrNum

        TempVO(0) = CbCh1Wave
        TempVO(1) = CbCh2Wave
        TempVO(2) = CbCh3Wave
        TempVO(3) = CbCh4Wave
        TempVO(4) = CbCh5Wave
        TempVO(5) = CbCh6Wave
        TempVO(6) = CbCh7Wave
        TempVO(7) = CbCh8Wave

        TempTUVC(0) = cbVUnitsCh1
        TempTUVC(1) = cbVUnitsCh2
        TempTUVC(2) = cbVUnitsCh3
        TempTUVC(3) = cbVUnitsCh4
        TempTUVC(4) = cbVUnitsCh5
        TempTUVC(5) = cbVUnitsCh6
        TempTUVC(6) = cbVUnitsCh7
        TempTUVC(7) = cbVUnitsCh8

        TempAP(0) = rbCh1Sdec
        TempAP(1) = rbCh2Sdec
        TempAP(2) = rbCh3Sdec
        TempAP(3) = rbCh4Sdec
        TempAP(4) = rbCh5Sdec
        TempAP(5) = rbCh6Sdec
        TempAP(6) = rbCh7Sdec
        TempAP(7) = rbCh8Sdec
        TempAM(0) = rbCh1Sinc
        TempAM(1) = rbCh2Sinc
        TempAM(2) = rbCh3Sinc
        TempAM(3) = rbCh4Sinc
        TempAM(4) = rbCh5Sinc
        TempAM(5) = rbCh6Sinc
        TempAM(6) = rbCh7Sinc
        TempAM(7) = rbCh8Sinc

        TempTO(0) = CbCh1Gate
        TempTO(1) = CbCh2Gate
        TempTO(2) = CbCh3Gate
        TempTO(3) = CbCh4Gate
        TempTO(4) = CbCh5Gate
        TempTO(5) = CbCh6Gate
        TempTO(6) = CbCh7Gate
        TempTO(7) = CbCh8Gate

        TempWA(0) = CbCh1Sync
        TempWA(1) = CbCh2Sync
        TempWA(2) = CbCh3Sync
        TempWA(3) = CbCh4Sync
        TempWA(4) = CbCh5Sync
        TempWA(5) = CbCh6Sync
        TempWA(6) = CbCh7Sync
        TempWA(7) = CbCh8Sync

        TempWO(0) = NumCh1TD
        TempWO(1) = NumCh2TD
        TempWO(2) = NumCh3TD
        TempWO(3) = NumCh4TD
        TempWO(4) = NumCh5TD
        TempWO(5) = NumCh6TD
        TempWO(6) = NumCh7TD
        TempWO(7) = NumCh8TD

        TempSO(0) = NumCh1TW
        TempSO(1) = NumCh2TW
        TempSO(2) = NumCh3TW
        TempSO(3) = NumCh4TW
        TempSO(4) = NumCh5TW
        TempSO(5) = NumCh6TW
        TempSO(6) = NumCh7TW
        TempSO(7) = NumCh8TW

        TempDO(0) = NumCh1TP
        TempDO(1) = NumCh2TP
        TempDO(2) = NumCh3TP
        TempDO(3) = NumCh4TP
        TempDO(4) = NumCh5TP
        TempDO(5) = NumCh6TP
        TempDO(6) = NumCh7TP
        TempDO(7) = NumCh8TP

        TempWI(0) = NumCh1PD
        TempWI(1) = NumCh2PD
        TempWI(2) = NumCh3PD
        TempWI(3) = NumCh4PD
        TempWI(4) = NumCh5PD
        TempWI(5) = NumCh6PD
        TempWI(6) = NumCh7PD
        TempWI(7) = NumCh8PD

        TempVW(0) = NumCh1PW
        TempVW(1) = NumCh2PW
        TempVW(2) = NumCh3PW
        TempVW(3) = NumCh4PW
        TempVW(4) = NumCh5PW
        TempVW(5) = NumCh6PW
        TempVW(6) = NumCh7PW
        TempVW(7) = NumCh8PW

        TempSM(0) = NumCh1PP
        TempSM(1) = NumCh2PP
        TempSM(2) = NumCh3PP
        TempSM(3) = NumCh4PP
        TempSM(4) = NumCh5PP
        TempSM(5) = NumCh6PP
        TempSM(6) = NumCh7PP
        TempSM(7) = NumCh8PP

        TempAV(0) = NumCh1PI
        TempAV(1) = NumCh2PI
        TempAV(2) = NumCh3PI
        TempAV(3) = NumCh4PI
        TempAV(4) = NumCh5PI
        TempAV(5) = NumCh6PI
        TempAV(6) = NumCh7PI
        TempAV(7) = NumCh8PI

        TempAO(0) = NumCh1ScS
        TempAO(1) = NumCh2ScS
        TempAO(2) = NumCh3ScS
        TempAO(3) = NumCh4ScS
        TempAO(4) = NumCh5ScS
        TempAO(5) = NumCh6ScS
        TempAO(6) = NumCh7ScS
        TempAO(7) = NumCh8ScS

        TempAN(0) = NumCh1ScC
        TempAN(1) = NumCh2ScC
        TempAN(2) = NumCh3ScC
        TempAN(3) = NumCh4ScC
        TempAN(4) = NumCh5ScC
        TempAN(5) = NumCh6ScC
        TempAN(6) = NumCh7ScC
        TempAN(7) = NumCh8ScC

        DAC56OUT(0) = NumCh1AO
        DAC56OUT(1) = NumCh2AO
        DAC56OUT(2) = NumCh3AO
        DAC56OUT(3) = NumCh4AO
        DAC56OUT(4) = NumCh5AO
        DAC56OUT(5) = NumCh6AO
        DAC56OUT(6) = NumCh7AO
        DAC56OUT(7) = NumCh8AO

        DAC810OUT(0) = NumCh1AP
        DAC810OUT(1) = NumCh2AP
        DAC810OUT(2) = NumCh3AP
        DAC810OUT(3) = NumCh4AP
        DAC810OUT(4) = NumCh5AP
        DAC810OUT(5) = NumCh6AP
        DAC810OUT(6) = NumCh7AP
        DAC810OUT(7) = NumCh8AP

        ADCCHIOFFS(0) = NumCh1AN
        ADCCHIOFFS(1) = NumCh2AN
        ADCCHIOFFS(2) = NumCh3AN
        ADCCHIOFFS(3) = NumCh4AN
        ADCCHIOFFS(4) = NumCh5AN
        ADCCHIOFFS(5) = NumCh6AN
        ADCCHIOFFS(6) = NumCh7AN
        ADCCHIOFFS(7) = NumCh8AN

        ADCCHICONT(0) = NumCh1AC
        ADCCHICONT(1) = NumCh2AC
        ADCCHICONT(2) = NumCh3AC
        ADCCHICONT(3) = NumCh4AC
        ADCCHICONT(4) = NumCh5AC
        ADCCHICONT(5) = NumCh6AC
        ADCCHICONT(6) = NumCh7AC
        ADCCHICONT(7) = NumCh8AC

        ADCCHSCAL(0) = NumCh1AS
        ADCCHSCAL(1) = NumCh2AS
        ADCCHSCAL(2) = NumCh3AS
        ADCCHSCAL(3) = NumCh4AS
        ADCCHSCAL(4) = NumCh5AS
        ADCCHSCAL(5) = NumCh6AS
        ADCCHSCAL(6) = NumCh7AS
        ADCCHSCAL(7) = NumCh8AS

        ' Handlers are detached so that setting SelectedIndex, Value and Checked below does not
        ' fire them mid-load; they are attached again only after the derived updates at the end.
        ' All eight Sdec buttons share rbCh1Sdec_CheckedChanged, so Remove and Add must name that
        ' same handler or the detach does nothing. Removing a handler that is not attached is a
        ' no-op.
        RemoveHandler CbCh1Trig.SelectedIndexChanged, AddressOf Ch1Combo_SelectedIndexChanged
        RemoveHandler CbCh2Trig.SelectedIndexChanged, AddressOf Ch2Combo_SelectedIndexChanged
        RemoveHandler CbCh3Trig.SelectedIndexChanged, AddressOf Ch3Combo_SelectedIndexChanged
        RemoveHandler CbCh4Trig.SelectedIndexChanged, AddressOf Ch4Combo_SelectedIndexChanged
        RemoveHandler CbCh5Trig.SelectedIndexChanged, AddressOf Ch5Combo_SelectedIndexChanged
        RemoveHandler CbCh6Trig.SelectedIndexChanged, AddressOf Ch6Combo_SelectedIndexChanged
        RemoveHandler CbCh7Trig.SelectedIndexChanged, AddressOf Ch7Combo_SelectedIndexChanged
        RemoveHandler CbCh8Trig.SelectedIndexChanged, AddressOf Ch8Combo_SelectedIndexChanged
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
        RemoveHandler rbCh1Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh2Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh3Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh4Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh5Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh6Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh7Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged
        RemoveHandler rbCh8Sdec.CheckedChanged, AddressOf rbCh1Sdec_CheckedChanged

        ' Known defaults (units 1, multiplier 0) for the first Units_Changed pass, which runs
        ' before any channel value is loaded.
        For Ch = 0 To 7
            ResUnits(Ch) = 1
            ResMul(Ch) = 0
        Next

        Ch1Units_Changed()
        Ch2Units_Changed()
        Ch3Units_Changed()
        Ch4Units_Changed()
        Ch5Units_Changed()
        Ch6Units_Changed()
        Ch7Units_Changed()
        Ch8Units_Changed()

        ' Device settings are read by fixed offsets, channel Ch (0-7) at base + Ch. BYTEData bases
        ' are 0 status, 8 trigger, 16 trigger count, 32 waveform, 48 slope, 56 output bitmask, 64
        ' gate and 80 sync. STRINGData bases run 100 to 164 in steps of 8, and WORDData bases are
        ' 0, 8, 16, 24 and 32.
        For Ch = 0 To 7 Step 1
            TempST(Ch).Checked = CBool(BYTEData(Ch))

            ' The voltage units combo is reset to its first entry on every load, independent of
            ' the device data.
            TempTUVC(Ch).SelectedIndex = 0
            ' The index is capped at 25; SelectedIndex throws unless the combo holds more items
            ' than the index.
            TempMW(Ch).SelectedIndex = Math.Min(BYTEData(8 + Ch), 25)
            ' Capped at 100 so an out-of-range count cannot reach the control's setter unbounded.
            TempTrZ(Ch).Value = Math.Min(BYTEData(16 + Ch), 100)

            ' Raw codes 0 and 1 both map to item 0, 2 and 3 to item 1, 4 to item 2, and 5 or more
            ' (by the Min) to item 3.
            Select Case Math.Min(BYTEData(32 + Ch), 5)
                Case 0
                    TempVO(Ch).SelectedIndex = 0
                Case 1
                    TempVO(Ch).SelectedIndex = 0
                Case 2
                    TempVO(Ch).SelectedIndex = 1
                Case 3
                    TempVO(Ch).SelectedIndex = 1
                Case 4
                    TempVO(Ch).SelectedIndex = 2
                Case 5
                    TempVO(Ch).SelectedIndex = 3
                Case Else
                    TempVO(Ch).SelectedIndex = 0
            End Select

            ' The two buttons always get opposite states: any nonzero slope byte selects Sdec,
            ' zero selects Sinc.
            TempAP(Ch).Checked = CBool(Math.Min(BYTEData(48 + Ch), 1))
            TempAM(Ch).Checked = Not CBool(Math.Min(BYTEData(48 + Ch), 1))

            ' Gate is capped at index 3 and sync (next line) at index 1.
            TempTO(Ch).SelectedIndex = Math.Min(BYTEData(64 + Ch), 3)
            TempWA(Ch).SelectedIndex = Math.Min(BYTEData(80 + Ch), 1)

            ' Value is passed ByRef, so it is copied out, filled by TryParse and written back
            ' through the setter. A string that fails to parse writes 0, and any written value
            ' outside the control's range throws.
            Decimal.TryParse(STRINGData(100 + Ch), TempWO(Ch).Value)
            Decimal.TryParse(STRINGData(108 + Ch), TempSO(Ch).Value)
            Decimal.TryParse(STRINGData(116 + Ch), TempDO(Ch).Value)
            Decimal.TryParse(STRINGData(124 + Ch), TempWI(Ch).Value)
            Decimal.TryParse(STRINGData(132 + Ch), TempVW(Ch).Value)
            Decimal.TryParse(STRINGData(140 + Ch), TempSM(Ch).Value)
            Decimal.TryParse(STRINGData(148 + Ch), TempAV(Ch).Value)
            Decimal.TryParse(STRINGData(156 + Ch), TempAO(Ch).Value)
            Decimal.TryParse(STRINGData(164 + Ch), TempAN(Ch).Value)

            ' The raw word is offset by 32768 and scaled by 1/1000, e.g. 34268 gives 1.5 and 31768
            ' gives -1.0, then clamped to ±5. The Value setter throws if the result lies outside
            ' the control's Minimum and Maximum, so these clamp bounds must stay inside them.
            DAC56OUT(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch) - 32768, 1000), 5), -5)
            ' Same scaling as above but clamped to ±10, e.g. 42768 gives 10.0 and 45000 is also
            ' held at 10.
            DAC810OUT(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch + 8) - 32768, 1000), 10), -10)
            ADCCHIOFFS(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch + 16) - 32768, 1000), 10), -10)
            ADCCHICONT(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch + 24) - 32768, 1000), 10), -10)
            ADCCHSCAL(Ch).Value = Math.Max(Math.Min(Decimal.Divide(WORDData(Ch + 32) - 32768, 1000), 10), -10)

            ResUnits(Ch) = TempUM(Ch).SelectedIndex
            ResMul(Ch) = TempMuM(Ch).SelectedIndex
            ResRes(Ch) = TempM(Ch).SelectedIndex

            'A Pain addressing conditionally, damn it
            'So just control array the sucker
            For I As Integer = 1 To 8
                Dim CB = DirectCast(Me.Controls.Find("Ch" & (Ch + 1).ToString() & "O" & I.ToString, True)(0), CheckBox)
                ' Bit I (1 = least significant) of the channel's output byte drives the checkbox
                ' named "Ch<n>O<I>", e.g. a byte of 5 checks O1 and O3 and clears the rest. Find
                ' searches child containers; if no control has that name, indexing (0) throws.
                CB.Checked = ExamineBit(BYTEData(55 + Ch + 1), I)
            Next

        Next

        ' Second pass applies the units actually selected on frmUnitsRes, read inside the loop.
        Ch1Units_Changed()
        Ch2Units_Changed()
        Ch3Units_Changed()
        Ch4Units_Changed()
        Ch5Units_Changed()
        Ch6Units_Changed()
        Ch7Units_Changed()
        Ch8Units_Changed()

        ' Runs after every value and unit is in place, so each check sees the finished channel
        ' state.
        Ch1CheckTimes()
        Ch2CheckTimes()
        Ch3CheckTimes()
        Ch4CheckTimes()
        Ch5CheckTimes()
        Ch6CheckTimes()
        Ch7CheckTimes()
        Ch8CheckTimes()

        Ch1ManTrigCheck()
        Ch2ManTrigCheck()
        Ch3ManTrigCheck()
        Ch4ManTrigCheck()
        Ch5ManTrigCheck()
        Ch6ManTrigCheck()
        Ch7ManTrigCheck()
        Ch8ManTrigCheck()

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

        NoComms = False
    End Sub

    ''' <summary>
    ''' MyBit is 1-based: bit 1 tests value 1 and bit 8 tests 128, e.g. MyByte 6 with MyBit 2 gives
    ''' True. MyBit 16 or above makes 2^(MyBit-1) exceed Int16 and Convert throws OverflowException.
    ''' </summary>
    Public Function ExamineBit(ByVal MyByte As Byte, ByVal MyBit As Integer) As Boolean
        Dim MyVar As Short
        MyVar = Convert.ToInt16(Math.Pow(2, (MyBit - 1)))
        Return (MyByte And MyVar) > 0
    End Function

    ''' <summary>
    ''' Every close request is cancelled whatever the CloseReason; the form is only hidden, so the
    ''' instance and its control values survive until it is shown again.
    ''' </summary>
    Private Sub frmPanel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Visible = False
        ' Keeps the main form's menu check mark in step with the panel's visibility.
        frmMain.InstrumentControlsToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The View menu's channel items belong to the panel: they are shown when it loads and hidden
    ''' when it is disposed.
    ''' </summary>
    Private Sub frmPanel_Load(sender As Object, e As EventArgs) Handles Me.Load
        frmMain.DispChChecks()
    End Sub

    Private Sub frmPanel_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        frmMain.HideChChecks()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        ' sender is the menu item; its owner strip's SourceControl is the control the menu was
        ' opened on.
        Dim myItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim myCms As ContextMenuStrip = CType(myItem.Owner, ContextMenuStrip)
        Dim sourceControl As Control = FieldOf(myCms)
        If sourceControl.Text IsNot "" Then
            ' SetDataObject with a single argument places data that is not kept once the
            ' application exits.
            Clipboard.SetDataObject(sourceControl.Text)
        End If

    End Sub

#End Region

End Class
