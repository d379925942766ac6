Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanel))
        Me.LineShape30.Name = "LineShape30"
        resources.ApplyResources(Me.LineShape30, "LineShape30")
        Me.LineShape29.Name = "LineShape29"
        resources.ApplyResources(Me.LineShape29, "LineShape29")
        Me.LineShape28.Name = "LineShape28"
        resources.ApplyResources(Me.LineShape28, "LineShape28")
        Me.LineShape27.Name = "LineShape27"
        resources.ApplyResources(Me.LineShape27, "LineShape27")
        Me.LineShape26.Name = "LineShape26"
        resources.ApplyResources(Me.LineShape26, "LineShape26")
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.ContextMenuStrip = Me.CntxtMnuCopyPaste
        Me.Panel6.Controls.Add(Me.ckCh6BiPulse)
        Me.Panel6.Controls.Add(Me.gbCh6)
        Me.Panel6.Controls.Add(Me.lbCh6Step)
        Me.Panel6.Controls.Add(Me.lbCh6Init)
        Me.Panel6.Controls.Add(Me.Ch6O8)
        Me.Panel6.Controls.Add(Me.Ch6O7)
        Me.Panel6.Controls.Add(Me.Ch6O6)
        Me.Panel6.Controls.Add(Me.Ch6O5)
        Me.Panel6.Controls.Add(Me.Ch6O4)
        Me.Panel6.Controls.Add(Me.Ch6O3)
        Me.Panel6.Controls.Add(Me.Ch6O2)
        Me.Panel6.Controls.Add(Me.Ch6O1)
        Me.Panel6.Controls.Add(Me.lbTrainCh6)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.Label44)
        Me.Panel6.Controls.Add(Me.Label45)
        Me.Panel6.Controls.Add(Me.Label46)
        Me.Panel6.Controls.Add(Me.Label47)
        Me.Panel6.Controls.Add(Me.Label48)
        Me.Panel6.Controls.Add(Me.Label49)
        Me.Panel6.Controls.Add(Me.Label50)
        Me.Panel6.Controls.Add(Me.ckCh6SquareAll)
        Me.Panel6.Controls.Add(Me.ckCh6SquarePW)
        Me.Panel6.Controls.Add(Me.imgCh6Status)
        Me.Panel6.Controls.Add(Me.cbVUnitsCh6)
        Me.Panel6.Controls.Add(Me.CbCh6Gate)
        Me.Panel6.Controls.Add(Me.NumCh6PI)
        Me.Panel6.Controls.Add(Me.NumCh6ScC)
        Me.Panel6.Controls.Add(Me.NumCh6ScS)
        Me.Panel6.Controls.Add(Me.NumCh6PP)
        Me.Panel6.Controls.Add(Me.NumCh6PW)
        Me.Panel6.Controls.Add(Me.NumCh6PD)
        Me.Panel6.Controls.Add(Me.NumCh6TP)
        Me.Panel6.Controls.Add(Me.NumCh6TW)
        Me.Panel6.Controls.Add(Me.NumCh6TD)
        Me.Panel6.Controls.Add(Me.CbCh6Sync)
        Me.Panel6.Controls.Add(Me.NumCh6AO)
        Me.Panel6.Controls.Add(Me.NumCh6AN)
        Me.Panel6.Controls.Add(Me.NumCh6AC)
        Me.Panel6.Controls.Add(Me.NumCh6AP)
        Me.Panel6.Controls.Add(Me.NumCh6AS)
        Me.Panel6.Controls.Add(Me.NumCh6TrNum)
        Me.Panel6.Controls.Add(Me.CbCh6Wave)
        Me.Panel6.Controls.Add(Me.CbCh6Trig)
        Me.Panel6.Controls.Add(Me.ckCh6Stat)
        Me.Panel6.Controls.Add(Me.btnCh6Mtrig)
        Me.Panel6.Controls.Add(Me.lbChCh6)
        Me.Panel6.Controls.Add(Me.ShapeContainer6)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        resources.ApplyResources(Me.ckCh6BiPulse, "ckCh6BiPulse")
        Me.ckCh6BiPulse.Name = "ckCh6BiPulse"
        Me.ckCh6BiPulse.Tag = "13"
        Me.ckCh6BiPulse.UseVisualStyleBackColor = True
        Me.gbCh6.Controls.Add(Me.rbCh6Sinc)
        Me.gbCh6.Controls.Add(Me.rbCh6Sdec)
        resources.ApplyResources(Me.gbCh6, "gbCh6")
        Me.gbCh6.Name = "gbCh6"
        Me.gbCh6.TabStop = False
        resources.ApplyResources(Me.rbCh6Sinc, "rbCh6Sinc")
        Me.rbCh6Sinc.Name = "rbCh6Sinc"
        Me.rbCh6Sinc.TabStop = True
        Me.rbCh6Sinc.Tag = "53"
        Me.rbCh6Sinc.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.rbCh6Sdec, "rbCh6Sdec")
        Me.rbCh6Sdec.Name = "rbCh6Sdec"
        Me.rbCh6Sdec.TabStop = True
        Me.rbCh6Sdec.Tag = "53"
        Me.rbCh6Sdec.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbCh6Step, "lbCh6Step")
        Me.lbCh6Step.Name = "lbCh6Step"
        resources.ApplyResources(Me.lbCh6Init, "lbCh6Init")
        Me.lbCh6Init.Name = "lbCh6Init"
        resources.ApplyResources(Me.Ch6O8, "Ch6O8")
        Me.Ch6O8.Name = "Ch6O8"
        Me.Ch6O8.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch6O7, "Ch6O7")
        Me.Ch6O7.Name = "Ch6O7"
        Me.Ch6O7.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch6O6, "Ch6O6")
        Me.Ch6O6.Name = "Ch6O6"
        Me.Ch6O6.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch6O5, "Ch6O5")
        Me.Ch6O5.Name = "Ch6O5"
        Me.Ch6O5.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch6O4, "Ch6O4")
        Me.Ch6O4.Name = "Ch6O4"
        Me.Ch6O4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch6O3, "Ch6O3")
        Me.Ch6O3.Name = "Ch6O3"
        Me.Ch6O3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch6O2, "Ch6O2")
        Me.Ch6O2.Name = "Ch6O2"
        Me.Ch6O2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch6O1, "Ch6O1")
        Me.Ch6O1.Name = "Ch6O1"
        Me.Ch6O1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbTrainCh6, "lbTrainCh6")
        Me.lbTrainCh6.Name = "lbTrainCh6"
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        resources.ApplyResources(Me.ckCh6SquareAll, "ckCh6SquareAll")
        Me.ckCh6SquareAll.Name = "ckCh6SquareAll"
        Me.ckCh6SquareAll.Tag = "145"
        Me.ckCh6SquareAll.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ckCh6SquarePW, "ckCh6SquarePW")
        Me.ckCh6SquarePW.Name = "ckCh6SquarePW"
        Me.ckCh6SquarePW.Tag = "145"
        Me.ckCh6SquarePW.UseVisualStyleBackColor = True
        Me.imgCh6Status.Image = My.Resources.Resources.warning_30
        resources.ApplyResources(Me.imgCh6Status, "imgCh6Status")
        Me.imgCh6Status.Name = "imgCh6Status"
        Me.imgCh6Status.TabStop = False
        Me.cbVUnitsCh6.FormattingEnabled = True
        Me.cbVUnitsCh6.Items.AddRange(New Object() {resources.GetString("cbVUnitsCh6.Items"), resources.GetString("cbVUnitsCh6.Items1")})
        resources.ApplyResources(Me.cbVUnitsCh6, "cbVUnitsCh6")
        Me.cbVUnitsCh6.Name = "cbVUnitsCh6"
        Me.CbCh6Gate.FormattingEnabled = True
        Me.CbCh6Gate.Items.AddRange(New Object() {resources.GetString("CbCh6Gate.Items"), resources.GetString("CbCh6Gate.Items1"), resources.GetString("CbCh6Gate.Items2"), resources.GetString("CbCh6Gate.Items3")})
        resources.ApplyResources(Me.CbCh6Gate, "CbCh6Gate")
        Me.CbCh6Gate.Name = "CbCh6Gate"
        Me.CbCh6Gate.Tag = "69"
        Me.NumCh6PI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6PI.DecimalPlaces = 6
        Me.NumCh6PI.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6PI, "NumCh6PI")
        Me.NumCh6PI.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6PI.Name = "NumCh6PI"
        Me.NumCh6PI.Tag = "153"
        Me.NumCh6ScC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6ScC.DecimalPlaces = 6
        Me.NumCh6ScC.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6ScC, "NumCh6ScC")
        Me.NumCh6ScC.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6ScC.Name = "NumCh6ScC"
        Me.NumCh6ScC.Tag = "169"
        Me.NumCh6ScS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6ScS.DecimalPlaces = 6
        Me.NumCh6ScS.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6ScS, "NumCh6ScS")
        Me.NumCh6ScS.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6ScS.Name = "NumCh6ScS"
        Me.NumCh6ScS.Tag = "161"
        Me.NumCh6PP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6PP.DecimalPlaces = 6
        Me.NumCh6PP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6PP, "NumCh6PP")
        Me.NumCh6PP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6PP.Name = "NumCh6PP"
        Me.NumCh6PP.Tag = "145"
        Me.NumCh6PW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6PW.DecimalPlaces = 6
        Me.NumCh6PW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6PW, "NumCh6PW")
        Me.NumCh6PW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6PW.Name = "NumCh6PW"
        Me.NumCh6PW.Tag = "137"
        Me.NumCh6PD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6PD.DecimalPlaces = 6
        Me.NumCh6PD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6PD, "NumCh6PD")
        Me.NumCh6PD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6PD.Name = "NumCh6PD"
        Me.NumCh6PD.Tag = "129"
        Me.NumCh6TP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6TP.DecimalPlaces = 6
        Me.NumCh6TP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6TP, "NumCh6TP")
        Me.NumCh6TP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6TP.Name = "NumCh6TP"
        Me.NumCh6TP.Tag = "121"
        Me.NumCh6TW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6TW.DecimalPlaces = 6
        Me.NumCh6TW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6TW, "NumCh6TW")
        Me.NumCh6TW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6TW.Name = "NumCh6TW"
        Me.NumCh6TW.Tag = "113"
        Me.NumCh6TD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh6TD.DecimalPlaces = 6
        Me.NumCh6TD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh6TD, "NumCh6TD")
        Me.NumCh6TD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh6TD.Name = "NumCh6TD"
        Me.NumCh6TD.Tag = "105"
        Me.CbCh6Sync.FormattingEnabled = True
        Me.CbCh6Sync.Items.AddRange(New Object() {resources.GetString("CbCh6Sync.Items"), resources.GetString("CbCh6Sync.Items1")})
        resources.ApplyResources(Me.CbCh6Sync, "CbCh6Sync")
        Me.CbCh6Sync.Name = "CbCh6Sync"
        Me.CbCh6Sync.Tag = "85"
        Me.NumCh6AO.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh6AO.DecimalPlaces = 3
        Me.NumCh6AO.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh6AO, "NumCh6AO")
        Me.NumCh6AO.Maximum = New Decimal(New Integer() {5000, 0, 0, 196608})
        Me.NumCh6AO.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147287040})
        Me.NumCh6AO.Name = "NumCh6AO"
        Me.NumCh6AO.Tag = "5"
        Me.NumCh6AN.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh6AN.DecimalPlaces = 3
        Me.NumCh6AN.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh6AN, "NumCh6AN")
        Me.NumCh6AN.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh6AN.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh6AN.Name = "NumCh6AN"
        Me.NumCh6AN.Tag = "21"
        Me.NumCh6AC.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh6AC.DecimalPlaces = 3
        Me.NumCh6AC.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh6AC, "NumCh6AC")
        Me.NumCh6AC.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh6AC.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh6AC.Name = "NumCh6AC"
        Me.NumCh6AC.Tag = "29"
        Me.NumCh6AP.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh6AP.DecimalPlaces = 3
        Me.NumCh6AP.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh6AP, "NumCh6AP")
        Me.NumCh6AP.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh6AP.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh6AP.Name = "NumCh6AP"
        Me.NumCh6AP.Tag = "13"
        Me.NumCh6AS.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh6AS.DecimalPlaces = 3
        Me.NumCh6AS.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh6AS, "NumCh6AS")
        Me.NumCh6AS.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh6AS.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh6AS.Name = "NumCh6AS"
        Me.NumCh6AS.Tag = "37"
        resources.ApplyResources(Me.NumCh6TrNum, "NumCh6TrNum")
        Me.NumCh6TrNum.Name = "NumCh6TrNum"
        Me.NumCh6TrNum.Tag = "21"
        Me.CbCh6Wave.FormattingEnabled = True
        Me.CbCh6Wave.Items.AddRange(New Object() {resources.GetString("CbCh6Wave.Items"), resources.GetString("CbCh6Wave.Items1"), resources.GetString("CbCh6Wave.Items2"), resources.GetString("CbCh6Wave.Items3")})
        resources.ApplyResources(Me.CbCh6Wave, "CbCh6Wave")
        Me.CbCh6Wave.Name = "CbCh6Wave"
        Me.CbCh6Wave.Tag = "37"
        Me.CbCh6Trig.FormattingEnabled = True
        Me.CbCh6Trig.Items.AddRange(New Object() {resources.GetString("CbCh6Trig.Items"), resources.GetString("CbCh6Trig.Items1"), resources.GetString("CbCh6Trig.Items2"), resources.GetString("CbCh6Trig.Items3"), resources.GetString("CbCh6Trig.Items4"), resources.GetString("CbCh6Trig.Items5"), resources.GetString("CbCh6Trig.Items6"), resources.GetString("CbCh6Trig.Items7"), resources.GetString("CbCh6Trig.Items8"), resources.GetString("CbCh6Trig.Items9"), resources.GetString("CbCh6Trig.Items10"), resources.GetString("CbCh6Trig.Items11"), resources.GetString("CbCh6Trig.Items12"), resources.GetString("CbCh6Trig.Items13"), resources.GetString("CbCh6Trig.Items14"), resources.GetString("CbCh6Trig.Items15"), resources.GetString("CbCh6Trig.Items16"), resources.GetString("CbCh6Trig.Items17"), resources.GetString("CbCh6Trig.Items18"), resources.GetString("CbCh6Trig.Items19"), resources.GetString("CbCh6Trig.Items20"), resources.GetString("CbCh6Trig.Items21"), resources.GetString("CbCh6Trig.Items22"), resources.GetString("CbCh6Trig.Items23"), resources.GetString("CbCh6Trig.Items24"), resources.GetString("CbCh6Trig.Items25")})
        resources.ApplyResources(Me.CbCh6Trig, "CbCh6Trig")
        Me.CbCh6Trig.Name = "CbCh6Trig"
        Me.CbCh6Trig.Tag = "13"
        resources.ApplyResources(Me.ckCh6Stat, "ckCh6Stat")
        Me.ckCh6Stat.FlatAppearance.BorderSize = 0
        Me.ckCh6Stat.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
        Me.ckCh6Stat.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.ckCh6Stat.Image = My.Resources.Resources.play_green_30
        Me.ckCh6Stat.Name = "ckCh6Stat"
        Me.ckCh6Stat.Tag = "5"
        Me.ckCh6Stat.UseVisualStyleBackColor = True
        Me.btnCh6Mtrig.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCh6Mtrig, "btnCh6Mtrig")
        Me.btnCh6Mtrig.Image = My.Resources.Resources.go2_30
        Me.btnCh6Mtrig.Name = "btnCh6Mtrig"
        Me.btnCh6Mtrig.Tag = "13"
        Me.btnCh6Mtrig.UseVisualStyleBackColor = True
        Me.lbChCh6.ContextMenuStrip = Me.CntxtMnuCopyPaste
        resources.ApplyResources(Me.lbChCh6, "lbChCh6")
        Me.lbChCh6.Image = My.Resources.Resources.offCh6
        Me.lbChCh6.Name = "lbChCh6"
        resources.ApplyResources(Me.ShapeContainer6, "ShapeContainer6")
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape82, Me.LineShape81, Me.LineShape80, Me.LineShape41, Me.LineShape40, Me.LineShape39, Me.LineShape38, Me.LineShape37, Me.LineShape36, Me.LineShape35, Me.LineShape34})
        Me.ShapeContainer6.TabStop = False
        Me.LineShape82.Name = "LineShape82"
        resources.ApplyResources(Me.LineShape82, "LineShape82")
        Me.LineShape81.Name = "LineShape81"
        resources.ApplyResources(Me.LineShape81, "LineShape81")
        Me.LineShape80.Name = "LineShape80"
        resources.ApplyResources(Me.LineShape80, "LineShape80")
        Me.LineShape41.Name = "LineShape41"
        resources.ApplyResources(Me.LineShape41, "LineShape41")
        Me.LineShape40.Name = "LineShape40"
        resources.ApplyResources(Me.LineShape40, "LineShape40")
        Me.LineShape39.Name = "LineShape39"
        resources.ApplyResources(Me.LineShape39, "LineShape39")
        Me.LineShape38.Name = "LineShape38"
        resources.ApplyResources(Me.LineShape38, "LineShape38")
        Me.LineShape37.Name = "LineShape37"
        resources.ApplyResources(Me.LineShape37, "LineShape37")
        Me.LineShape36.Name = "LineShape36"
        resources.ApplyResources(Me.LineShape36, "LineShape36")
        Me.LineShape35.Name = "LineShape35"
        resources.ApplyResources(Me.LineShape35, "LineShape35")
        Me.LineShape34.Name = "LineShape34"
        resources.ApplyResources(Me.LineShape34, "LineShape34")
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.ContextMenuStrip = Me.CntxtMnuCopyPaste
        Me.Panel7.Controls.Add(Me.ckCh7BiPulse)
        Me.Panel7.Controls.Add(Me.gbCh7)
        Me.Panel7.Controls.Add(Me.lbCh7Step)
        Me.Panel7.Controls.Add(Me.lbCh7Init)
        Me.Panel7.Controls.Add(Me.Ch7O8)
        Me.Panel7.Controls.Add(Me.Ch7O7)
        Me.Panel7.Controls.Add(Me.Ch7O6)
        Me.Panel7.Controls.Add(Me.Ch7O5)
        Me.Panel7.Controls.Add(Me.Ch7O4)
        Me.Panel7.Controls.Add(Me.Ch7O3)
        Me.Panel7.Controls.Add(Me.Ch7O2)
        Me.Panel7.Controls.Add(Me.Ch7O1)
        Me.Panel7.Controls.Add(Me.lbTrainCh7)
        Me.Panel7.Controls.Add(Me.Label51)
        Me.Panel7.Controls.Add(Me.Label52)
        Me.Panel7.Controls.Add(Me.Label53)
        Me.Panel7.Controls.Add(Me.Label56)
        Me.Panel7.Controls.Add(Me.Label58)
        Me.Panel7.Controls.Add(Me.Label59)
        Me.Panel7.Controls.Add(Me.Label60)
        Me.Panel7.Controls.Add(Me.Label62)
        Me.Panel7.Controls.Add(Me.ckCh7SquareAll)
        Me.Panel7.Controls.Add(Me.ckCh7SquarePW)
        Me.Panel7.Controls.Add(Me.imgCh7Status)
        Me.Panel7.Controls.Add(Me.cbVUnitsCh7)
        Me.Panel7.Controls.Add(Me.CbCh7Gate)
        Me.Panel7.Controls.Add(Me.NumCh7PI)
        Me.Panel7.Controls.Add(Me.NumCh7ScC)
        Me.Panel7.Controls.Add(Me.NumCh7ScS)
        Me.Panel7.Controls.Add(Me.NumCh7PP)
        Me.Panel7.Controls.Add(Me.NumCh7PW)
        Me.Panel7.Controls.Add(Me.NumCh7PD)
        Me.Panel7.Controls.Add(Me.NumCh7TP)
        Me.Panel7.Controls.Add(Me.NumCh7TW)
        Me.Panel7.Controls.Add(Me.NumCh7TD)
        Me.Panel7.Controls.Add(Me.CbCh7Sync)
        Me.Panel7.Controls.Add(Me.NumCh7AO)
        Me.Panel7.Controls.Add(Me.NumCh7AN)
        Me.Panel7.Controls.Add(Me.NumCh7AC)
        Me.Panel7.Controls.Add(Me.NumCh7AP)
        Me.Panel7.Controls.Add(Me.NumCh7AS)
        Me.Panel7.Controls.Add(Me.NumCh7TrNum)
        Me.Panel7.Controls.Add(Me.CbCh7Wave)
        Me.Panel7.Controls.Add(Me.CbCh7Trig)
        Me.Panel7.Controls.Add(Me.ckCh7Stat)
        Me.Panel7.Controls.Add(Me.btnCh7Mtrig)
        Me.Panel7.Controls.Add(Me.lbChCh7)
        Me.Panel7.Controls.Add(Me.ShapeContainer7)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        resources.ApplyResources(Me.ckCh7BiPulse, "ckCh7BiPulse")
        Me.ckCh7BiPulse.Name = "ckCh7BiPulse"
        Me.ckCh7BiPulse.Tag = "14"
        Me.ckCh7BiPulse.UseVisualStyleBackColor = True
        Me.gbCh7.Controls.Add(Me.rbCh7Sinc)
        Me.gbCh7.Controls.Add(Me.rbCh7Sdec)
        resources.ApplyResources(Me.gbCh7, "gbCh7")
        Me.gbCh7.Name = "gbCh7"
        Me.gbCh7.TabStop = False
        resources.ApplyResources(Me.rbCh7Sinc, "rbCh7Sinc")
        Me.rbCh7Sinc.Name = "rbCh7Sinc"
        Me.rbCh7Sinc.TabStop = True
        Me.rbCh7Sinc.Tag = "54"
        Me.rbCh7Sinc.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.rbCh7Sdec, "rbCh7Sdec")
        Me.rbCh7Sdec.Name = "rbCh7Sdec"
        Me.rbCh7Sdec.TabStop = True
        Me.rbCh7Sdec.Tag = "54"
        Me.rbCh7Sdec.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbCh7Step, "lbCh7Step")
        Me.lbCh7Step.Name = "lbCh7Step"
        resources.ApplyResources(Me.lbCh7Init, "lbCh7Init")
        Me.lbCh7Init.Name = "lbCh7Init"
        resources.ApplyResources(Me.Ch7O8, "Ch7O8")
        Me.Ch7O8.Name = "Ch7O8"
        Me.Ch7O8.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch7O7, "Ch7O7")
        Me.Ch7O7.Name = "Ch7O7"
        Me.Ch7O7.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch7O6, "Ch7O6")
        Me.Ch7O6.Name = "Ch7O6"
        Me.Ch7O6.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch7O5, "Ch7O5")
        Me.Ch7O5.Name = "Ch7O5"
        Me.Ch7O5.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch7O4, "Ch7O4")
        Me.Ch7O4.Name = "Ch7O4"
        Me.Ch7O4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch7O3, "Ch7O3")
        Me.Ch7O3.Name = "Ch7O3"
        Me.Ch7O3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch7O2, "Ch7O2")
        Me.Ch7O2.Name = "Ch7O2"
        Me.Ch7O2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch7O1, "Ch7O1")
        Me.Ch7O1.Name = "Ch7O1"
        Me.Ch7O1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbTrainCh7, "lbTrainCh7")
        Me.lbTrainCh7.Name = "lbTrainCh7"
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        resources.ApplyResources(Me.ckCh7SquareAll, "ckCh7SquareAll")
        Me.ckCh7SquareAll.Name = "ckCh7SquareAll"
        Me.ckCh7SquareAll.Tag = "146"
        Me.ckCh7SquareAll.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ckCh7SquarePW, "ckCh7SquarePW")
        Me.ckCh7SquarePW.Name = "ckCh7SquarePW"
        Me.ckCh7SquarePW.Tag = "146"
        Me.ckCh7SquarePW.UseVisualStyleBackColor = True
        Me.imgCh7Status.Image = My.Resources.Resources.warning_30
        resources.ApplyResources(Me.imgCh7Status, "imgCh7Status")
        Me.imgCh7Status.Name = "imgCh7Status"
        Me.imgCh7Status.TabStop = False
        Me.cbVUnitsCh7.FormattingEnabled = True
        Me.cbVUnitsCh7.Items.AddRange(New Object() {resources.GetString("cbVUnitsCh7.Items"), resources.GetString("cbVUnitsCh7.Items1")})
        resources.ApplyResources(Me.cbVUnitsCh7, "cbVUnitsCh7")
        Me.cbVUnitsCh7.Name = "cbVUnitsCh7"
        Me.CbCh7Gate.FormattingEnabled = True
        Me.CbCh7Gate.Items.AddRange(New Object() {resources.GetString("CbCh7Gate.Items"), resources.GetString("CbCh7Gate.Items1"), resources.GetString("CbCh7Gate.Items2"), resources.GetString("CbCh7Gate.Items3")})
        resources.ApplyResources(Me.CbCh7Gate, "CbCh7Gate")
        Me.CbCh7Gate.Name = "CbCh7Gate"
        Me.CbCh7Gate.Tag = "70"
        Me.NumCh7PI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7PI.DecimalPlaces = 6
        Me.NumCh7PI.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7PI, "NumCh7PI")
        Me.NumCh7PI.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7PI.Name = "NumCh7PI"
        Me.NumCh7PI.Tag = "154"
        Me.NumCh7ScC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7ScC.DecimalPlaces = 6
        Me.NumCh7ScC.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7ScC, "NumCh7ScC")
        Me.NumCh7ScC.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7ScC.Name = "NumCh7ScC"
        Me.NumCh7ScC.Tag = "170"
        Me.NumCh7ScS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7ScS.DecimalPlaces = 6
        Me.NumCh7ScS.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7ScS, "NumCh7ScS")
        Me.NumCh7ScS.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7ScS.Name = "NumCh7ScS"
        Me.NumCh7ScS.Tag = "162"
        Me.NumCh7PP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7PP.DecimalPlaces = 6
        Me.NumCh7PP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7PP, "NumCh7PP")
        Me.NumCh7PP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7PP.Name = "NumCh7PP"
        Me.NumCh7PP.Tag = "146"
        Me.NumCh7PW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7PW.DecimalPlaces = 6
        Me.NumCh7PW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7PW, "NumCh7PW")
        Me.NumCh7PW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7PW.Name = "NumCh7PW"
        Me.NumCh7PW.Tag = "138"
        Me.NumCh7PD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7PD.DecimalPlaces = 6
        Me.NumCh7PD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7PD, "NumCh7PD")
        Me.NumCh7PD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7PD.Name = "NumCh7PD"
        Me.NumCh7PD.Tag = "130"
        Me.NumCh7TP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7TP.DecimalPlaces = 6
        Me.NumCh7TP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7TP, "NumCh7TP")
        Me.NumCh7TP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7TP.Name = "NumCh7TP"
        Me.NumCh7TP.Tag = "122"
        Me.NumCh7TW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7TW.DecimalPlaces = 6
        Me.NumCh7TW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7TW, "NumCh7TW")
        Me.NumCh7TW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7TW.Name = "NumCh7TW"
        Me.NumCh7TW.Tag = "114"
        Me.NumCh7TD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh7TD.DecimalPlaces = 6
        Me.NumCh7TD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh7TD, "NumCh7TD")
        Me.NumCh7TD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh7TD.Name = "NumCh7TD"
        Me.NumCh7TD.Tag = "106"
        Me.CbCh7Sync.FormattingEnabled = True
        Me.CbCh7Sync.Items.AddRange(New Object() {resources.GetString("CbCh7Sync.Items"), resources.GetString("CbCh7Sync.Items1")})
        resources.ApplyResources(Me.CbCh7Sync, "CbCh7Sync")
        Me.CbCh7Sync.Name = "CbCh7Sync"
        Me.CbCh7Sync.Tag = "86"
        Me.NumCh7AO.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh7AO.DecimalPlaces = 3
        Me.NumCh7AO.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh7AO, "NumCh7AO")
        Me.NumCh7AO.Maximum = New Decimal(New Integer() {5000, 0, 0, 196608})
        Me.NumCh7AO.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147287040})
        Me.NumCh7AO.Name = "NumCh7AO"
        Me.NumCh7AO.Tag = "6"
        Me.NumCh7AN.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh7AN.DecimalPlaces = 3
        Me.NumCh7AN.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh7AN, "NumCh7AN")
        Me.NumCh7AN.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh7AN.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh7AN.Name = "NumCh7AN"
        Me.NumCh7AN.Tag = "22"
        Me.NumCh7AC.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh7AC.DecimalPlaces = 3
        Me.NumCh7AC.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh7AC, "NumCh7AC")
        Me.NumCh7AC.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh7AC.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh7AC.Name = "NumCh7AC"
        Me.NumCh7AC.Tag = "30"
        Me.NumCh7AP.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh7AP.DecimalPlaces = 3
        Me.NumCh7AP.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh7AP, "NumCh7AP")
        Me.NumCh7AP.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh7AP.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh7AP.Name = "NumCh7AP"
        Me.NumCh7AP.Tag = "14"
        Me.NumCh7AS.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh7AS.DecimalPlaces = 3
        Me.NumCh7AS.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh7AS, "NumCh7AS")
        Me.NumCh7AS.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh7AS.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh7AS.Name = "NumCh7AS"
        Me.NumCh7AS.Tag = "38"
        resources.ApplyResources(Me.NumCh7TrNum, "NumCh7TrNum")
        Me.NumCh7TrNum.Name = "NumCh7TrNum"
        Me.NumCh7TrNum.Tag = "22"
        Me.CbCh7Wave.FormattingEnabled = True
        Me.CbCh7Wave.Items.AddRange(New Object() {resources.GetString("CbCh7Wave.Items"), resources.GetString("CbCh7Wave.Items1"), resources.GetString("CbCh7Wave.Items2"), resources.GetString("CbCh7Wave.Items3")})
        resources.ApplyResources(Me.CbCh7Wave, "CbCh7Wave")
        Me.CbCh7Wave.Name = "CbCh7Wave"
        Me.CbCh7Wave.Tag = "38"
        Me.CbCh7Trig.FormattingEnabled = True
        Me.CbCh7Trig.Items.AddRange(New Object() {resources.GetString("CbCh7Trig.Items"), resources.GetString("CbCh7Trig.Items1"), resources.GetString("CbCh7Trig.Items2"), resources.GetString("CbCh7Trig.Items3"), resources.GetString("CbCh7Trig.Items4"), resources.GetString("CbCh7Trig.Items5"), resources.GetString("CbCh7Trig.Items6"), resources.GetString("CbCh7Trig.Items7"), resources.GetString("CbCh7Trig.Items8"), resources.GetString("CbCh7Trig.Items9"), resources.GetString("CbCh7Trig.Items10"), resources.GetString("CbCh7Trig.Items11"), resources.GetString("CbCh7Trig.Items12"), resources.GetString("CbCh7Trig.Items13"), resources.GetString("CbCh7Trig.Items14"), resources.GetString("CbCh7Trig.Items15"), resources.GetString("CbCh7Trig.Items16"), resources.GetString("CbCh7Trig.Items17"), resources.GetString("CbCh7Trig.Items18"), resources.GetString("CbCh7Trig.Items19"), resources.GetString("CbCh7Trig.Items20"), resources.GetString("CbCh7Trig.Items21"), resources.GetString("CbCh7Trig.Items22"), resources.GetString("CbCh7Trig.Items23"), resources.GetString("CbCh7Trig.Items24"), resources.GetString("CbCh7Trig.Items25")})
        resources.ApplyResources(Me.CbCh7Trig, "CbCh7Trig")
        Me.CbCh7Trig.Name = "CbCh7Trig"
        Me.CbCh7Trig.Tag = "14"
        resources.ApplyResources(Me.ckCh7Stat, "ckCh7Stat")
        Me.ckCh7Stat.FlatAppearance.BorderSize = 0
        Me.ckCh7Stat.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
        Me.ckCh7Stat.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.ckCh7Stat.Image = My.Resources.Resources.play_green_30
        Me.ckCh7Stat.Name = "ckCh7Stat"
        Me.ckCh7Stat.Tag = "6"
        Me.ckCh7Stat.UseVisualStyleBackColor = True
        Me.btnCh7Mtrig.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCh7Mtrig, "btnCh7Mtrig")
        Me.btnCh7Mtrig.Image = My.Resources.Resources.go2_30
        Me.btnCh7Mtrig.Name = "btnCh7Mtrig"
        Me.btnCh7Mtrig.Tag = "14"
        Me.btnCh7Mtrig.UseVisualStyleBackColor = True
        Me.lbChCh7.ContextMenuStrip = Me.CntxtMnuCopyPaste
        resources.ApplyResources(Me.lbChCh7, "lbChCh7")
        Me.lbChCh7.Image = My.Resources.Resources.offCh7
        Me.lbChCh7.Name = "lbChCh7"
        resources.ApplyResources(Me.ShapeContainer7, "ShapeContainer7")
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape85, Me.LineShape84, Me.LineShape83, Me.LineShape49, Me.LineShape48, Me.LineShape47, Me.LineShape46, Me.LineShape45, Me.LineShape44, Me.LineShape43, Me.LineShape42})
        Me.ShapeContainer7.TabStop = False
        Me.LineShape85.Name = "LineShape85"
        resources.ApplyResources(Me.LineShape85, "LineShape85")
        Me.LineShape84.Name = "LineShape84"
        resources.ApplyResources(Me.LineShape84, "LineShape84")
        Me.LineShape83.Name = "LineShape83"
        resources.ApplyResources(Me.LineShape83, "LineShape83")
        Me.LineShape49.Name = "LineShape49"
        resources.ApplyResources(Me.LineShape49, "LineShape49")
        Me.LineShape48.Name = "LineShape48"
        resources.ApplyResources(Me.LineShape48, "LineShape48")
        Me.LineShape47.Name = "LineShape47"
        resources.ApplyResources(Me.LineShape47, "LineShape47")
        Me.LineShape46.Name = "LineShape46"
        resources.ApplyResources(Me.LineShape46, "LineShape46")
        Me.LineShape45.Name = "LineShape45"
        resources.ApplyResources(Me.LineShape45, "LineShape45")
        Me.LineShape44.Name = "LineShape44"
        resources.ApplyResources(Me.LineShape44, "LineShape44")
        Me.LineShape43.Name = "LineShape43"
        resources.ApplyResources(Me.LineShape43, "LineShape43")
        Me.LineShape42.Name = "LineShape42"
        resources.ApplyResources(Me.LineShape42, "LineShape42")
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.ContextMenuStrip = Me.CntxtMnuCopyPaste
        Me.Panel8.Controls.Add(Me.ckCh8BiPulse)
        Me.Panel8.Controls.Add(Me.gbCh8)
        Me.Panel8.Controls.Add(Me.lbCh8Step)
        Me.Panel8.Controls.Add(Me.lbCh8Init)
        Me.Panel8.Controls.Add(Me.Ch8O8)
        Me.Panel8.Controls.Add(Me.Ch8O7)
        Me.Panel8.Controls.Add(Me.Ch8O6)
        Me.Panel8.Controls.Add(Me.Ch8O5)
        Me.Panel8.Controls.Add(Me.Ch8O4)
        Me.Panel8.Controls.Add(Me.Ch8O3)
        Me.Panel8.Controls.Add(Me.Ch8O2)
        Me.Panel8.Controls.Add(Me.Ch8O1)
        Me.Panel8.Controls.Add(Me.lbTrainCh8)
        Me.Panel8.Controls.Add(Me.Label63)
        Me.Panel8.Controls.Add(Me.Label64)
        Me.Panel8.Controls.Add(Me.Label65)
        Me.Panel8.Controls.Add(Me.Label66)
        Me.Panel8.Controls.Add(Me.Label67)
        Me.Panel8.Controls.Add(Me.Label68)
        Me.Panel8.Controls.Add(Me.Label69)
        Me.Panel8.Controls.Add(Me.Label70)
        Me.Panel8.Controls.Add(Me.ckCh8SquareAll)
        Me.Panel8.Controls.Add(Me.ckCh8SquarePW)
        Me.Panel8.Controls.Add(Me.imgCh8Status)
        Me.Panel8.Controls.Add(Me.cbVUnitsCh8)
        Me.Panel8.Controls.Add(Me.CbCh8Gate)
        Me.Panel8.Controls.Add(Me.NumCh8PI)
        Me.Panel8.Controls.Add(Me.NumCh8ScC)
        Me.Panel8.Controls.Add(Me.NumCh8ScS)
        Me.Panel8.Controls.Add(Me.NumCh8PP)
        Me.Panel8.Controls.Add(Me.NumCh8PW)
        Me.Panel8.Controls.Add(Me.NumCh8PD)
        Me.Panel8.Controls.Add(Me.NumCh8TP)
        Me.Panel8.Controls.Add(Me.NumCh8TW)
        Me.Panel8.Controls.Add(Me.NumCh8TD)
        Me.Panel8.Controls.Add(Me.CbCh8Sync)
        Me.Panel8.Controls.Add(Me.NumCh8AO)
        Me.Panel8.Controls.Add(Me.NumCh8AN)
        Me.Panel8.Controls.Add(Me.NumCh8AC)
        Me.Panel8.Controls.Add(Me.NumCh8AP)
        Me.Panel8.Controls.Add(Me.NumCh8AS)
        Me.Panel8.Controls.Add(Me.NumCh8TrNum)
        Me.Panel8.Controls.Add(Me.CbCh8Wave)
        Me.Panel8.Controls.Add(Me.CbCh8Trig)
        Me.Panel8.Controls.Add(Me.ckCh8Stat)
        Me.Panel8.Controls.Add(Me.btnCh8Mtrig)
        Me.Panel8.Controls.Add(Me.lbChCh8)
        Me.Panel8.Controls.Add(Me.ShapeContainer8)
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Name = "Panel8"
        resources.ApplyResources(Me.ckCh8BiPulse, "ckCh8BiPulse")
        Me.ckCh8BiPulse.Name = "ckCh8BiPulse"
        Me.ckCh8BiPulse.Tag = "15"
        Me.ckCh8BiPulse.UseVisualStyleBackColor = True
        Me.gbCh8.Controls.Add(Me.rbCh8Sinc)
        Me.gbCh8.Controls.Add(Me.rbCh8Sdec)
        resources.ApplyResources(Me.gbCh8, "gbCh8")
        Me.gbCh8.Name = "gbCh8"
        Me.gbCh8.TabStop = False
        resources.ApplyResources(Me.rbCh8Sinc, "rbCh8Sinc")
        Me.rbCh8Sinc.Name = "rbCh8Sinc"
        Me.rbCh8Sinc.TabStop = True
        Me.rbCh8Sinc.Tag = "55"
        Me.rbCh8Sinc.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.rbCh8Sdec, "rbCh8Sdec")
        Me.rbCh8Sdec.Name = "rbCh8Sdec"
        Me.rbCh8Sdec.TabStop = True
        Me.rbCh8Sdec.Tag = "55"
        Me.rbCh8Sdec.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbCh8Step, "lbCh8Step")
        Me.lbCh8Step.Name = "lbCh8Step"
        resources.ApplyResources(Me.lbCh8Init, "lbCh8Init")
        Me.lbCh8Init.Name = "lbCh8Init"
        resources.ApplyResources(Me.Ch8O8, "Ch8O8")
        Me.Ch8O8.Name = "Ch8O8"
        Me.Ch8O8.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch8O7, "Ch8O7")
        Me.Ch8O7.Name = "Ch8O7"
        Me.Ch8O7.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch8O6, "Ch8O6")
        Me.Ch8O6.Name = "Ch8O6"
        Me.Ch8O6.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch8O5, "Ch8O5")
        Me.Ch8O5.Name = "Ch8O5"
        Me.Ch8O5.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch8O4, "Ch8O4")
        Me.Ch8O4.Name = "Ch8O4"
        Me.Ch8O4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch8O3, "Ch8O3")
        Me.Ch8O3.Name = "Ch8O3"
        Me.Ch8O3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch8O2, "Ch8O2")
        Me.Ch8O2.Name = "Ch8O2"
        Me.Ch8O2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Ch8O1, "Ch8O1")
        Me.Ch8O1.Name = "Ch8O1"
        Me.Ch8O1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbTrainCh8, "lbTrainCh8")
        Me.lbTrainCh8.Name = "lbTrainCh8"
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        resources.ApplyResources(Me.Label66, "Label66")
    End Sub
End Class
