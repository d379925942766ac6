Partial Class frmPanel
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanel))
        Me.Label66.Name = "Label66"
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        resources.ApplyResources(Me.ckCh8SquareAll, "ckCh8SquareAll")
        Me.ckCh8SquareAll.Name = "ckCh8SquareAll"
        Me.ckCh8SquareAll.Tag = "147"
        Me.ckCh8SquareAll.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ckCh8SquarePW, "ckCh8SquarePW")
        Me.ckCh8SquarePW.Name = "ckCh8SquarePW"
        Me.ckCh8SquarePW.Tag = "147"
        Me.ckCh8SquarePW.UseVisualStyleBackColor = True
        Me.imgCh8Status.Image = My.Resources.Resources.warning_30
        resources.ApplyResources(Me.imgCh8Status, "imgCh8Status")
        Me.imgCh8Status.Name = "imgCh8Status"
        Me.imgCh8Status.TabStop = False
        Me.cbVUnitsCh8.FormattingEnabled = True
        Me.cbVUnitsCh8.Items.AddRange(New Object() {resources.GetString("cbVUnitsCh8.Items"), resources.GetString("cbVUnitsCh8.Items1")})
        resources.ApplyResources(Me.cbVUnitsCh8, "cbVUnitsCh8")
        Me.cbVUnitsCh8.Name = "cbVUnitsCh8"
        Me.CbCh8Gate.FormattingEnabled = True
        Me.CbCh8Gate.Items.AddRange(New Object() {resources.GetString("CbCh8Gate.Items"), resources.GetString("CbCh8Gate.Items1"), resources.GetString("CbCh8Gate.Items2"), resources.GetString("CbCh8Gate.Items3")})
        resources.ApplyResources(Me.CbCh8Gate, "CbCh8Gate")
        Me.CbCh8Gate.Name = "CbCh8Gate"
        Me.CbCh8Gate.Tag = "71"
        Me.NumCh8PI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8PI.DecimalPlaces = 6
        Me.NumCh8PI.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8PI, "NumCh8PI")
        Me.NumCh8PI.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8PI.Name = "NumCh8PI"
        Me.NumCh8PI.Tag = "155"
        Me.NumCh8ScC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8ScC.DecimalPlaces = 6
        Me.NumCh8ScC.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8ScC, "NumCh8ScC")
        Me.NumCh8ScC.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8ScC.Name = "NumCh8ScC"
        Me.NumCh8ScC.Tag = "171"
        Me.NumCh8ScS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8ScS.DecimalPlaces = 6
        Me.NumCh8ScS.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8ScS, "NumCh8ScS")
        Me.NumCh8ScS.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8ScS.Name = "NumCh8ScS"
        Me.NumCh8ScS.Tag = "163"
        Me.NumCh8PP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8PP.DecimalPlaces = 6
        Me.NumCh8PP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8PP, "NumCh8PP")
        Me.NumCh8PP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8PP.Name = "NumCh8PP"
        Me.NumCh8PP.Tag = "147"
        Me.NumCh8PW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8PW.DecimalPlaces = 6
        Me.NumCh8PW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8PW, "NumCh8PW")
        Me.NumCh8PW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8PW.Name = "NumCh8PW"
        Me.NumCh8PW.Tag = "139"
        Me.NumCh8PD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8PD.DecimalPlaces = 6
        Me.NumCh8PD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8PD, "NumCh8PD")
        Me.NumCh8PD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8PD.Name = "NumCh8PD"
        Me.NumCh8PD.Tag = "131"
        Me.NumCh8TP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8TP.DecimalPlaces = 6
        Me.NumCh8TP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8TP, "NumCh8TP")
        Me.NumCh8TP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8TP.Name = "NumCh8TP"
        Me.NumCh8TP.Tag = "123"
        Me.NumCh8TW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8TW.DecimalPlaces = 6
        Me.NumCh8TW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8TW, "NumCh8TW")
        Me.NumCh8TW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8TW.Name = "NumCh8TW"
        Me.NumCh8TW.Tag = "115"
        Me.NumCh8TD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh8TD.DecimalPlaces = 6
        Me.NumCh8TD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh8TD, "NumCh8TD")
        Me.NumCh8TD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh8TD.Name = "NumCh8TD"
        Me.NumCh8TD.Tag = "107"
        Me.CbCh8Sync.FormattingEnabled = True
        Me.CbCh8Sync.Items.AddRange(New Object() {resources.GetString("CbCh8Sync.Items"), resources.GetString("CbCh8Sync.Items1")})
        resources.ApplyResources(Me.CbCh8Sync, "CbCh8Sync")
        Me.CbCh8Sync.Name = "CbCh8Sync"
        Me.CbCh8Sync.Tag = "87"
        Me.NumCh8AO.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh8AO.DecimalPlaces = 3
        Me.NumCh8AO.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh8AO, "NumCh8AO")
        Me.NumCh8AO.Maximum = New Decimal(New Integer() {5000, 0, 0, 196608})
        Me.NumCh8AO.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147287040})
        Me.NumCh8AO.Name = "NumCh8AO"
        Me.NumCh8AO.Tag = "7"
        Me.NumCh8AN.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh8AN.DecimalPlaces = 3
        Me.NumCh8AN.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh8AN, "NumCh8AN")
        Me.NumCh8AN.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh8AN.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh8AN.Name = "NumCh8AN"
        Me.NumCh8AN.Tag = "23"
        Me.NumCh8AC.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh8AC.DecimalPlaces = 3
        Me.NumCh8AC.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh8AC, "NumCh8AC")
        Me.NumCh8AC.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh8AC.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh8AC.Name = "NumCh8AC"
        Me.NumCh8AC.Tag = "31"
        Me.NumCh8AP.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh8AP.DecimalPlaces = 3
        Me.NumCh8AP.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh8AP, "NumCh8AP")
        Me.NumCh8AP.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh8AP.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh8AP.Name = "NumCh8AP"
        Me.NumCh8AP.Tag = "15"
        Me.NumCh8AS.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh8AS.DecimalPlaces = 3
        Me.NumCh8AS.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh8AS, "NumCh8AS")
        Me.NumCh8AS.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh8AS.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh8AS.Name = "NumCh8AS"
        Me.NumCh8AS.Tag = "39"
        resources.ApplyResources(Me.NumCh8TrNum, "NumCh8TrNum")
        Me.NumCh8TrNum.Name = "NumCh8TrNum"
        Me.NumCh8TrNum.Tag = "23"
        Me.CbCh8Wave.FormattingEnabled = True
        Me.CbCh8Wave.Items.AddRange(New Object() {resources.GetString("CbCh8Wave.Items"), resources.GetString("CbCh8Wave.Items1"), resources.GetString("CbCh8Wave.Items2"), resources.GetString("CbCh8Wave.Items3")})
        resources.ApplyResources(Me.CbCh8Wave, "CbCh8Wave")
        Me.CbCh8Wave.Name = "CbCh8Wave"
        Me.CbCh8Wave.Tag = "39"
        Me.CbCh8Trig.FormattingEnabled = True
        Me.CbCh8Trig.Items.AddRange(New Object() {resources.GetString("CbCh8Trig.Items"), resources.GetString("CbCh8Trig.Items1"), resources.GetString("CbCh8Trig.Items2"), resources.GetString("CbCh8Trig.Items3"), resources.GetString("CbCh8Trig.Items4"), resources.GetString("CbCh8Trig.Items5"), resources.GetString("CbCh8Trig.Items6"), resources.GetString("CbCh8Trig.Items7"), resources.GetString("CbCh8Trig.Items8"), resources.GetString("CbCh8Trig.Items9"), resources.GetString("CbCh8Trig.Items10"), resources.GetString("CbCh8Trig.Items11"), resources.GetString("CbCh8Trig.Items12"), resources.GetString("CbCh8Trig.Items13"), resources.GetString("CbCh8Trig.Items14"), resources.GetString("CbCh8Trig.Items15"), resources.GetString("CbCh8Trig.Items16"), resources.GetString("CbCh8Trig.Items17"), resources.GetString("CbCh8Trig.Items18"), resources.GetString("CbCh8Trig.Items19"), resources.GetString("CbCh8Trig.Items20"), resources.GetString("CbCh8Trig.Items21"), resources.GetString("CbCh8Trig.Items22"), resources.GetString("CbCh8Trig.Items23"), resources.GetString("CbCh8Trig.Items24"), resources.GetString("CbCh8Trig.Items25")})
        resources.ApplyResources(Me.CbCh8Trig, "CbCh8Trig")
        Me.CbCh8Trig.Name = "CbCh8Trig"
        Me.CbCh8Trig.Tag = "15"
        resources.ApplyResources(Me.ckCh8Stat, "ckCh8Stat")
        Me.ckCh8Stat.FlatAppearance.BorderSize = 0
        Me.ckCh8Stat.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
        Me.ckCh8Stat.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.ckCh8Stat.Image = My.Resources.Resources.play_green_30
        Me.ckCh8Stat.Name = "ckCh8Stat"
        Me.ckCh8Stat.Tag = "7"
        Me.ckCh8Stat.UseVisualStyleBackColor = True
        Me.btnCh8Mtrig.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCh8Mtrig, "btnCh8Mtrig")
        Me.btnCh8Mtrig.Image = My.Resources.Resources.go2_30
        Me.btnCh8Mtrig.Name = "btnCh8Mtrig"
        Me.btnCh8Mtrig.Tag = "15"
        Me.btnCh8Mtrig.UseVisualStyleBackColor = True
        Me.lbChCh8.ContextMenuStrip = Me.CntxtMnuCopyPaste
        resources.ApplyResources(Me.lbChCh8, "lbChCh8")
        Me.lbChCh8.Image = My.Resources.Resources.offCh8
        Me.lbChCh8.Name = "lbChCh8"
        resources.ApplyResources(Me.ShapeContainer8, "ShapeContainer8")
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape88, Me.LineShape87, Me.LineShape86, Me.LineShape57, Me.LineShape56, Me.LineShape55, Me.LineShape54, Me.LineShape53, Me.LineShape52, Me.LineShape51, Me.LineShape50})
        Me.ShapeContainer8.TabStop = False
        Me.LineShape88.Name = "LineShape88"
        resources.ApplyResources(Me.LineShape88, "LineShape88")
        Me.LineShape87.Name = "LineShape87"
        resources.ApplyResources(Me.LineShape87, "LineShape87")
        Me.LineShape86.Name = "LineShape86"
        resources.ApplyResources(Me.LineShape86, "LineShape86")
        Me.LineShape57.Name = "LineShape57"
        resources.ApplyResources(Me.LineShape57, "LineShape57")
        Me.LineShape56.Name = "LineShape56"
        resources.ApplyResources(Me.LineShape56, "LineShape56")
        Me.LineShape55.Name = "LineShape55"
        resources.ApplyResources(Me.LineShape55, "LineShape55")
        Me.LineShape54.Name = "LineShape54"
        resources.ApplyResources(Me.LineShape54, "LineShape54")
        Me.LineShape53.Name = "LineShape53"
        resources.ApplyResources(Me.LineShape53, "LineShape53")
        Me.LineShape52.Name = "LineShape52"
        resources.ApplyResources(Me.LineShape52, "LineShape52")
        Me.LineShape51.Name = "LineShape51"
        resources.ApplyResources(Me.LineShape51, "LineShape51")
        Me.LineShape50.Name = "LineShape50"
        resources.ApplyResources(Me.LineShape50, "LineShape50")
        Me.Panel9.Controls.Add(Me.Label6)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.lbANCh1)
        Me.Panel9.Controls.Add(Me.lbAPCh1)
        Me.Panel9.Controls.Add(Me.lbASCh1)
        Me.Panel9.Controls.Add(Me.lbStepCh1)
        Me.Panel9.Controls.Add(Me.lbInitCh1)
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.Label3)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Controls.Add(Me.lbTNCh1)
        Me.Panel9.Controls.Add(Me.lbTPCh1)
        Me.Panel9.Controls.Add(Me.lbTWCh1)
        Me.Panel9.Controls.Add(Me.lbTDCh1)
        Me.Panel9.Controls.Add(Me.lbWaveCh1)
        Me.Panel9.Controls.Add(Me.lbTrigCh1)
        Me.Panel9.Controls.Add(Me.lbSyncCh1)
        Me.Panel9.Controls.Add(Me.lbGateCh1)
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.Name = "Panel9"
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        resources.ApplyResources(Me.lbANCh1, "lbANCh1")
        Me.lbANCh1.Name = "lbANCh1"
        resources.ApplyResources(Me.lbAPCh1, "lbAPCh1")
        Me.lbAPCh1.Name = "lbAPCh1"
        resources.ApplyResources(Me.lbASCh1, "lbASCh1")
        Me.lbASCh1.Name = "lbASCh1"
        resources.ApplyResources(Me.lbStepCh1, "lbStepCh1")
        Me.lbStepCh1.Name = "lbStepCh1"
        resources.ApplyResources(Me.lbInitCh1, "lbInitCh1")
        Me.lbInitCh1.Name = "lbInitCh1"
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        resources.ApplyResources(Me.lbTNCh1, "lbTNCh1")
        Me.lbTNCh1.Name = "lbTNCh1"
        resources.ApplyResources(Me.lbTPCh1, "lbTPCh1")
        Me.lbTPCh1.Name = "lbTPCh1"
        resources.ApplyResources(Me.lbTWCh1, "lbTWCh1")
        Me.lbTWCh1.Name = "lbTWCh1"
        resources.ApplyResources(Me.lbTDCh1, "lbTDCh1")
        Me.lbTDCh1.Name = "lbTDCh1"
        resources.ApplyResources(Me.lbWaveCh1, "lbWaveCh1")
        Me.lbWaveCh1.Name = "lbWaveCh1"
        resources.ApplyResources(Me.lbTrigCh1, "lbTrigCh1")
        Me.lbTrigCh1.Name = "lbTrigCh1"
        resources.ApplyResources(Me.lbSyncCh1, "lbSyncCh1")
        Me.lbSyncCh1.Name = "lbSyncCh1"
        resources.ApplyResources(Me.lbGateCh1, "lbGateCh1")
        Me.lbGateCh1.Name = "lbGateCh1"
        Me.PanelLblR.Controls.Add(Me.Label71)
        Me.PanelLblR.Controls.Add(Me.Label72)
        Me.PanelLblR.Controls.Add(Me.Label73)
        Me.PanelLblR.Controls.Add(Me.Label74)
        Me.PanelLblR.Controls.Add(Me.Label75)
        Me.PanelLblR.Controls.Add(Me.Label76)
        Me.PanelLblR.Controls.Add(Me.Label77)
        Me.PanelLblR.Controls.Add(Me.Label78)
        Me.PanelLblR.Controls.Add(Me.Label79)
        Me.PanelLblR.Controls.Add(Me.Label80)
        Me.PanelLblR.Controls.Add(Me.Label81)
        Me.PanelLblR.Controls.Add(Me.Label82)
        Me.PanelLblR.Controls.Add(Me.Label83)
        Me.PanelLblR.Controls.Add(Me.Label84)
        Me.PanelLblR.Controls.Add(Me.Label85)
        Me.PanelLblR.Controls.Add(Me.Label86)
        Me.PanelLblR.Controls.Add(Me.Label87)
        Me.PanelLblR.Controls.Add(Me.Label88)
        Me.PanelLblR.Controls.Add(Me.Label89)
        resources.ApplyResources(Me.PanelLblR, "PanelLblR")
        Me.PanelLblR.Name = "PanelLblR"
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PanelLblR)
        Me.Controls.Add(Me.Panel9)
        Me.Name = "frmPanel"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.CntxtMnuCopyPaste.ResumeLayout(False)
        Me.gbCh1.ResumeLayout(False)
        Me.gbCh1.PerformLayout()
        CType(Me.imgCh1Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1PI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.NumCh1ScC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1ScS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1PP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1PD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1TP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1TW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1AO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuVoltScale.ResumeLayout(False)
        CType(Me.NumCh1AN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1AS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh1TrNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbCh2.ResumeLayout(False)
        Me.gbCh2.PerformLayout()
        CType(Me.imgCh2Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2PI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2ScC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2ScS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2PP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2PD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2TP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2TW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2AO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2AN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2AS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh2TrNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gbCh3.ResumeLayout(False)
        Me.gbCh3.PerformLayout()
        CType(Me.imgCh3Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3PI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3ScC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3ScS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3PP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3PD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3TP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3TW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3AO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3AN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3AS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh3TrNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.gbCh4.ResumeLayout(False)
        Me.gbCh4.PerformLayout()
        CType(Me.imgCh4Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4PI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4ScC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4ScS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4PP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4PD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4TP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4TW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4AO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4AN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4AS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh4TrNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.gbCh5.ResumeLayout(False)
        Me.gbCh5.PerformLayout()
        CType(Me.imgCh5Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5PI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5ScC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5ScS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5PP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5PD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5TP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5TW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5AO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5AN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5AS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh5TrNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.gbCh6.ResumeLayout(False)
        Me.gbCh6.PerformLayout()
        CType(Me.imgCh6Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6PI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6ScC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6ScS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6PP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6PD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6TP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6TW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6AO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6AN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6AS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh6TrNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.gbCh7.ResumeLayout(False)
        Me.gbCh7.PerformLayout()
        CType(Me.imgCh7Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7PI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7ScC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7ScS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7PP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7PD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7TP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7TW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7AO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7AN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7AS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh7TrNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.gbCh8.ResumeLayout(False)
        Me.gbCh8.PerformLayout()
        CType(Me.imgCh8Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8PI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8ScC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8ScS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8PP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8PD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8TP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8TW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8AO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8AN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8AS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCh8TrNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.PanelLblR.ResumeLayout(False)
        Me.PanelLblR.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
