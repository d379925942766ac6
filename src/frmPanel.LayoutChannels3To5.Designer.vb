Partial Class frmPanel
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanel))
        '
        'NumCh3AC
        '
        Me.NumCh3AC.Name = "NumCh3AC"
        Me.NumCh3AC.Tag = "26"
        '
        'NumCh3AP
        '
        Me.NumCh3AP.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh3AP.DecimalPlaces = 3
        Me.NumCh3AP.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh3AP, "NumCh3AP")
        Me.NumCh3AP.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh3AP.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh3AP.Name = "NumCh3AP"
        Me.NumCh3AP.Tag = "10"
        '
        'NumCh3AS
        '
        Me.NumCh3AS.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh3AS.DecimalPlaces = 3
        Me.NumCh3AS.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh3AS, "NumCh3AS")
        Me.NumCh3AS.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh3AS.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh3AS.Name = "NumCh3AS"
        Me.NumCh3AS.Tag = "34"
        '
        'NumCh3TrNum
        '
        resources.ApplyResources(Me.NumCh3TrNum, "NumCh3TrNum")
        Me.NumCh3TrNum.Name = "NumCh3TrNum"
        Me.NumCh3TrNum.Tag = "18"
        '
        'CbCh3Wave
        '
        Me.CbCh3Wave.FormattingEnabled = True
        Me.CbCh3Wave.Items.AddRange(New Object() {resources.GetString("CbCh3Wave.Items"), resources.GetString("CbCh3Wave.Items1"), resources.GetString("CbCh3Wave.Items2"), resources.GetString("CbCh3Wave.Items3")})
        resources.ApplyResources(Me.CbCh3Wave, "CbCh3Wave")
        Me.CbCh3Wave.Name = "CbCh3Wave"
        Me.CbCh3Wave.Tag = "34"
        '
        'CbCh3Trig
        '
        Me.CbCh3Trig.FormattingEnabled = True
        Me.CbCh3Trig.Items.AddRange(New Object() {resources.GetString("CbCh3Trig.Items"), resources.GetString("CbCh3Trig.Items1"), resources.GetString("CbCh3Trig.Items2"), resources.GetString("CbCh3Trig.Items3"), resources.GetString("CbCh3Trig.Items4"), resources.GetString("CbCh3Trig.Items5"), resources.GetString("CbCh3Trig.Items6"), resources.GetString("CbCh3Trig.Items7"), resources.GetString("CbCh3Trig.Items8"), resources.GetString("CbCh3Trig.Items9"), resources.GetString("CbCh3Trig.Items10"), resources.GetString("CbCh3Trig.Items11"), resources.GetString("CbCh3Trig.Items12"), resources.GetString("CbCh3Trig.Items13"), resources.GetString("CbCh3Trig.Items14"), resources.GetString("CbCh3Trig.Items15"), resources.GetString("CbCh3Trig.Items16"), resources.GetString("CbCh3Trig.Items17"), resources.GetString("CbCh3Trig.Items18"), resources.GetString("CbCh3Trig.Items19"), resources.GetString("CbCh3Trig.Items20"), resources.GetString("CbCh3Trig.Items21"), resources.GetString("CbCh3Trig.Items22"), resources.GetString("CbCh3Trig.Items23"), resources.GetString("CbCh3Trig.Items24"), resources.GetString("CbCh3Trig.Items25")})
        resources.ApplyResources(Me.CbCh3Trig, "CbCh3Trig")
        Me.CbCh3Trig.Name = "CbCh3Trig"
        Me.CbCh3Trig.Tag = "10"
        '
        'ckCh3Stat
        '
        resources.ApplyResources(Me.ckCh3Stat, "ckCh3Stat")
        Me.ckCh3Stat.FlatAppearance.BorderSize = 0
        Me.ckCh3Stat.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
        Me.ckCh3Stat.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.ckCh3Stat.Image = My.Resources.Resources.play_green_30
        Me.ckCh3Stat.Name = "ckCh3Stat"
        Me.ckCh3Stat.Tag = "2"
        Me.ckCh3Stat.UseVisualStyleBackColor = True
        '
        'btnCh3Mtrig
        '
        Me.btnCh3Mtrig.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCh3Mtrig, "btnCh3Mtrig")
        Me.btnCh3Mtrig.Image = My.Resources.Resources.go2_30
        Me.btnCh3Mtrig.Name = "btnCh3Mtrig"
        Me.btnCh3Mtrig.Tag = "10"
        Me.btnCh3Mtrig.UseVisualStyleBackColor = True
        '
        'lbChCh3
        '
        Me.lbChCh3.ContextMenuStrip = Me.CntxtMnuCopyPaste
        resources.ApplyResources(Me.lbChCh3, "lbChCh3")
        Me.lbChCh3.Image = My.Resources.Resources.offCh3
        Me.lbChCh3.Name = "lbChCh3"
        '
        'ShapeContainer3
        '
        resources.ApplyResources(Me.ShapeContainer3, "ShapeContainer3")
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape66, Me.LineShape65, Me.LineShape64, Me.LineShape17, Me.LineShape16, Me.LineShape15, Me.LineShape14, Me.LineShape13, Me.LineShape12, Me.LineShape11, Me.LineShape10})
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape66
        '
        Me.LineShape66.Name = "LineShape66"
        resources.ApplyResources(Me.LineShape66, "LineShape66")
        '
        'LineShape65
        '
        Me.LineShape65.Name = "LineShape65"
        resources.ApplyResources(Me.LineShape65, "LineShape65")
        '
        'LineShape64
        '
        Me.LineShape64.Name = "LineShape64"
        resources.ApplyResources(Me.LineShape64, "LineShape64")
        '
        'LineShape17
        '
        Me.LineShape17.Name = "LineShape17"
        resources.ApplyResources(Me.LineShape17, "LineShape17")
        '
        'LineShape16
        '
        Me.LineShape16.Name = "LineShape16"
        resources.ApplyResources(Me.LineShape16, "LineShape16")
        '
        'LineShape15
        '
        Me.LineShape15.Name = "LineShape15"
        resources.ApplyResources(Me.LineShape15, "LineShape15")
        '
        'LineShape14
        '
        Me.LineShape14.Name = "LineShape14"
        resources.ApplyResources(Me.LineShape14, "LineShape14")
        '
        'LineShape13
        '
        Me.LineShape13.Name = "LineShape13"
        resources.ApplyResources(Me.LineShape13, "LineShape13")
        '
        'LineShape12
        '
        Me.LineShape12.Name = "LineShape12"
        resources.ApplyResources(Me.LineShape12, "LineShape12")
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        resources.ApplyResources(Me.LineShape11, "LineShape11")
        '
        'LineShape10
        '
        Me.LineShape10.Name = "LineShape10"
        resources.ApplyResources(Me.LineShape10, "LineShape10")
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.ContextMenuStrip = Me.CntxtMnuCopyPaste
        Me.Panel4.Controls.Add(Me.ckCh4BiPulse)
        Me.Panel4.Controls.Add(Me.gbCh4)
        Me.Panel4.Controls.Add(Me.lbCh4Step)
        Me.Panel4.Controls.Add(Me.lbCh4Init)
        Me.Panel4.Controls.Add(Me.Ch4O4)
        Me.Panel4.Controls.Add(Me.Ch4O3)
        Me.Panel4.Controls.Add(Me.Ch4O2)
        Me.Panel4.Controls.Add(Me.Ch4O1)
        Me.Panel4.Controls.Add(Me.Ch4O8)
        Me.Panel4.Controls.Add(Me.Ch4O7)
        Me.Panel4.Controls.Add(Me.Ch4O6)
        Me.Panel4.Controls.Add(Me.Ch4O5)
        Me.Panel4.Controls.Add(Me.lbTrainCh4)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.ckCh4SquareAll)
        Me.Panel4.Controls.Add(Me.ckCh4SquarePW)
        Me.Panel4.Controls.Add(Me.imgCh4Status)
        Me.Panel4.Controls.Add(Me.cbVUnitsCh4)
        Me.Panel4.Controls.Add(Me.CbCh4Gate)
        Me.Panel4.Controls.Add(Me.NumCh4PI)
        Me.Panel4.Controls.Add(Me.NumCh4ScC)
        Me.Panel4.Controls.Add(Me.NumCh4ScS)
        Me.Panel4.Controls.Add(Me.NumCh4PP)
        Me.Panel4.Controls.Add(Me.NumCh4PW)
        Me.Panel4.Controls.Add(Me.NumCh4PD)
        Me.Panel4.Controls.Add(Me.NumCh4TP)
        Me.Panel4.Controls.Add(Me.NumCh4TW)
        Me.Panel4.Controls.Add(Me.NumCh4TD)
        Me.Panel4.Controls.Add(Me.CbCh4Sync)
        Me.Panel4.Controls.Add(Me.NumCh4AO)
        Me.Panel4.Controls.Add(Me.NumCh4AN)
        Me.Panel4.Controls.Add(Me.NumCh4AC)
        Me.Panel4.Controls.Add(Me.NumCh4AP)
        Me.Panel4.Controls.Add(Me.NumCh4AS)
        Me.Panel4.Controls.Add(Me.NumCh4TrNum)
        Me.Panel4.Controls.Add(Me.CbCh4Wave)
        Me.Panel4.Controls.Add(Me.CbCh4Trig)
        Me.Panel4.Controls.Add(Me.ckCh4Stat)
        Me.Panel4.Controls.Add(Me.btnCh4Mtrig)
        Me.Panel4.Controls.Add(Me.lbChCh4)
        Me.Panel4.Controls.Add(Me.ShapeContainer4)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'ckCh4BiPulse
        '
        resources.ApplyResources(Me.ckCh4BiPulse, "ckCh4BiPulse")
        Me.ckCh4BiPulse.Name = "ckCh4BiPulse"
        Me.ckCh4BiPulse.Tag = "11"
        Me.ckCh4BiPulse.UseVisualStyleBackColor = True
        '
        'gbCh4
        '
        Me.gbCh4.Controls.Add(Me.rbCh4Sinc)
        Me.gbCh4.Controls.Add(Me.rbCh4Sdec)
        resources.ApplyResources(Me.gbCh4, "gbCh4")
        Me.gbCh4.Name = "gbCh4"
        Me.gbCh4.TabStop = False
        '
        'rbCh4Sinc
        '
        resources.ApplyResources(Me.rbCh4Sinc, "rbCh4Sinc")
        Me.rbCh4Sinc.Name = "rbCh4Sinc"
        Me.rbCh4Sinc.TabStop = True
        Me.rbCh4Sinc.Tag = "51"
        Me.rbCh4Sinc.UseVisualStyleBackColor = True
        '
        'rbCh4Sdec
        '
        resources.ApplyResources(Me.rbCh4Sdec, "rbCh4Sdec")
        Me.rbCh4Sdec.Name = "rbCh4Sdec"
        Me.rbCh4Sdec.TabStop = True
        Me.rbCh4Sdec.Tag = "51"
        Me.rbCh4Sdec.UseVisualStyleBackColor = True
        '
        'lbCh4Step
        '
        resources.ApplyResources(Me.lbCh4Step, "lbCh4Step")
        Me.lbCh4Step.Name = "lbCh4Step"
        '
        'lbCh4Init
        '
        resources.ApplyResources(Me.lbCh4Init, "lbCh4Init")
        Me.lbCh4Init.Name = "lbCh4Init"
        '
        'Ch4O4
        '
        resources.ApplyResources(Me.Ch4O4, "Ch4O4")
        Me.Ch4O4.Name = "Ch4O4"
        Me.Ch4O4.UseVisualStyleBackColor = True
        '
        'Ch4O3
        '
        resources.ApplyResources(Me.Ch4O3, "Ch4O3")
        Me.Ch4O3.Name = "Ch4O3"
        Me.Ch4O3.UseVisualStyleBackColor = True
        '
        'Ch4O2
        '
        resources.ApplyResources(Me.Ch4O2, "Ch4O2")
        Me.Ch4O2.Name = "Ch4O2"
        Me.Ch4O2.UseVisualStyleBackColor = True
        '
        'Ch4O1
        '
        resources.ApplyResources(Me.Ch4O1, "Ch4O1")
        Me.Ch4O1.Name = "Ch4O1"
        Me.Ch4O1.UseVisualStyleBackColor = True
        '
        'Ch4O8
        '
        resources.ApplyResources(Me.Ch4O8, "Ch4O8")
        Me.Ch4O8.Name = "Ch4O8"
        Me.Ch4O8.UseVisualStyleBackColor = True
        '
        'Ch4O7
        '
        resources.ApplyResources(Me.Ch4O7, "Ch4O7")
        Me.Ch4O7.Name = "Ch4O7"
        Me.Ch4O7.UseVisualStyleBackColor = True
        '
        'Ch4O6
        '
        resources.ApplyResources(Me.Ch4O6, "Ch4O6")
        Me.Ch4O6.Name = "Ch4O6"
        Me.Ch4O6.UseVisualStyleBackColor = True
        '
        'Ch4O5
        '
        resources.ApplyResources(Me.Ch4O5, "Ch4O5")
        Me.Ch4O5.Name = "Ch4O5"
        Me.Ch4O5.UseVisualStyleBackColor = True
        '
        'lbTrainCh4
        '
        resources.ApplyResources(Me.lbTrainCh4, "lbTrainCh4")
        Me.lbTrainCh4.Name = "lbTrainCh4"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'ckCh4SquareAll
        '
        resources.ApplyResources(Me.ckCh4SquareAll, "ckCh4SquareAll")
        Me.ckCh4SquareAll.Name = "ckCh4SquareAll"
        Me.ckCh4SquareAll.Tag = "143"
        Me.ckCh4SquareAll.UseVisualStyleBackColor = True
        '
        'ckCh4SquarePW
        '
        resources.ApplyResources(Me.ckCh4SquarePW, "ckCh4SquarePW")
        Me.ckCh4SquarePW.Name = "ckCh4SquarePW"
        Me.ckCh4SquarePW.Tag = "143"
        Me.ckCh4SquarePW.UseVisualStyleBackColor = True
        '
        'imgCh4Status
        '
        Me.imgCh4Status.Image = My.Resources.Resources.warning_30
        resources.ApplyResources(Me.imgCh4Status, "imgCh4Status")
        Me.imgCh4Status.Name = "imgCh4Status"
        Me.imgCh4Status.TabStop = False
        '
        'cbVUnitsCh4
        '
        Me.cbVUnitsCh4.FormattingEnabled = True
        Me.cbVUnitsCh4.Items.AddRange(New Object() {resources.GetString("cbVUnitsCh4.Items"), resources.GetString("cbVUnitsCh4.Items1")})
        resources.ApplyResources(Me.cbVUnitsCh4, "cbVUnitsCh4")
        Me.cbVUnitsCh4.Name = "cbVUnitsCh4"
        '
        'CbCh4Gate
        '
        Me.CbCh4Gate.FormattingEnabled = True
        Me.CbCh4Gate.Items.AddRange(New Object() {resources.GetString("CbCh4Gate.Items"), resources.GetString("CbCh4Gate.Items1"), resources.GetString("CbCh4Gate.Items2"), resources.GetString("CbCh4Gate.Items3")})
        resources.ApplyResources(Me.CbCh4Gate, "CbCh4Gate")
        Me.CbCh4Gate.Name = "CbCh4Gate"
        Me.CbCh4Gate.Tag = "67"
        '
        'NumCh4PI
        '
        Me.NumCh4PI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4PI.DecimalPlaces = 6
        Me.NumCh4PI.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4PI, "NumCh4PI")
        Me.NumCh4PI.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4PI.Name = "NumCh4PI"
        Me.NumCh4PI.Tag = "151"
        '
        'NumCh4ScC
        '
        Me.NumCh4ScC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4ScC.DecimalPlaces = 6
        Me.NumCh4ScC.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4ScC, "NumCh4ScC")
        Me.NumCh4ScC.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4ScC.Name = "NumCh4ScC"
        Me.NumCh4ScC.Tag = "167"
        '
        'NumCh4ScS
        '
        Me.NumCh4ScS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4ScS.DecimalPlaces = 6
        Me.NumCh4ScS.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4ScS, "NumCh4ScS")
        Me.NumCh4ScS.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4ScS.Name = "NumCh4ScS"
        Me.NumCh4ScS.Tag = "159"
        '
        'NumCh4PP
        '
        Me.NumCh4PP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4PP.DecimalPlaces = 6
        Me.NumCh4PP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4PP, "NumCh4PP")
        Me.NumCh4PP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4PP.Name = "NumCh4PP"
        Me.NumCh4PP.Tag = "143"
        '
        'NumCh4PW
        '
        Me.NumCh4PW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4PW.DecimalPlaces = 6
        Me.NumCh4PW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4PW, "NumCh4PW")
        Me.NumCh4PW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4PW.Name = "NumCh4PW"
        Me.NumCh4PW.Tag = "135"
        '
        'NumCh4PD
        '
        Me.NumCh4PD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4PD.DecimalPlaces = 6
        Me.NumCh4PD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4PD, "NumCh4PD")
        Me.NumCh4PD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4PD.Name = "NumCh4PD"
        Me.NumCh4PD.Tag = "127"
        '
        'NumCh4TP
        '
        Me.NumCh4TP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4TP.DecimalPlaces = 6
        Me.NumCh4TP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4TP, "NumCh4TP")
        Me.NumCh4TP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4TP.Name = "NumCh4TP"
        Me.NumCh4TP.Tag = "119"
        '
        'NumCh4TW
        '
        Me.NumCh4TW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4TW.DecimalPlaces = 6
        Me.NumCh4TW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4TW, "NumCh4TW")
        Me.NumCh4TW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4TW.Name = "NumCh4TW"
        Me.NumCh4TW.Tag = "111"
        '
        'NumCh4TD
        '
        Me.NumCh4TD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh4TD.DecimalPlaces = 6
        Me.NumCh4TD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh4TD, "NumCh4TD")
        Me.NumCh4TD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh4TD.Name = "NumCh4TD"
        Me.NumCh4TD.Tag = "103"
        '
        'CbCh4Sync
        '
        Me.CbCh4Sync.FormattingEnabled = True
        Me.CbCh4Sync.Items.AddRange(New Object() {resources.GetString("CbCh4Sync.Items"), resources.GetString("CbCh4Sync.Items1")})
        resources.ApplyResources(Me.CbCh4Sync, "CbCh4Sync")
        Me.CbCh4Sync.Name = "CbCh4Sync"
        Me.CbCh4Sync.Tag = "83"
        '
        'NumCh4AO
        '
        Me.NumCh4AO.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh4AO.DecimalPlaces = 3
        Me.NumCh4AO.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh4AO, "NumCh4AO")
        Me.NumCh4AO.Maximum = New Decimal(New Integer() {5000, 0, 0, 196608})
        Me.NumCh4AO.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147287040})
        Me.NumCh4AO.Name = "NumCh4AO"
        Me.NumCh4AO.Tag = "3"
        '
        'NumCh4AN
        '
        Me.NumCh4AN.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh4AN.DecimalPlaces = 3
        Me.NumCh4AN.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh4AN, "NumCh4AN")
        Me.NumCh4AN.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh4AN.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh4AN.Name = "NumCh4AN"
        Me.NumCh4AN.Tag = "19"
        '
        'NumCh4AC
        '
        Me.NumCh4AC.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh4AC.DecimalPlaces = 3
        Me.NumCh4AC.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh4AC, "NumCh4AC")
        Me.NumCh4AC.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh4AC.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh4AC.Name = "NumCh4AC"
        Me.NumCh4AC.Tag = "27"
        '
        'NumCh4AP
        '
        Me.NumCh4AP.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh4AP.DecimalPlaces = 3
        Me.NumCh4AP.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh4AP, "NumCh4AP")
        Me.NumCh4AP.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh4AP.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh4AP.Name = "NumCh4AP"
        Me.NumCh4AP.Tag = "11"
        '
        'NumCh4AS
        '
        Me.NumCh4AS.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh4AS.DecimalPlaces = 3
        Me.NumCh4AS.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh4AS, "NumCh4AS")
        Me.NumCh4AS.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh4AS.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh4AS.Name = "NumCh4AS"
        Me.NumCh4AS.Tag = "35"
        '
        'NumCh4TrNum
        '
        resources.ApplyResources(Me.NumCh4TrNum, "NumCh4TrNum")
        Me.NumCh4TrNum.Name = "NumCh4TrNum"
        Me.NumCh4TrNum.Tag = "19"
        '
        'CbCh4Wave
        '
        Me.CbCh4Wave.FormattingEnabled = True
        Me.CbCh4Wave.Items.AddRange(New Object() {resources.GetString("CbCh4Wave.Items"), resources.GetString("CbCh4Wave.Items1"), resources.GetString("CbCh4Wave.Items2"), resources.GetString("CbCh4Wave.Items3")})
        resources.ApplyResources(Me.CbCh4Wave, "CbCh4Wave")
        Me.CbCh4Wave.Name = "CbCh4Wave"
        Me.CbCh4Wave.Tag = "35"
        '
        'CbCh4Trig
        '
        Me.CbCh4Trig.FormattingEnabled = True
        Me.CbCh4Trig.Items.AddRange(New Object() {resources.GetString("CbCh4Trig.Items"), resources.GetString("CbCh4Trig.Items1"), resources.GetString("CbCh4Trig.Items2"), resources.GetString("CbCh4Trig.Items3"), resources.GetString("CbCh4Trig.Items4"), resources.GetString("CbCh4Trig.Items5"), resources.GetString("CbCh4Trig.Items6"), resources.GetString("CbCh4Trig.Items7"), resources.GetString("CbCh4Trig.Items8"), resources.GetString("CbCh4Trig.Items9"), resources.GetString("CbCh4Trig.Items10"), resources.GetString("CbCh4Trig.Items11"), resources.GetString("CbCh4Trig.Items12"), resources.GetString("CbCh4Trig.Items13"), resources.GetString("CbCh4Trig.Items14"), resources.GetString("CbCh4Trig.Items15"), resources.GetString("CbCh4Trig.Items16"), resources.GetString("CbCh4Trig.Items17"), resources.GetString("CbCh4Trig.Items18"), resources.GetString("CbCh4Trig.Items19"), resources.GetString("CbCh4Trig.Items20"), resources.GetString("CbCh4Trig.Items21"), resources.GetString("CbCh4Trig.Items22"), resources.GetString("CbCh4Trig.Items23"), resources.GetString("CbCh4Trig.Items24"), resources.GetString("CbCh4Trig.Items25")})
        resources.ApplyResources(Me.CbCh4Trig, "CbCh4Trig")
        Me.CbCh4Trig.Name = "CbCh4Trig"
        Me.CbCh4Trig.Tag = "11"
        '
        'ckCh4Stat
        '
        resources.ApplyResources(Me.ckCh4Stat, "ckCh4Stat")
        Me.ckCh4Stat.FlatAppearance.BorderSize = 0
        Me.ckCh4Stat.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
        Me.ckCh4Stat.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.ckCh4Stat.Image = My.Resources.Resources.play_green_30
        Me.ckCh4Stat.Name = "ckCh4Stat"
        Me.ckCh4Stat.Tag = "3"
        Me.ckCh4Stat.UseVisualStyleBackColor = True
        '
        'btnCh4Mtrig
        '
        Me.btnCh4Mtrig.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCh4Mtrig, "btnCh4Mtrig")
        Me.btnCh4Mtrig.Image = My.Resources.Resources.go2_30
        Me.btnCh4Mtrig.Name = "btnCh4Mtrig"
        Me.btnCh4Mtrig.Tag = "11"
        Me.btnCh4Mtrig.UseVisualStyleBackColor = True
        '
        'lbChCh4
        '
        Me.lbChCh4.ContextMenuStrip = Me.CntxtMnuCopyPaste
        resources.ApplyResources(Me.lbChCh4, "lbChCh4")
        Me.lbChCh4.Image = My.Resources.Resources.offCh4
        Me.lbChCh4.Name = "lbChCh4"
        '
        'ShapeContainer4
        '
        resources.ApplyResources(Me.ShapeContainer4, "ShapeContainer4")
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape69, Me.LineShape68, Me.LineShape67, Me.LineShape25, Me.LineShape24, Me.LineShape23, Me.LineShape22, Me.LineShape21, Me.LineShape20, Me.LineShape19, Me.LineShape18})
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape69
        '
        Me.LineShape69.Name = "LineShape69"
        resources.ApplyResources(Me.LineShape69, "LineShape69")
        '
        'LineShape68
        '
        Me.LineShape68.Name = "LineShape68"
        resources.ApplyResources(Me.LineShape68, "LineShape68")
        '
        'LineShape67
        '
        Me.LineShape67.Name = "LineShape67"
        resources.ApplyResources(Me.LineShape67, "LineShape67")
        '
        'LineShape25
        '
        Me.LineShape25.Name = "LineShape25"
        resources.ApplyResources(Me.LineShape25, "LineShape25")
        '
        'LineShape24
        '
        Me.LineShape24.Name = "LineShape24"
        resources.ApplyResources(Me.LineShape24, "LineShape24")
        '
        'LineShape23
        '
        Me.LineShape23.Name = "LineShape23"
        resources.ApplyResources(Me.LineShape23, "LineShape23")
        '
        'LineShape22
        '
        Me.LineShape22.Name = "LineShape22"
        resources.ApplyResources(Me.LineShape22, "LineShape22")
        '
        'LineShape21
        '
        Me.LineShape21.Name = "LineShape21"
        resources.ApplyResources(Me.LineShape21, "LineShape21")
        '
        'LineShape20
        '
        Me.LineShape20.Name = "LineShape20"
        resources.ApplyResources(Me.LineShape20, "LineShape20")
        '
        'LineShape19
        '
        Me.LineShape19.Name = "LineShape19"
        resources.ApplyResources(Me.LineShape19, "LineShape19")
        '
        'LineShape18
        '
        Me.LineShape18.Name = "LineShape18"
        resources.ApplyResources(Me.LineShape18, "LineShape18")
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.ContextMenuStrip = Me.CntxtMnuCopyPaste
        Me.Panel5.Controls.Add(Me.ckCh5BiPulse)
        Me.Panel5.Controls.Add(Me.gbCh5)
        Me.Panel5.Controls.Add(Me.lbCh5Step)
        Me.Panel5.Controls.Add(Me.lbCh5Init)
        Me.Panel5.Controls.Add(Me.Ch5O4)
        Me.Panel5.Controls.Add(Me.Ch5O3)
        Me.Panel5.Controls.Add(Me.Ch5O2)
        Me.Panel5.Controls.Add(Me.Ch5O1)
        Me.Panel5.Controls.Add(Me.Ch5O8)
        Me.Panel5.Controls.Add(Me.Ch5O7)
        Me.Panel5.Controls.Add(Me.Ch5O6)
        Me.Panel5.Controls.Add(Me.Ch5O5)
        Me.Panel5.Controls.Add(Me.lbTrainCh5)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.ckCh5SquareAll)
        Me.Panel5.Controls.Add(Me.ckCh5SquarePW)
        Me.Panel5.Controls.Add(Me.imgCh5Status)
        Me.Panel5.Controls.Add(Me.cbVUnitsCh5)
        Me.Panel5.Controls.Add(Me.CbCh5Gate)
        Me.Panel5.Controls.Add(Me.NumCh5PI)
        Me.Panel5.Controls.Add(Me.NumCh5ScC)
        Me.Panel5.Controls.Add(Me.NumCh5ScS)
        Me.Panel5.Controls.Add(Me.NumCh5PP)
        Me.Panel5.Controls.Add(Me.NumCh5PW)
        Me.Panel5.Controls.Add(Me.NumCh5PD)
        Me.Panel5.Controls.Add(Me.NumCh5TP)
        Me.Panel5.Controls.Add(Me.NumCh5TW)
        Me.Panel5.Controls.Add(Me.NumCh5TD)
        Me.Panel5.Controls.Add(Me.CbCh5Sync)
        Me.Panel5.Controls.Add(Me.NumCh5AO)
        Me.Panel5.Controls.Add(Me.NumCh5AN)
        Me.Panel5.Controls.Add(Me.NumCh5AC)
        Me.Panel5.Controls.Add(Me.NumCh5AP)
        Me.Panel5.Controls.Add(Me.NumCh5AS)
        Me.Panel5.Controls.Add(Me.NumCh5TrNum)
        Me.Panel5.Controls.Add(Me.CbCh5Wave)
        Me.Panel5.Controls.Add(Me.CbCh5Trig)
        Me.Panel5.Controls.Add(Me.ckCh5Stat)
        Me.Panel5.Controls.Add(Me.btnCh5Mtrig)
        Me.Panel5.Controls.Add(Me.lbChCh5)
        Me.Panel5.Controls.Add(Me.ShapeContainer5)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'ckCh5BiPulse
        '
        resources.ApplyResources(Me.ckCh5BiPulse, "ckCh5BiPulse")
        Me.ckCh5BiPulse.Name = "ckCh5BiPulse"
        Me.ckCh5BiPulse.Tag = "12"
        Me.ckCh5BiPulse.UseVisualStyleBackColor = True
        '
        'gbCh5
        '
        Me.gbCh5.Controls.Add(Me.rbCh5Sinc)
        Me.gbCh5.Controls.Add(Me.rbCh5Sdec)
        resources.ApplyResources(Me.gbCh5, "gbCh5")
        Me.gbCh5.Name = "gbCh5"
        Me.gbCh5.TabStop = False
        '
        'rbCh5Sinc
        '
        resources.ApplyResources(Me.rbCh5Sinc, "rbCh5Sinc")
        Me.rbCh5Sinc.Name = "rbCh5Sinc"
        Me.rbCh5Sinc.TabStop = True
        Me.rbCh5Sinc.Tag = "52"
        Me.rbCh5Sinc.UseVisualStyleBackColor = True
        '
        'rbCh5Sdec
        '
        resources.ApplyResources(Me.rbCh5Sdec, "rbCh5Sdec")
        Me.rbCh5Sdec.Name = "rbCh5Sdec"
        Me.rbCh5Sdec.TabStop = True
        Me.rbCh5Sdec.Tag = "52"
        Me.rbCh5Sdec.UseVisualStyleBackColor = True
        '
        'lbCh5Step
        '
        resources.ApplyResources(Me.lbCh5Step, "lbCh5Step")
        Me.lbCh5Step.Name = "lbCh5Step"
        '
        'lbCh5Init
        '
        resources.ApplyResources(Me.lbCh5Init, "lbCh5Init")
        Me.lbCh5Init.Name = "lbCh5Init"
        '
        'Ch5O4
        '
        resources.ApplyResources(Me.Ch5O4, "Ch5O4")
        Me.Ch5O4.Name = "Ch5O4"
        Me.Ch5O4.UseVisualStyleBackColor = True
        '
        'Ch5O3
        '
        resources.ApplyResources(Me.Ch5O3, "Ch5O3")
        Me.Ch5O3.Name = "Ch5O3"
        Me.Ch5O3.UseVisualStyleBackColor = True
        '
        'Ch5O2
        '
        resources.ApplyResources(Me.Ch5O2, "Ch5O2")
        Me.Ch5O2.Name = "Ch5O2"
        Me.Ch5O2.UseVisualStyleBackColor = True
        '
        'Ch5O1
        '
        resources.ApplyResources(Me.Ch5O1, "Ch5O1")
        Me.Ch5O1.Name = "Ch5O1"
        Me.Ch5O1.UseVisualStyleBackColor = True
        '
        'Ch5O8
        '
        resources.ApplyResources(Me.Ch5O8, "Ch5O8")
        Me.Ch5O8.Name = "Ch5O8"
        Me.Ch5O8.UseVisualStyleBackColor = True
        '
        'Ch5O7
        '
        resources.ApplyResources(Me.Ch5O7, "Ch5O7")
        Me.Ch5O7.Name = "Ch5O7"
        Me.Ch5O7.UseVisualStyleBackColor = True
        '
        'Ch5O6
        '
        resources.ApplyResources(Me.Ch5O6, "Ch5O6")
        Me.Ch5O6.Name = "Ch5O6"
        Me.Ch5O6.UseVisualStyleBackColor = True
        '
        'Ch5O5
        '
        resources.ApplyResources(Me.Ch5O5, "Ch5O5")
        Me.Ch5O5.Name = "Ch5O5"
        Me.Ch5O5.UseVisualStyleBackColor = True
        '
        'lbTrainCh5
        '
        resources.ApplyResources(Me.lbTrainCh5, "lbTrainCh5")
        Me.lbTrainCh5.Name = "lbTrainCh5"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'ckCh5SquareAll
        '
        resources.ApplyResources(Me.ckCh5SquareAll, "ckCh5SquareAll")
        Me.ckCh5SquareAll.Name = "ckCh5SquareAll"
        Me.ckCh5SquareAll.Tag = "144"
        Me.ckCh5SquareAll.UseVisualStyleBackColor = True
        '
        'ckCh5SquarePW
        '
        resources.ApplyResources(Me.ckCh5SquarePW, "ckCh5SquarePW")
        Me.ckCh5SquarePW.Name = "ckCh5SquarePW"
        Me.ckCh5SquarePW.Tag = "144"
        Me.ckCh5SquarePW.UseVisualStyleBackColor = True
        '
        'imgCh5Status
        '
        Me.imgCh5Status.Image = My.Resources.Resources.warning_30
        resources.ApplyResources(Me.imgCh5Status, "imgCh5Status")
        Me.imgCh5Status.Name = "imgCh5Status"
        Me.imgCh5Status.TabStop = False
        '
        'cbVUnitsCh5
        '
        Me.cbVUnitsCh5.FormattingEnabled = True
        Me.cbVUnitsCh5.Items.AddRange(New Object() {resources.GetString("cbVUnitsCh5.Items"), resources.GetString("cbVUnitsCh5.Items1")})
        resources.ApplyResources(Me.cbVUnitsCh5, "cbVUnitsCh5")
        Me.cbVUnitsCh5.Name = "cbVUnitsCh5"
        '
        'CbCh5Gate
        '
        Me.CbCh5Gate.FormattingEnabled = True
        Me.CbCh5Gate.Items.AddRange(New Object() {resources.GetString("CbCh5Gate.Items"), resources.GetString("CbCh5Gate.Items1"), resources.GetString("CbCh5Gate.Items2"), resources.GetString("CbCh5Gate.Items3")})
        resources.ApplyResources(Me.CbCh5Gate, "CbCh5Gate")
        Me.CbCh5Gate.Name = "CbCh5Gate"
        Me.CbCh5Gate.Tag = "68"
        '
        'NumCh5PI
        '
        Me.NumCh5PI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5PI.DecimalPlaces = 6
        Me.NumCh5PI.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5PI, "NumCh5PI")
        Me.NumCh5PI.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5PI.Name = "NumCh5PI"
        Me.NumCh5PI.Tag = "152"
        '
        'NumCh5ScC
        '
        Me.NumCh5ScC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5ScC.DecimalPlaces = 6
        Me.NumCh5ScC.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5ScC, "NumCh5ScC")
        Me.NumCh5ScC.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5ScC.Name = "NumCh5ScC"
        Me.NumCh5ScC.Tag = "168"
        '
        'NumCh5ScS
        '
        Me.NumCh5ScS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5ScS.DecimalPlaces = 6
        Me.NumCh5ScS.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5ScS, "NumCh5ScS")
        Me.NumCh5ScS.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5ScS.Name = "NumCh5ScS"
        Me.NumCh5ScS.Tag = "160"
        '
        'NumCh5PP
        '
        Me.NumCh5PP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5PP.DecimalPlaces = 6
        Me.NumCh5PP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5PP, "NumCh5PP")
        Me.NumCh5PP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5PP.Name = "NumCh5PP"
        Me.NumCh5PP.Tag = "144"
        '
        'NumCh5PW
        '
        Me.NumCh5PW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5PW.DecimalPlaces = 6
        Me.NumCh5PW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5PW, "NumCh5PW")
        Me.NumCh5PW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5PW.Name = "NumCh5PW"
        Me.NumCh5PW.Tag = "136"
        '
        'NumCh5PD
        '
        Me.NumCh5PD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5PD.DecimalPlaces = 6
        Me.NumCh5PD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5PD, "NumCh5PD")
        Me.NumCh5PD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5PD.Name = "NumCh5PD"
        Me.NumCh5PD.Tag = "128"
        '
        'NumCh5TP
        '
        Me.NumCh5TP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5TP.DecimalPlaces = 6
        Me.NumCh5TP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5TP, "NumCh5TP")
        Me.NumCh5TP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5TP.Name = "NumCh5TP"
        Me.NumCh5TP.Tag = "120"
        '
        'NumCh5TW
        '
        Me.NumCh5TW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5TW.DecimalPlaces = 6
        Me.NumCh5TW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5TW, "NumCh5TW")
        Me.NumCh5TW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5TW.Name = "NumCh5TW"
        Me.NumCh5TW.Tag = "112"
        '
        'NumCh5TD
        '
        Me.NumCh5TD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh5TD.DecimalPlaces = 6
        Me.NumCh5TD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh5TD, "NumCh5TD")
        Me.NumCh5TD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh5TD.Name = "NumCh5TD"
        Me.NumCh5TD.Tag = "104"
        '
        'CbCh5Sync
        '
        Me.CbCh5Sync.FormattingEnabled = True
        Me.CbCh5Sync.Items.AddRange(New Object() {resources.GetString("CbCh5Sync.Items"), resources.GetString("CbCh5Sync.Items1")})
        resources.ApplyResources(Me.CbCh5Sync, "CbCh5Sync")
        Me.CbCh5Sync.Name = "CbCh5Sync"
        Me.CbCh5Sync.Tag = "84"
        '
        'NumCh5AO
        '
        Me.NumCh5AO.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh5AO.DecimalPlaces = 3
        Me.NumCh5AO.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh5AO, "NumCh5AO")
        Me.NumCh5AO.Maximum = New Decimal(New Integer() {5000, 0, 0, 196608})
        Me.NumCh5AO.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147287040})
        Me.NumCh5AO.Name = "NumCh5AO"
        Me.NumCh5AO.Tag = "4"
        '
        'NumCh5AN
        '
        Me.NumCh5AN.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh5AN.DecimalPlaces = 3
        Me.NumCh5AN.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh5AN, "NumCh5AN")
        Me.NumCh5AN.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh5AN.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh5AN.Name = "NumCh5AN"
        Me.NumCh5AN.Tag = "20"
        '
        'NumCh5AC
        '
        Me.NumCh5AC.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh5AC.DecimalPlaces = 3
        Me.NumCh5AC.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh5AC, "NumCh5AC")
        Me.NumCh5AC.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh5AC.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh5AC.Name = "NumCh5AC"
        Me.NumCh5AC.Tag = "28"
        '
        'NumCh5AP
        '
        Me.NumCh5AP.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh5AP.DecimalPlaces = 3
        Me.NumCh5AP.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh5AP, "NumCh5AP")
        Me.NumCh5AP.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh5AP.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh5AP.Name = "NumCh5AP"
        Me.NumCh5AP.Tag = "12"
        '
        'NumCh5AS
        '
        Me.NumCh5AS.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh5AS.DecimalPlaces = 3
        Me.NumCh5AS.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh5AS, "NumCh5AS")
        Me.NumCh5AS.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh5AS.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh5AS.Name = "NumCh5AS"
        Me.NumCh5AS.Tag = "36"
        '
        'NumCh5TrNum
        '
        resources.ApplyResources(Me.NumCh5TrNum, "NumCh5TrNum")
        Me.NumCh5TrNum.Name = "NumCh5TrNum"
        Me.NumCh5TrNum.Tag = "20"
        '
        'CbCh5Wave
        '
        Me.CbCh5Wave.FormattingEnabled = True
        Me.CbCh5Wave.Items.AddRange(New Object() {resources.GetString("CbCh5Wave.Items"), resources.GetString("CbCh5Wave.Items1"), resources.GetString("CbCh5Wave.Items2"), resources.GetString("CbCh5Wave.Items3")})
        resources.ApplyResources(Me.CbCh5Wave, "CbCh5Wave")
        Me.CbCh5Wave.Name = "CbCh5Wave"
        Me.CbCh5Wave.Tag = "36"
        '
        'CbCh5Trig
        '
        Me.CbCh5Trig.FormattingEnabled = True
        Me.CbCh5Trig.Items.AddRange(New Object() {resources.GetString("CbCh5Trig.Items"), resources.GetString("CbCh5Trig.Items1"), resources.GetString("CbCh5Trig.Items2"), resources.GetString("CbCh5Trig.Items3"), resources.GetString("CbCh5Trig.Items4"), resources.GetString("CbCh5Trig.Items5"), resources.GetString("CbCh5Trig.Items6"), resources.GetString("CbCh5Trig.Items7"), resources.GetString("CbCh5Trig.Items8"), resources.GetString("CbCh5Trig.Items9"), resources.GetString("CbCh5Trig.Items10"), resources.GetString("CbCh5Trig.Items11"), resources.GetString("CbCh5Trig.Items12"), resources.GetString("CbCh5Trig.Items13"), resources.GetString("CbCh5Trig.Items14"), resources.GetString("CbCh5Trig.Items15"), resources.GetString("CbCh5Trig.Items16"), resources.GetString("CbCh5Trig.Items17"), resources.GetString("CbCh5Trig.Items18"), resources.GetString("CbCh5Trig.Items19"), resources.GetString("CbCh5Trig.Items20"), resources.GetString("CbCh5Trig.Items21"), resources.GetString("CbCh5Trig.Items22"), resources.GetString("CbCh5Trig.Items23"), resources.GetString("CbCh5Trig.Items24"), resources.GetString("CbCh5Trig.Items25")})
        resources.ApplyResources(Me.CbCh5Trig, "CbCh5Trig")
        Me.CbCh5Trig.Name = "CbCh5Trig"
        Me.CbCh5Trig.Tag = "12"
        '
        'ckCh5Stat
        '
        resources.ApplyResources(Me.ckCh5Stat, "ckCh5Stat")
        Me.ckCh5Stat.FlatAppearance.BorderSize = 0
        Me.ckCh5Stat.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
        Me.ckCh5Stat.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.ckCh5Stat.Image = My.Resources.Resources.play_green_30
        Me.ckCh5Stat.Name = "ckCh5Stat"
        Me.ckCh5Stat.Tag = "4"
        Me.ckCh5Stat.UseVisualStyleBackColor = True
        '
        'btnCh5Mtrig
        '
        Me.btnCh5Mtrig.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCh5Mtrig, "btnCh5Mtrig")
        Me.btnCh5Mtrig.Image = My.Resources.Resources.go2_30
        Me.btnCh5Mtrig.Name = "btnCh5Mtrig"
        Me.btnCh5Mtrig.Tag = "12"
        Me.btnCh5Mtrig.UseVisualStyleBackColor = True
        '
        'lbChCh5
        '
        Me.lbChCh5.ContextMenuStrip = Me.CntxtMnuCopyPaste
        resources.ApplyResources(Me.lbChCh5, "lbChCh5")
        Me.lbChCh5.Image = My.Resources.Resources.offCh5
        Me.lbChCh5.Name = "lbChCh5"
        '
        'ShapeContainer5
        '
        resources.ApplyResources(Me.ShapeContainer5, "ShapeContainer5")
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape72, Me.LineShape71, Me.LineShape70, Me.LineShape33, Me.LineShape32, Me.LineShape31, Me.LineShape30, Me.LineShape29, Me.LineShape28, Me.LineShape27, Me.LineShape26})
        Me.ShapeContainer5.TabStop = False
        '
        'LineShape72
        '
        Me.LineShape72.Name = "LineShape72"
        resources.ApplyResources(Me.LineShape72, "LineShape72")
        '
        'LineShape71
        '
        Me.LineShape71.Name = "LineShape71"
        resources.ApplyResources(Me.LineShape71, "LineShape71")
        '
        'LineShape70
        '
        Me.LineShape70.Name = "LineShape70"
        resources.ApplyResources(Me.LineShape70, "LineShape70")
        '
        'LineShape33
        '
        Me.LineShape33.Name = "LineShape33"
        resources.ApplyResources(Me.LineShape33, "LineShape33")
        '
        'LineShape32
        '
        Me.LineShape32.Name = "LineShape32"
        resources.ApplyResources(Me.LineShape32, "LineShape32")
        '
        'LineShape31
        '
        Me.LineShape31.Name = "LineShape31"
        resources.ApplyResources(Me.LineShape31, "LineShape31")
    End Sub

End Class
