Partial Class frmPanel
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanel))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CntxtMnuCopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ckCh1BiPulse = New System.Windows.Forms.CheckBox
        Me.gbCh1 = New System.Windows.Forms.GroupBox
        Me.rbCh1Sinc = New System.Windows.Forms.RadioButton
        Me.rbCh1Sdec = New System.Windows.Forms.RadioButton
        Me.lbCh1Step = New System.Windows.Forms.Label
        Me.lbCh1Init = New System.Windows.Forms.Label
        Me.Ch1O8 = New System.Windows.Forms.CheckBox
        Me.Ch1O7 = New System.Windows.Forms.CheckBox
        Me.Ch1O6 = New System.Windows.Forms.CheckBox
        Me.Ch1O5 = New System.Windows.Forms.CheckBox
        Me.Ch1O4 = New System.Windows.Forms.CheckBox
        Me.Ch1O3 = New System.Windows.Forms.CheckBox
        Me.Ch1O2 = New System.Windows.Forms.CheckBox
        Me.Ch1O1 = New System.Windows.Forms.CheckBox
        Me.ckCh1SquareAll = New System.Windows.Forms.CheckBox
        Me.ckCh1SquarePW = New System.Windows.Forms.CheckBox
        Me.imgCh1Status = New System.Windows.Forms.PictureBox
        Me.cbVUnitsCh1 = New System.Windows.Forms.ComboBox
        Me.CbCh1Gate = New System.Windows.Forms.ComboBox
        Me.NumCh1PI = New System.Windows.Forms.NumericUpDown
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Inc1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Inc10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Inc100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Inc1000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Inc10000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NumCh1ScC = New System.Windows.Forms.NumericUpDown
        Me.NumCh1ScS = New System.Windows.Forms.NumericUpDown
        Me.NumCh1PP = New System.Windows.Forms.NumericUpDown
        Me.NumCh1PW = New System.Windows.Forms.NumericUpDown
        Me.NumCh1PD = New System.Windows.Forms.NumericUpDown
        Me.NumCh1TP = New System.Windows.Forms.NumericUpDown
        Me.NumCh1TW = New System.Windows.Forms.NumericUpDown
        Me.NumCh1TD = New System.Windows.Forms.NumericUpDown
        Me.CbCh1Sync = New System.Windows.Forms.ComboBox
        Me.NumCh1AO = New System.Windows.Forms.NumericUpDown
        Me.ContextMenuVoltScale = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.IncmVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Inc10mVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Inc100mVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Inc1VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NumCh1AN = New System.Windows.Forms.NumericUpDown
        Me.NumCh1AC = New System.Windows.Forms.NumericUpDown
        Me.NumCh1AP = New System.Windows.Forms.NumericUpDown
        Me.NumCh1AS = New System.Windows.Forms.NumericUpDown
        Me.NumCh1TrNum = New System.Windows.Forms.NumericUpDown
        Me.CbCh1Wave = New System.Windows.Forms.ComboBox
        Me.CbCh1Trig = New System.Windows.Forms.ComboBox
        Me.ckCh1Stat = New System.Windows.Forms.CheckBox
        Me.btnCh1Mtrig = New System.Windows.Forms.Button
        Me.lbChCh1 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape61 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape62 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape63 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.lbTrainCh1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ckCh2BiPulse = New System.Windows.Forms.CheckBox
        Me.gbCh2 = New System.Windows.Forms.GroupBox
        Me.rbCh2Sinc = New System.Windows.Forms.RadioButton
        Me.rbCh2Sdec = New System.Windows.Forms.RadioButton
        Me.lbCh2Step = New System.Windows.Forms.Label
        Me.lbCh2Init = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbTrainCh2 = New System.Windows.Forms.Label
        Me.Ch2O8 = New System.Windows.Forms.CheckBox
        Me.Ch2O7 = New System.Windows.Forms.CheckBox
        Me.Ch2O6 = New System.Windows.Forms.CheckBox
        Me.Ch2O5 = New System.Windows.Forms.CheckBox
        Me.Ch2O4 = New System.Windows.Forms.CheckBox
        Me.Ch2O3 = New System.Windows.Forms.CheckBox
        Me.Ch2O2 = New System.Windows.Forms.CheckBox
        Me.Ch2O1 = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ckCh2SquareAll = New System.Windows.Forms.CheckBox
        Me.ckCh2SquarePW = New System.Windows.Forms.CheckBox
        Me.imgCh2Status = New System.Windows.Forms.PictureBox
        Me.cbVUnitsCh2 = New System.Windows.Forms.ComboBox
        Me.CbCh2Gate = New System.Windows.Forms.ComboBox
        Me.NumCh2PI = New System.Windows.Forms.NumericUpDown
        Me.NumCh2ScC = New System.Windows.Forms.NumericUpDown
        Me.NumCh2ScS = New System.Windows.Forms.NumericUpDown
        Me.NumCh2PP = New System.Windows.Forms.NumericUpDown
        Me.NumCh2PW = New System.Windows.Forms.NumericUpDown
        Me.NumCh2PD = New System.Windows.Forms.NumericUpDown
        Me.NumCh2TP = New System.Windows.Forms.NumericUpDown
        Me.NumCh2TW = New System.Windows.Forms.NumericUpDown
        Me.NumCh2TD = New System.Windows.Forms.NumericUpDown
        Me.CbCh2Sync = New System.Windows.Forms.ComboBox
        Me.NumCh2AO = New System.Windows.Forms.NumericUpDown
        Me.NumCh2AN = New System.Windows.Forms.NumericUpDown
        Me.NumCh2AC = New System.Windows.Forms.NumericUpDown
        Me.NumCh2AP = New System.Windows.Forms.NumericUpDown
        Me.NumCh2AS = New System.Windows.Forms.NumericUpDown
        Me.NumCh2TrNum = New System.Windows.Forms.NumericUpDown
        Me.CbCh2Wave = New System.Windows.Forms.ComboBox
        Me.CbCh2Trig = New System.Windows.Forms.ComboBox
        Me.ckCh2Stat = New System.Windows.Forms.CheckBox
        Me.btnCh2Mtrig = New System.Windows.Forms.Button
        Me.lbChCh2 = New System.Windows.Forms.Label
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape60 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape59 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape58 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape79 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape78 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape77 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape76 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape75 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape74 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape73 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ckCh3BiPulse = New System.Windows.Forms.CheckBox
        Me.gbCh3 = New System.Windows.Forms.GroupBox
        Me.rbCh3Sinc = New System.Windows.Forms.RadioButton
        Me.rbCh3Sdec = New System.Windows.Forms.RadioButton
        Me.lbCh3Step = New System.Windows.Forms.Label
        Me.lbCh3Init = New System.Windows.Forms.Label
        Me.Ch3O8 = New System.Windows.Forms.CheckBox
        Me.Ch3O7 = New System.Windows.Forms.CheckBox
        Me.Ch3O6 = New System.Windows.Forms.CheckBox
        Me.Ch3O5 = New System.Windows.Forms.CheckBox
        Me.Ch3O4 = New System.Windows.Forms.CheckBox
        Me.Ch3O3 = New System.Windows.Forms.CheckBox
        Me.Ch3O2 = New System.Windows.Forms.CheckBox
        Me.Ch3O1 = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lbTrainCh3 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.ckCh3SquareAll = New System.Windows.Forms.CheckBox
        Me.ckCh3SquarePW = New System.Windows.Forms.CheckBox
        Me.imgCh3Status = New System.Windows.Forms.PictureBox
        Me.cbVUnitsCh3 = New System.Windows.Forms.ComboBox
        Me.CbCh3Gate = New System.Windows.Forms.ComboBox
        Me.NumCh3PI = New System.Windows.Forms.NumericUpDown
        Me.NumCh3ScC = New System.Windows.Forms.NumericUpDown
        Me.NumCh3ScS = New System.Windows.Forms.NumericUpDown
        Me.NumCh3PP = New System.Windows.Forms.NumericUpDown
        Me.NumCh3PW = New System.Windows.Forms.NumericUpDown
        Me.NumCh3PD = New System.Windows.Forms.NumericUpDown
        Me.NumCh3TP = New System.Windows.Forms.NumericUpDown
        Me.NumCh3TW = New System.Windows.Forms.NumericUpDown
        Me.NumCh3TD = New System.Windows.Forms.NumericUpDown
        Me.CbCh3Sync = New System.Windows.Forms.ComboBox
        Me.NumCh3AO = New System.Windows.Forms.NumericUpDown
        Me.NumCh3AN = New System.Windows.Forms.NumericUpDown
        Me.NumCh3AC = New System.Windows.Forms.NumericUpDown
        Me.NumCh3AP = New System.Windows.Forms.NumericUpDown
        Me.NumCh3AS = New System.Windows.Forms.NumericUpDown
        Me.NumCh3TrNum = New System.Windows.Forms.NumericUpDown
        Me.CbCh3Wave = New System.Windows.Forms.ComboBox
        Me.CbCh3Trig = New System.Windows.Forms.ComboBox
        Me.ckCh3Stat = New System.Windows.Forms.CheckBox
        Me.btnCh3Mtrig = New System.Windows.Forms.Button
        Me.lbChCh3 = New System.Windows.Forms.Label
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape66 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape65 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape64 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ckCh4BiPulse = New System.Windows.Forms.CheckBox
        Me.gbCh4 = New System.Windows.Forms.GroupBox
        Me.rbCh4Sinc = New System.Windows.Forms.RadioButton
        Me.rbCh4Sdec = New System.Windows.Forms.RadioButton
        Me.lbCh4Step = New System.Windows.Forms.Label
        Me.lbCh4Init = New System.Windows.Forms.Label
        Me.Ch4O4 = New System.Windows.Forms.CheckBox
        Me.Ch4O3 = New System.Windows.Forms.CheckBox
        Me.Ch4O2 = New System.Windows.Forms.CheckBox
        Me.Ch4O1 = New System.Windows.Forms.CheckBox
        Me.Ch4O8 = New System.Windows.Forms.CheckBox
        Me.Ch4O7 = New System.Windows.Forms.CheckBox
        Me.Ch4O6 = New System.Windows.Forms.CheckBox
        Me.Ch4O5 = New System.Windows.Forms.CheckBox
        Me.lbTrainCh4 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.ckCh4SquareAll = New System.Windows.Forms.CheckBox
        Me.ckCh4SquarePW = New System.Windows.Forms.CheckBox
        Me.imgCh4Status = New System.Windows.Forms.PictureBox
        Me.cbVUnitsCh4 = New System.Windows.Forms.ComboBox
        Me.CbCh4Gate = New System.Windows.Forms.ComboBox
        Me.NumCh4PI = New System.Windows.Forms.NumericUpDown
        Me.NumCh4ScC = New System.Windows.Forms.NumericUpDown
        Me.NumCh4ScS = New System.Windows.Forms.NumericUpDown
        Me.NumCh4PP = New System.Windows.Forms.NumericUpDown
        Me.NumCh4PW = New System.Windows.Forms.NumericUpDown
        Me.NumCh4PD = New System.Windows.Forms.NumericUpDown
        Me.NumCh4TP = New System.Windows.Forms.NumericUpDown
        Me.NumCh4TW = New System.Windows.Forms.NumericUpDown
        Me.NumCh4TD = New System.Windows.Forms.NumericUpDown
        Me.CbCh4Sync = New System.Windows.Forms.ComboBox
        Me.NumCh4AO = New System.Windows.Forms.NumericUpDown
        Me.NumCh4AN = New System.Windows.Forms.NumericUpDown
        Me.NumCh4AC = New System.Windows.Forms.NumericUpDown
        Me.NumCh4AP = New System.Windows.Forms.NumericUpDown
        Me.NumCh4AS = New System.Windows.Forms.NumericUpDown
        Me.NumCh4TrNum = New System.Windows.Forms.NumericUpDown
        Me.CbCh4Wave = New System.Windows.Forms.ComboBox
        Me.CbCh4Trig = New System.Windows.Forms.ComboBox
        Me.ckCh4Stat = New System.Windows.Forms.CheckBox
        Me.btnCh4Mtrig = New System.Windows.Forms.Button
        Me.lbChCh4 = New System.Windows.Forms.Label
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape69 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape68 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape67 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape25 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape24 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape23 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape18 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ckCh5BiPulse = New System.Windows.Forms.CheckBox
        Me.gbCh5 = New System.Windows.Forms.GroupBox
        Me.rbCh5Sinc = New System.Windows.Forms.RadioButton
        Me.rbCh5Sdec = New System.Windows.Forms.RadioButton
        Me.lbCh5Step = New System.Windows.Forms.Label
        Me.lbCh5Init = New System.Windows.Forms.Label
        Me.Ch5O4 = New System.Windows.Forms.CheckBox
        Me.Ch5O3 = New System.Windows.Forms.CheckBox
        Me.Ch5O2 = New System.Windows.Forms.CheckBox
        Me.Ch5O1 = New System.Windows.Forms.CheckBox
        Me.Ch5O8 = New System.Windows.Forms.CheckBox
        Me.Ch5O7 = New System.Windows.Forms.CheckBox
        Me.Ch5O6 = New System.Windows.Forms.CheckBox
        Me.Ch5O5 = New System.Windows.Forms.CheckBox
        Me.lbTrainCh5 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.ckCh5SquareAll = New System.Windows.Forms.CheckBox
        Me.ckCh5SquarePW = New System.Windows.Forms.CheckBox
        Me.imgCh5Status = New System.Windows.Forms.PictureBox
        Me.cbVUnitsCh5 = New System.Windows.Forms.ComboBox
        Me.CbCh5Gate = New System.Windows.Forms.ComboBox
        Me.NumCh5PI = New System.Windows.Forms.NumericUpDown
        Me.NumCh5ScC = New System.Windows.Forms.NumericUpDown
        Me.NumCh5ScS = New System.Windows.Forms.NumericUpDown
        Me.NumCh5PP = New System.Windows.Forms.NumericUpDown
        Me.NumCh5PW = New System.Windows.Forms.NumericUpDown
        Me.NumCh5PD = New System.Windows.Forms.NumericUpDown
        Me.NumCh5TP = New System.Windows.Forms.NumericUpDown
        Me.NumCh5TW = New System.Windows.Forms.NumericUpDown
        Me.NumCh5TD = New System.Windows.Forms.NumericUpDown
        Me.CbCh5Sync = New System.Windows.Forms.ComboBox
        Me.NumCh5AO = New System.Windows.Forms.NumericUpDown
        Me.NumCh5AN = New System.Windows.Forms.NumericUpDown
        Me.NumCh5AC = New System.Windows.Forms.NumericUpDown
        Me.NumCh5AP = New System.Windows.Forms.NumericUpDown
        Me.NumCh5AS = New System.Windows.Forms.NumericUpDown
        Me.NumCh5TrNum = New System.Windows.Forms.NumericUpDown
        Me.CbCh5Wave = New System.Windows.Forms.ComboBox
        Me.CbCh5Trig = New System.Windows.Forms.ComboBox
        Me.ckCh5Stat = New System.Windows.Forms.CheckBox
        Me.btnCh5Mtrig = New System.Windows.Forms.Button
        Me.lbChCh5 = New System.Windows.Forms.Label
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape72 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape71 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape70 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape33 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape32 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape31 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape30 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape29 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape28 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape27 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape26 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.ckCh6BiPulse = New System.Windows.Forms.CheckBox
        Me.gbCh6 = New System.Windows.Forms.GroupBox
        Me.rbCh6Sinc = New System.Windows.Forms.RadioButton
        Me.rbCh6Sdec = New System.Windows.Forms.RadioButton
        Me.lbCh6Step = New System.Windows.Forms.Label
        Me.lbCh6Init = New System.Windows.Forms.Label
        Me.Ch6O8 = New System.Windows.Forms.CheckBox
        Me.Ch6O7 = New System.Windows.Forms.CheckBox
        Me.Ch6O6 = New System.Windows.Forms.CheckBox
        Me.Ch6O5 = New System.Windows.Forms.CheckBox
        Me.Ch6O4 = New System.Windows.Forms.CheckBox
        Me.Ch6O3 = New System.Windows.Forms.CheckBox
        Me.Ch6O2 = New System.Windows.Forms.CheckBox
        Me.Ch6O1 = New System.Windows.Forms.CheckBox
        Me.lbTrainCh6 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.ckCh6SquareAll = New System.Windows.Forms.CheckBox
        Me.ckCh6SquarePW = New System.Windows.Forms.CheckBox
        Me.imgCh6Status = New System.Windows.Forms.PictureBox
        Me.cbVUnitsCh6 = New System.Windows.Forms.ComboBox
        Me.CbCh6Gate = New System.Windows.Forms.ComboBox
        Me.NumCh6PI = New System.Windows.Forms.NumericUpDown
        Me.NumCh6ScC = New System.Windows.Forms.NumericUpDown
        Me.NumCh6ScS = New System.Windows.Forms.NumericUpDown
        Me.NumCh6PP = New System.Windows.Forms.NumericUpDown
        Me.NumCh6PW = New System.Windows.Forms.NumericUpDown
        Me.NumCh6PD = New System.Windows.Forms.NumericUpDown
        Me.NumCh6TP = New System.Windows.Forms.NumericUpDown
        Me.NumCh6TW = New System.Windows.Forms.NumericUpDown
        Me.NumCh6TD = New System.Windows.Forms.NumericUpDown
        Me.CbCh6Sync = New System.Windows.Forms.ComboBox
        Me.NumCh6AO = New System.Windows.Forms.NumericUpDown
        Me.NumCh6AN = New System.Windows.Forms.NumericUpDown
        Me.NumCh6AC = New System.Windows.Forms.NumericUpDown
        Me.NumCh6AP = New System.Windows.Forms.NumericUpDown
        Me.NumCh6AS = New System.Windows.Forms.NumericUpDown
        Me.NumCh6TrNum = New System.Windows.Forms.NumericUpDown
        Me.CbCh6Wave = New System.Windows.Forms.ComboBox
        Me.CbCh6Trig = New System.Windows.Forms.ComboBox
        Me.ckCh6Stat = New System.Windows.Forms.CheckBox
        Me.btnCh6Mtrig = New System.Windows.Forms.Button
        Me.lbChCh6 = New System.Windows.Forms.Label
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape82 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape81 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape80 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape41 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape40 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape39 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape38 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape37 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape36 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape35 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape34 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.ckCh7BiPulse = New System.Windows.Forms.CheckBox
        Me.gbCh7 = New System.Windows.Forms.GroupBox
        Me.rbCh7Sinc = New System.Windows.Forms.RadioButton
        Me.rbCh7Sdec = New System.Windows.Forms.RadioButton
        Me.lbCh7Step = New System.Windows.Forms.Label
        Me.lbCh7Init = New System.Windows.Forms.Label
        Me.Ch7O8 = New System.Windows.Forms.CheckBox
        Me.Ch7O7 = New System.Windows.Forms.CheckBox
        Me.Ch7O6 = New System.Windows.Forms.CheckBox
        Me.Ch7O5 = New System.Windows.Forms.CheckBox
        Me.Ch7O4 = New System.Windows.Forms.CheckBox
        Me.Ch7O3 = New System.Windows.Forms.CheckBox
        Me.Ch7O2 = New System.Windows.Forms.CheckBox
        Me.Ch7O1 = New System.Windows.Forms.CheckBox
        Me.lbTrainCh7 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.ckCh7SquareAll = New System.Windows.Forms.CheckBox
        Me.ckCh7SquarePW = New System.Windows.Forms.CheckBox
        Me.imgCh7Status = New System.Windows.Forms.PictureBox
        Me.cbVUnitsCh7 = New System.Windows.Forms.ComboBox
        Me.CbCh7Gate = New System.Windows.Forms.ComboBox
        Me.NumCh7PI = New System.Windows.Forms.NumericUpDown
        Me.NumCh7ScC = New System.Windows.Forms.NumericUpDown
        Me.NumCh7ScS = New System.Windows.Forms.NumericUpDown
        Me.NumCh7PP = New System.Windows.Forms.NumericUpDown
        Me.NumCh7PW = New System.Windows.Forms.NumericUpDown
        Me.NumCh7PD = New System.Windows.Forms.NumericUpDown
        Me.NumCh7TP = New System.Windows.Forms.NumericUpDown
        Me.NumCh7TW = New System.Windows.Forms.NumericUpDown
        Me.NumCh7TD = New System.Windows.Forms.NumericUpDown
        Me.CbCh7Sync = New System.Windows.Forms.ComboBox
        Me.NumCh7AO = New System.Windows.Forms.NumericUpDown
        Me.NumCh7AN = New System.Windows.Forms.NumericUpDown
        Me.NumCh7AC = New System.Windows.Forms.NumericUpDown
        Me.NumCh7AP = New System.Windows.Forms.NumericUpDown
        Me.NumCh7AS = New System.Windows.Forms.NumericUpDown
        Me.NumCh7TrNum = New System.Windows.Forms.NumericUpDown
        Me.CbCh7Wave = New System.Windows.Forms.ComboBox
        Me.CbCh7Trig = New System.Windows.Forms.ComboBox
        Me.ckCh7Stat = New System.Windows.Forms.CheckBox
        Me.btnCh7Mtrig = New System.Windows.Forms.Button
        Me.lbChCh7 = New System.Windows.Forms.Label
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape85 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape84 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape83 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape49 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape48 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape47 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape46 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape45 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape44 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape43 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape42 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.ckCh8BiPulse = New System.Windows.Forms.CheckBox
        Me.gbCh8 = New System.Windows.Forms.GroupBox
        Me.rbCh8Sinc = New System.Windows.Forms.RadioButton
        Me.rbCh8Sdec = New System.Windows.Forms.RadioButton
        Me.lbCh8Step = New System.Windows.Forms.Label
        Me.lbCh8Init = New System.Windows.Forms.Label
        Me.Ch8O8 = New System.Windows.Forms.CheckBox
        Me.Ch8O7 = New System.Windows.Forms.CheckBox
        Me.Ch8O6 = New System.Windows.Forms.CheckBox
        Me.Ch8O5 = New System.Windows.Forms.CheckBox
        Me.Ch8O4 = New System.Windows.Forms.CheckBox
        Me.Ch8O3 = New System.Windows.Forms.CheckBox
        Me.Ch8O2 = New System.Windows.Forms.CheckBox
        Me.Ch8O1 = New System.Windows.Forms.CheckBox
        Me.lbTrainCh8 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.ckCh8SquareAll = New System.Windows.Forms.CheckBox
        Me.ckCh8SquarePW = New System.Windows.Forms.CheckBox
        Me.imgCh8Status = New System.Windows.Forms.PictureBox
        Me.cbVUnitsCh8 = New System.Windows.Forms.ComboBox
        Me.CbCh8Gate = New System.Windows.Forms.ComboBox
        Me.NumCh8PI = New System.Windows.Forms.NumericUpDown
        Me.NumCh8ScC = New System.Windows.Forms.NumericUpDown
        Me.NumCh8ScS = New System.Windows.Forms.NumericUpDown
        Me.NumCh8PP = New System.Windows.Forms.NumericUpDown
        Me.NumCh8PW = New System.Windows.Forms.NumericUpDown
        Me.NumCh8PD = New System.Windows.Forms.NumericUpDown
        Me.NumCh8TP = New System.Windows.Forms.NumericUpDown
        Me.NumCh8TW = New System.Windows.Forms.NumericUpDown
        Me.NumCh8TD = New System.Windows.Forms.NumericUpDown
        Me.CbCh8Sync = New System.Windows.Forms.ComboBox
        Me.NumCh8AO = New System.Windows.Forms.NumericUpDown
        Me.NumCh8AN = New System.Windows.Forms.NumericUpDown
        Me.NumCh8AC = New System.Windows.Forms.NumericUpDown
        Me.NumCh8AP = New System.Windows.Forms.NumericUpDown
        Me.NumCh8AS = New System.Windows.Forms.NumericUpDown
        Me.NumCh8TrNum = New System.Windows.Forms.NumericUpDown
        Me.CbCh8Wave = New System.Windows.Forms.ComboBox
        Me.CbCh8Trig = New System.Windows.Forms.ComboBox
        Me.ckCh8Stat = New System.Windows.Forms.CheckBox
        Me.btnCh8Mtrig = New System.Windows.Forms.Button
        Me.lbChCh8 = New System.Windows.Forms.Label
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape88 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape87 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape86 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape57 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape56 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape55 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape54 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape53 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape52 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape51 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape50 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbANCh1 = New System.Windows.Forms.Label
        Me.lbAPCh1 = New System.Windows.Forms.Label
        Me.lbASCh1 = New System.Windows.Forms.Label
        Me.lbStepCh1 = New System.Windows.Forms.Label
        Me.lbInitCh1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbTNCh1 = New System.Windows.Forms.Label
        Me.lbTPCh1 = New System.Windows.Forms.Label
        Me.lbTWCh1 = New System.Windows.Forms.Label
        Me.lbTDCh1 = New System.Windows.Forms.Label
        Me.lbWaveCh1 = New System.Windows.Forms.Label
        Me.lbTrigCh1 = New System.Windows.Forms.Label
        Me.lbSyncCh1 = New System.Windows.Forms.Label
        Me.lbGateCh1 = New System.Windows.Forms.Label
        Me.PanelLblR = New System.Windows.Forms.Panel
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.CntxtMnuCopyPaste.SuspendLayout()
        Me.gbCh1.SuspendLayout()
        CType(Me.imgCh1Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1PI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.NumCh1ScC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1ScS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1PP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1PD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1TP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1TW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1AO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuVoltScale.SuspendLayout()
        CType(Me.NumCh1AN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1AS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh1TrNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.gbCh2.SuspendLayout()
        CType(Me.imgCh2Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2PI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2ScC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2ScS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2PP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2PD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2TP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2TW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2AO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2AN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2AS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh2TrNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.gbCh3.SuspendLayout()
        CType(Me.imgCh3Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3PI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3ScC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3ScS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3PP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3PD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3TP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3TW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3AO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3AN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3AS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh3TrNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.gbCh4.SuspendLayout()
        CType(Me.imgCh4Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4PI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4ScC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4ScS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4PP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4PD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4TP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4TW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4AO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4AN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4AS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh4TrNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.gbCh5.SuspendLayout()
        CType(Me.imgCh5Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5PI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5ScC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5ScS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5PP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5PD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5TP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5TW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5AO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5AN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5AS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh5TrNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.gbCh6.SuspendLayout()
        CType(Me.imgCh6Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6PI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6ScC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6ScS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6PP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6PD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6TP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6TW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6AO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6AN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6AS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh6TrNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.gbCh7.SuspendLayout()
        CType(Me.imgCh7Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7PI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7ScC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7ScS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7PP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7PD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7TP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7TW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7AO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7AN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7AS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh7TrNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.gbCh8.SuspendLayout()
        CType(Me.imgCh8Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8PI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8ScC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8ScS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8PP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8PD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8TP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8TW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8TD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8AO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8AN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8AS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCh8TrNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.PanelLblR.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.ContextMenuStrip = Me.CntxtMnuCopyPaste
        Me.Panel1.Controls.Add(Me.ckCh1BiPulse)
        Me.Panel1.Controls.Add(Me.gbCh1)
        Me.Panel1.Controls.Add(Me.lbCh1Step)
        Me.Panel1.Controls.Add(Me.lbCh1Init)
        Me.Panel1.Controls.Add(Me.lbTrainCh1)
        Me.Panel1.Controls.Add(Me.Ch1O8)
        Me.Panel1.Controls.Add(Me.Ch1O7)
        Me.Panel1.Controls.Add(Me.Ch1O6)
        Me.Panel1.Controls.Add(Me.Ch1O5)
        Me.Panel1.Controls.Add(Me.Ch1O4)
        Me.Panel1.Controls.Add(Me.Ch1O3)
        Me.Panel1.Controls.Add(Me.Ch1O2)
        Me.Panel1.Controls.Add(Me.Ch1O1)
        Me.Panel1.Controls.Add(Me.ckCh1SquareAll)
        Me.Panel1.Controls.Add(Me.ckCh1SquarePW)
        Me.Panel1.Controls.Add(Me.imgCh1Status)
        Me.Panel1.Controls.Add(Me.cbVUnitsCh1)
        Me.Panel1.Controls.Add(Me.CbCh1Gate)
        Me.Panel1.Controls.Add(Me.NumCh1PI)
        Me.Panel1.Controls.Add(Me.NumCh1ScC)
        Me.Panel1.Controls.Add(Me.NumCh1ScS)
        Me.Panel1.Controls.Add(Me.NumCh1PP)
        Me.Panel1.Controls.Add(Me.NumCh1PW)
        Me.Panel1.Controls.Add(Me.NumCh1PD)
        Me.Panel1.Controls.Add(Me.NumCh1TP)
        Me.Panel1.Controls.Add(Me.NumCh1TW)
        Me.Panel1.Controls.Add(Me.NumCh1TD)
        Me.Panel1.Controls.Add(Me.CbCh1Sync)
        Me.Panel1.Controls.Add(Me.NumCh1AO)
        Me.Panel1.Controls.Add(Me.NumCh1AN)
        Me.Panel1.Controls.Add(Me.NumCh1AC)
        Me.Panel1.Controls.Add(Me.NumCh1AP)
        Me.Panel1.Controls.Add(Me.NumCh1AS)
        Me.Panel1.Controls.Add(Me.NumCh1TrNum)
        Me.Panel1.Controls.Add(Me.CbCh1Wave)
        Me.Panel1.Controls.Add(Me.CbCh1Trig)
        Me.Panel1.Controls.Add(Me.ckCh1Stat)
        Me.Panel1.Controls.Add(Me.btnCh1Mtrig)
        Me.Panel1.Controls.Add(Me.lbChCh1)
        Me.Panel1.Controls.Add(Me.ShapeContainer1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'CntxtMnuCopyPaste
        '
        Me.CntxtMnuCopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyChannel, Me.PasteChannel, Me.PasteAll})
        Me.CntxtMnuCopyPaste.Name = "CntxtMnuCopyPaste"
        resources.ApplyResources(Me.CntxtMnuCopyPaste, "CntxtMnuCopyPaste")
        '
        'CopyChannel
        '
        Me.CopyChannel.Name = "CopyChannel"
        resources.ApplyResources(Me.CopyChannel, "CopyChannel")
        '
        'PasteChannel
        '
        Me.PasteChannel.Enabled = False
        Me.PasteChannel.Name = "PasteChannel"
        resources.ApplyResources(Me.PasteChannel, "PasteChannel")
        '
        'PasteAll
        '
        Me.PasteAll.Enabled = False
        Me.PasteAll.Name = "PasteAll"
        resources.ApplyResources(Me.PasteAll, "PasteAll")
        '
        'ckCh1BiPulse
        '
        resources.ApplyResources(Me.ckCh1BiPulse, "ckCh1BiPulse")
        Me.ckCh1BiPulse.Name = "ckCh1BiPulse"
        Me.ckCh1BiPulse.Tag = "8"
        Me.ckCh1BiPulse.UseVisualStyleBackColor = True
        '
        'gbCh1
        '
        Me.gbCh1.Controls.Add(Me.rbCh1Sinc)
        Me.gbCh1.Controls.Add(Me.rbCh1Sdec)
        resources.ApplyResources(Me.gbCh1, "gbCh1")
        Me.gbCh1.Name = "gbCh1"
        Me.gbCh1.TabStop = False
        '
        'rbCh1Sinc
        '
        resources.ApplyResources(Me.rbCh1Sinc, "rbCh1Sinc")
        Me.rbCh1Sinc.Name = "rbCh1Sinc"
        Me.rbCh1Sinc.TabStop = True
        Me.rbCh1Sinc.Tag = "48"
        Me.rbCh1Sinc.UseVisualStyleBackColor = True
        '
        'rbCh1Sdec
        '
        resources.ApplyResources(Me.rbCh1Sdec, "rbCh1Sdec")
        Me.rbCh1Sdec.Name = "rbCh1Sdec"
        Me.rbCh1Sdec.TabStop = True
        Me.rbCh1Sdec.Tag = "48"
        Me.rbCh1Sdec.UseVisualStyleBackColor = True
        '
        'lbCh1Step
        '
        resources.ApplyResources(Me.lbCh1Step, "lbCh1Step")
        Me.lbCh1Step.Name = "lbCh1Step"
        '
        'lbCh1Init
        '
        resources.ApplyResources(Me.lbCh1Init, "lbCh1Init")
        Me.lbCh1Init.Name = "lbCh1Init"
        '
        'Ch1O8
        '
        resources.ApplyResources(Me.Ch1O8, "Ch1O8")
        Me.Ch1O8.Name = "Ch1O8"
        Me.Ch1O8.UseVisualStyleBackColor = True
        '
        'Ch1O7
        '
        resources.ApplyResources(Me.Ch1O7, "Ch1O7")
        Me.Ch1O7.Name = "Ch1O7"
        Me.Ch1O7.UseVisualStyleBackColor = True
        '
        'Ch1O6
        '
        resources.ApplyResources(Me.Ch1O6, "Ch1O6")
        Me.Ch1O6.Name = "Ch1O6"
        Me.Ch1O6.UseVisualStyleBackColor = True
        '
        'Ch1O5
        '
        resources.ApplyResources(Me.Ch1O5, "Ch1O5")
        Me.Ch1O5.Name = "Ch1O5"
        Me.Ch1O5.UseVisualStyleBackColor = True
        '
        'Ch1O4
        '
        resources.ApplyResources(Me.Ch1O4, "Ch1O4")
        Me.Ch1O4.Name = "Ch1O4"
        Me.Ch1O4.UseVisualStyleBackColor = True
        '
        'Ch1O3
        '
        resources.ApplyResources(Me.Ch1O3, "Ch1O3")
        Me.Ch1O3.Name = "Ch1O3"
        Me.Ch1O3.UseVisualStyleBackColor = True
        '
        'Ch1O2
        '
        resources.ApplyResources(Me.Ch1O2, "Ch1O2")
        Me.Ch1O2.Name = "Ch1O2"
        Me.Ch1O2.UseVisualStyleBackColor = True
        '
        'Ch1O1
        '
        resources.ApplyResources(Me.Ch1O1, "Ch1O1")
        Me.Ch1O1.Name = "Ch1O1"
        Me.Ch1O1.UseVisualStyleBackColor = True
        '
        'ckCh1SquareAll
        '
        resources.ApplyResources(Me.ckCh1SquareAll, "ckCh1SquareAll")
        Me.ckCh1SquareAll.Name = "ckCh1SquareAll"
        Me.ckCh1SquareAll.Tag = "140"
        Me.ckCh1SquareAll.UseVisualStyleBackColor = True
        '
        'ckCh1SquarePW
        '
        resources.ApplyResources(Me.ckCh1SquarePW, "ckCh1SquarePW")
        Me.ckCh1SquarePW.Name = "ckCh1SquarePW"
        Me.ckCh1SquarePW.Tag = "140"
        Me.ckCh1SquarePW.UseVisualStyleBackColor = True
        '
        'imgCh1Status
        '
        Me.imgCh1Status.Image = My.Resources.Resources.warning_30
        resources.ApplyResources(Me.imgCh1Status, "imgCh1Status")
        Me.imgCh1Status.Name = "imgCh1Status"
        Me.imgCh1Status.TabStop = False
        '
        'cbVUnitsCh1
        '
        Me.cbVUnitsCh1.FormattingEnabled = True
        Me.cbVUnitsCh1.Items.AddRange(New Object() {resources.GetString("cbVUnitsCh1.Items"), resources.GetString("cbVUnitsCh1.Items1")})
        resources.ApplyResources(Me.cbVUnitsCh1, "cbVUnitsCh1")
        Me.cbVUnitsCh1.Name = "cbVUnitsCh1"
        '
        'CbCh1Gate
        '
        Me.CbCh1Gate.FormattingEnabled = True
        Me.CbCh1Gate.Items.AddRange(New Object() {resources.GetString("CbCh1Gate.Items"), resources.GetString("CbCh1Gate.Items1"), resources.GetString("CbCh1Gate.Items2"), resources.GetString("CbCh1Gate.Items3")})
        resources.ApplyResources(Me.CbCh1Gate, "CbCh1Gate")
        Me.CbCh1Gate.Name = "CbCh1Gate"
        Me.CbCh1Gate.Tag = "64"
        '
        'NumCh1PI
        '
        Me.NumCh1PI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh1PI.DecimalPlaces = 6
        Me.NumCh1PI.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh1PI, "NumCh1PI")
        Me.NumCh1PI.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh1PI.Name = "NumCh1PI"
        Me.NumCh1PI.Tag = "148"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Inc1ToolStripMenuItem, Me.Inc10ToolStripMenuItem, Me.Inc100ToolStripMenuItem, Me.Inc1000ToolStripMenuItem, Me.Inc10000ToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'Inc1ToolStripMenuItem
        '
        Me.Inc1ToolStripMenuItem.Name = "Inc1ToolStripMenuItem"
        resources.ApplyResources(Me.Inc1ToolStripMenuItem, "Inc1ToolStripMenuItem")
        '
        'Inc10ToolStripMenuItem
        '
        Me.Inc10ToolStripMenuItem.Name = "Inc10ToolStripMenuItem"
        resources.ApplyResources(Me.Inc10ToolStripMenuItem, "Inc10ToolStripMenuItem")
        '
        'Inc100ToolStripMenuItem
        '
        Me.Inc100ToolStripMenuItem.Name = "Inc100ToolStripMenuItem"
        resources.ApplyResources(Me.Inc100ToolStripMenuItem, "Inc100ToolStripMenuItem")
        '
        'Inc1000ToolStripMenuItem
        '
        Me.Inc1000ToolStripMenuItem.Name = "Inc1000ToolStripMenuItem"
        resources.ApplyResources(Me.Inc1000ToolStripMenuItem, "Inc1000ToolStripMenuItem")
        '
        'Inc10000ToolStripMenuItem
        '
        Me.Inc10000ToolStripMenuItem.Name = "Inc10000ToolStripMenuItem"
        resources.ApplyResources(Me.Inc10000ToolStripMenuItem, "Inc10000ToolStripMenuItem")
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        resources.ApplyResources(Me.CopyToolStripMenuItem, "CopyToolStripMenuItem")
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        resources.ApplyResources(Me.PasteToolStripMenuItem, "PasteToolStripMenuItem")
        '
        'NumCh1ScC
        '
        Me.NumCh1ScC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh1ScC.DecimalPlaces = 6
        Me.NumCh1ScC.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh1ScC, "NumCh1ScC")
        Me.NumCh1ScC.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh1ScC.Name = "NumCh1ScC"
        Me.NumCh1ScC.Tag = "164"
        '
        'NumCh1ScS
        '
        Me.NumCh1ScS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh1ScS.DecimalPlaces = 6
        Me.NumCh1ScS.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh1ScS, "NumCh1ScS")
        Me.NumCh1ScS.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh1ScS.Name = "NumCh1ScS"
        Me.NumCh1ScS.Tag = "156"
        '
        'NumCh1PP
        '
        Me.NumCh1PP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh1PP.DecimalPlaces = 6
        Me.NumCh1PP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh1PP, "NumCh1PP")
        Me.NumCh1PP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh1PP.Name = "NumCh1PP"
        Me.NumCh1PP.Tag = "140"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanel))
        '
        'NumCh1PW
        '
        resources.ApplyResources(Me.NumCh1PW, "NumCh1PW")
        Me.NumCh1PW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh1PW.Name = "NumCh1PW"
        Me.NumCh1PW.Tag = "132"
        '
        'NumCh1PD
        '
        Me.NumCh1PD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh1PD.DecimalPlaces = 6
        Me.NumCh1PD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh1PD, "NumCh1PD")
        Me.NumCh1PD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh1PD.Name = "NumCh1PD"
        Me.NumCh1PD.Tag = "124"
        '
        'NumCh1TP
        '
        Me.NumCh1TP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh1TP.DecimalPlaces = 6
        Me.NumCh1TP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh1TP, "NumCh1TP")
        Me.NumCh1TP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh1TP.Name = "NumCh1TP"
        Me.NumCh1TP.Tag = "116"
        '
        'NumCh1TW
        '
        Me.NumCh1TW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh1TW.DecimalPlaces = 6
        Me.NumCh1TW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh1TW, "NumCh1TW")
        Me.NumCh1TW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh1TW.Name = "NumCh1TW"
        Me.NumCh1TW.Tag = "108"
        '
        'NumCh1TD
        '
        Me.NumCh1TD.ContextMenuStrip = Me.ContextMenuStrip1
        resources.ApplyResources(Me.NumCh1TD, "NumCh1TD")
        Me.NumCh1TD.Maximum = New Decimal(New Integer() {-1943132160, 209, 0, 0})
        Me.NumCh1TD.Name = "NumCh1TD"
        Me.NumCh1TD.Tag = "100"
        '
        'CbCh1Sync
        '
        Me.CbCh1Sync.FormattingEnabled = True
        Me.CbCh1Sync.Items.AddRange(New Object() {resources.GetString("CbCh1Sync.Items"), resources.GetString("CbCh1Sync.Items1")})
        resources.ApplyResources(Me.CbCh1Sync, "CbCh1Sync")
        Me.CbCh1Sync.Name = "CbCh1Sync"
        Me.CbCh1Sync.Tag = "80"
        '
        'NumCh1AO
        '
        Me.NumCh1AO.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh1AO.DecimalPlaces = 3
        resources.ApplyResources(Me.NumCh1AO, "NumCh1AO")
        Me.NumCh1AO.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NumCh1AO.Maximum = New Decimal(New Integer() {5000, 0, 0, 196608})
        Me.NumCh1AO.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147287040})
        Me.NumCh1AO.Name = "NumCh1AO"
        Me.NumCh1AO.Tag = "0"
        '
        'ContextMenuVoltScale
        '
        Me.ContextMenuVoltScale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncmVToolStripMenuItem, Me.Inc10mVToolStripMenuItem, Me.Inc100mVToolStripMenuItem, Me.Inc1VToolStripMenuItem})
        Me.ContextMenuVoltScale.Name = "ContextMenuVoltScale"
        resources.ApplyResources(Me.ContextMenuVoltScale, "ContextMenuVoltScale")
        '
        'IncmVToolStripMenuItem
        '
        Me.IncmVToolStripMenuItem.Name = "IncmVToolStripMenuItem"
        resources.ApplyResources(Me.IncmVToolStripMenuItem, "IncmVToolStripMenuItem")
        '
        'Inc10mVToolStripMenuItem
        '
        Me.Inc10mVToolStripMenuItem.Name = "Inc10mVToolStripMenuItem"
        resources.ApplyResources(Me.Inc10mVToolStripMenuItem, "Inc10mVToolStripMenuItem")
        '
        'Inc100mVToolStripMenuItem
        '
        Me.Inc100mVToolStripMenuItem.Name = "Inc100mVToolStripMenuItem"
        resources.ApplyResources(Me.Inc100mVToolStripMenuItem, "Inc100mVToolStripMenuItem")
        '
        'Inc1VToolStripMenuItem
        '
        Me.Inc1VToolStripMenuItem.Name = "Inc1VToolStripMenuItem"
        resources.ApplyResources(Me.Inc1VToolStripMenuItem, "Inc1VToolStripMenuItem")
        '
        'NumCh1AN
        '
        Me.NumCh1AN.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh1AN.DecimalPlaces = 3
        Me.NumCh1AN.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh1AN, "NumCh1AN")
        Me.NumCh1AN.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh1AN.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh1AN.Name = "NumCh1AN"
        Me.NumCh1AN.Tag = "16"
        '
        'NumCh1AC
        '
        Me.NumCh1AC.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh1AC.DecimalPlaces = 3
        Me.NumCh1AC.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh1AC, "NumCh1AC")
        Me.NumCh1AC.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh1AC.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh1AC.Name = "NumCh1AC"
        Me.NumCh1AC.Tag = "24"
        '
        'NumCh1AP
        '
        Me.NumCh1AP.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh1AP.DecimalPlaces = 3
        Me.NumCh1AP.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh1AP, "NumCh1AP")
        Me.NumCh1AP.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh1AP.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh1AP.Name = "NumCh1AP"
        Me.NumCh1AP.Tag = "8"
        '
        'NumCh1AS
        '
        Me.NumCh1AS.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh1AS.DecimalPlaces = 3
        Me.NumCh1AS.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh1AS, "NumCh1AS")
        Me.NumCh1AS.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh1AS.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh1AS.Name = "NumCh1AS"
        Me.NumCh1AS.Tag = "32"
        '
        'NumCh1TrNum
        '
        resources.ApplyResources(Me.NumCh1TrNum, "NumCh1TrNum")
        Me.NumCh1TrNum.Name = "NumCh1TrNum"
        Me.NumCh1TrNum.Tag = "16"
        '
        'CbCh1Wave
        '
        Me.CbCh1Wave.FormattingEnabled = True
        Me.CbCh1Wave.Items.AddRange(New Object() {resources.GetString("CbCh1Wave.Items"), resources.GetString("CbCh1Wave.Items1"), resources.GetString("CbCh1Wave.Items2"), resources.GetString("CbCh1Wave.Items3")})
        resources.ApplyResources(Me.CbCh1Wave, "CbCh1Wave")
        Me.CbCh1Wave.Name = "CbCh1Wave"
        Me.CbCh1Wave.Tag = "32"
        '
        'CbCh1Trig
        '
        Me.CbCh1Trig.FormattingEnabled = True
        Me.CbCh1Trig.Items.AddRange(New Object() {resources.GetString("CbCh1Trig.Items"), resources.GetString("CbCh1Trig.Items1"), resources.GetString("CbCh1Trig.Items2"), resources.GetString("CbCh1Trig.Items3"), resources.GetString("CbCh1Trig.Items4"), resources.GetString("CbCh1Trig.Items5"), resources.GetString("CbCh1Trig.Items6"), resources.GetString("CbCh1Trig.Items7"), resources.GetString("CbCh1Trig.Items8"), resources.GetString("CbCh1Trig.Items9"), resources.GetString("CbCh1Trig.Items10"), resources.GetString("CbCh1Trig.Items11"), resources.GetString("CbCh1Trig.Items12"), resources.GetString("CbCh1Trig.Items13"), resources.GetString("CbCh1Trig.Items14"), resources.GetString("CbCh1Trig.Items15"), resources.GetString("CbCh1Trig.Items16"), resources.GetString("CbCh1Trig.Items17"), resources.GetString("CbCh1Trig.Items18"), resources.GetString("CbCh1Trig.Items19"), resources.GetString("CbCh1Trig.Items20"), resources.GetString("CbCh1Trig.Items21"), resources.GetString("CbCh1Trig.Items22"), resources.GetString("CbCh1Trig.Items23"), resources.GetString("CbCh1Trig.Items24"), resources.GetString("CbCh1Trig.Items25")})
        resources.ApplyResources(Me.CbCh1Trig, "CbCh1Trig")
        Me.CbCh1Trig.Name = "CbCh1Trig"
        Me.CbCh1Trig.Tag = "8"
        '
        'ckCh1Stat
        '
        resources.ApplyResources(Me.ckCh1Stat, "ckCh1Stat")
        Me.ckCh1Stat.FlatAppearance.BorderSize = 0
        Me.ckCh1Stat.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
        Me.ckCh1Stat.Image = My.Resources.Resources.play_green_30
        Me.ckCh1Stat.Name = "ckCh1Stat"
        Me.ckCh1Stat.Tag = "0"
        Me.ckCh1Stat.UseVisualStyleBackColor = False
        '
        'btnCh1Mtrig
        '
        Me.btnCh1Mtrig.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCh1Mtrig, "btnCh1Mtrig")
        Me.btnCh1Mtrig.Image = My.Resources.Resources.go2_30
        Me.btnCh1Mtrig.Name = "btnCh1Mtrig"
        Me.btnCh1Mtrig.Tag = "8"
        Me.btnCh1Mtrig.UseVisualStyleBackColor = True
        '
        'lbChCh1
        '
        Me.lbChCh1.ContextMenuStrip = Me.CntxtMnuCopyPaste
        resources.ApplyResources(Me.lbChCh1, "lbChCh1")
        Me.lbChCh1.Image = My.Resources.Resources.offCh1
        Me.lbChCh1.Name = "lbChCh1"
        '
        'ShapeContainer1
        '
        resources.ApplyResources(Me.ShapeContainer1, "ShapeContainer1")
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape61, Me.LineShape62, Me.LineShape63, Me.LineShape9, Me.LineShape8, Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape61
        '
        Me.LineShape61.Name = "LineShape61"
        resources.ApplyResources(Me.LineShape61, "LineShape61")
        '
        'LineShape62
        '
        Me.LineShape62.Name = "LineShape62"
        resources.ApplyResources(Me.LineShape62, "LineShape62")
        '
        'LineShape63
        '
        Me.LineShape63.Name = "LineShape63"
        resources.ApplyResources(Me.LineShape63, "LineShape63")
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        resources.ApplyResources(Me.LineShape9, "LineShape9")
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        resources.ApplyResources(Me.LineShape8, "LineShape8")
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        resources.ApplyResources(Me.LineShape6, "LineShape6")
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        resources.ApplyResources(Me.LineShape5, "LineShape5")
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        resources.ApplyResources(Me.LineShape4, "LineShape4")
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        resources.ApplyResources(Me.LineShape3, "LineShape3")
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        resources.ApplyResources(Me.LineShape2, "LineShape2")
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        resources.ApplyResources(Me.LineShape1, "LineShape1")
        '
        'lbTrainCh1
        '
        resources.ApplyResources(Me.lbTrainCh1, "lbTrainCh1")
        Me.lbTrainCh1.Name = "lbTrainCh1"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.ContextMenuStrip = Me.CntxtMnuCopyPaste
        Me.Panel2.Controls.Add(Me.ckCh2BiPulse)
        Me.Panel2.Controls.Add(Me.gbCh2)
        Me.Panel2.Controls.Add(Me.lbCh2Step)
        Me.Panel2.Controls.Add(Me.lbCh2Init)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.lbTrainCh2)
        Me.Panel2.Controls.Add(Me.Ch2O8)
        Me.Panel2.Controls.Add(Me.Ch2O7)
        Me.Panel2.Controls.Add(Me.Ch2O6)
        Me.Panel2.Controls.Add(Me.Ch2O5)
        Me.Panel2.Controls.Add(Me.Ch2O4)
        Me.Panel2.Controls.Add(Me.Ch2O3)
        Me.Panel2.Controls.Add(Me.Ch2O2)
        Me.Panel2.Controls.Add(Me.Ch2O1)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.ckCh2SquareAll)
        Me.Panel2.Controls.Add(Me.ckCh2SquarePW)
        Me.Panel2.Controls.Add(Me.imgCh2Status)
        Me.Panel2.Controls.Add(Me.cbVUnitsCh2)
        Me.Panel2.Controls.Add(Me.CbCh2Gate)
        Me.Panel2.Controls.Add(Me.NumCh2PI)
        Me.Panel2.Controls.Add(Me.NumCh2ScC)
        Me.Panel2.Controls.Add(Me.NumCh2ScS)
        Me.Panel2.Controls.Add(Me.NumCh2PP)
        Me.Panel2.Controls.Add(Me.NumCh2PW)
        Me.Panel2.Controls.Add(Me.NumCh2PD)
        Me.Panel2.Controls.Add(Me.NumCh2TP)
        Me.Panel2.Controls.Add(Me.NumCh2TW)
        Me.Panel2.Controls.Add(Me.NumCh2TD)
        Me.Panel2.Controls.Add(Me.CbCh2Sync)
        Me.Panel2.Controls.Add(Me.NumCh2AO)
        Me.Panel2.Controls.Add(Me.NumCh2AN)
        Me.Panel2.Controls.Add(Me.NumCh2AC)
        Me.Panel2.Controls.Add(Me.NumCh2AP)
        Me.Panel2.Controls.Add(Me.NumCh2AS)
        Me.Panel2.Controls.Add(Me.NumCh2TrNum)
        Me.Panel2.Controls.Add(Me.CbCh2Wave)
        Me.Panel2.Controls.Add(Me.CbCh2Trig)
        Me.Panel2.Controls.Add(Me.ckCh2Stat)
        Me.Panel2.Controls.Add(Me.btnCh2Mtrig)
        Me.Panel2.Controls.Add(Me.lbChCh2)
        Me.Panel2.Controls.Add(Me.ShapeContainer2)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'ckCh2BiPulse
        '
        resources.ApplyResources(Me.ckCh2BiPulse, "ckCh2BiPulse")
        Me.ckCh2BiPulse.Name = "ckCh2BiPulse"
        Me.ckCh2BiPulse.Tag = "9"
        Me.ckCh2BiPulse.UseVisualStyleBackColor = True
        '
        'gbCh2
        '
        Me.gbCh2.Controls.Add(Me.rbCh2Sinc)
        Me.gbCh2.Controls.Add(Me.rbCh2Sdec)
        resources.ApplyResources(Me.gbCh2, "gbCh2")
        Me.gbCh2.Name = "gbCh2"
        Me.gbCh2.TabStop = False
        '
        'rbCh2Sinc
        '
        resources.ApplyResources(Me.rbCh2Sinc, "rbCh2Sinc")
        Me.rbCh2Sinc.Name = "rbCh2Sinc"
        Me.rbCh2Sinc.TabStop = True
        Me.rbCh2Sinc.Tag = "49"
        Me.rbCh2Sinc.UseVisualStyleBackColor = True
        '
        'rbCh2Sdec
        '
        resources.ApplyResources(Me.rbCh2Sdec, "rbCh2Sdec")
        Me.rbCh2Sdec.Name = "rbCh2Sdec"
        Me.rbCh2Sdec.TabStop = True
        Me.rbCh2Sdec.Tag = "49"
        Me.rbCh2Sdec.UseVisualStyleBackColor = True
        '
        'lbCh2Step
        '
        resources.ApplyResources(Me.lbCh2Step, "lbCh2Step")
        Me.lbCh2Step.Name = "lbCh2Step"
        '
        'lbCh2Init
        '
        resources.ApplyResources(Me.lbCh2Init, "lbCh2Init")
        Me.lbCh2Init.Name = "lbCh2Init"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'lbTrainCh2
        '
        resources.ApplyResources(Me.lbTrainCh2, "lbTrainCh2")
        Me.lbTrainCh2.Name = "lbTrainCh2"
        '
        'Ch2O8
        '
        resources.ApplyResources(Me.Ch2O8, "Ch2O8")
        Me.Ch2O8.Name = "Ch2O8"
        Me.Ch2O8.UseVisualStyleBackColor = True
        '
        'Ch2O7
        '
        resources.ApplyResources(Me.Ch2O7, "Ch2O7")
        Me.Ch2O7.Name = "Ch2O7"
        Me.Ch2O7.UseVisualStyleBackColor = True
        '
        'Ch2O6
        '
        resources.ApplyResources(Me.Ch2O6, "Ch2O6")
        Me.Ch2O6.Name = "Ch2O6"
        Me.Ch2O6.UseVisualStyleBackColor = True
        '
        'Ch2O5
        '
        resources.ApplyResources(Me.Ch2O5, "Ch2O5")
        Me.Ch2O5.Name = "Ch2O5"
        Me.Ch2O5.UseVisualStyleBackColor = True
        '
        'Ch2O4
        '
        resources.ApplyResources(Me.Ch2O4, "Ch2O4")
        Me.Ch2O4.Name = "Ch2O4"
        Me.Ch2O4.UseVisualStyleBackColor = True
        '
        'Ch2O3
        '
        resources.ApplyResources(Me.Ch2O3, "Ch2O3")
        Me.Ch2O3.Name = "Ch2O3"
        Me.Ch2O3.UseVisualStyleBackColor = True
        '
        'Ch2O2
        '
        resources.ApplyResources(Me.Ch2O2, "Ch2O2")
        Me.Ch2O2.Name = "Ch2O2"
        Me.Ch2O2.UseVisualStyleBackColor = True
        '
        'Ch2O1
        '
        resources.ApplyResources(Me.Ch2O1, "Ch2O1")
        Me.Ch2O1.Name = "Ch2O1"
        Me.Ch2O1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'ckCh2SquareAll
        '
        resources.ApplyResources(Me.ckCh2SquareAll, "ckCh2SquareAll")
        Me.ckCh2SquareAll.Name = "ckCh2SquareAll"
        Me.ckCh2SquareAll.Tag = "141"
        Me.ckCh2SquareAll.UseVisualStyleBackColor = True
        '
        'ckCh2SquarePW
        '
        resources.ApplyResources(Me.ckCh2SquarePW, "ckCh2SquarePW")
        Me.ckCh2SquarePW.Name = "ckCh2SquarePW"
        Me.ckCh2SquarePW.Tag = "141"
        Me.ckCh2SquarePW.UseVisualStyleBackColor = True
        '
        'imgCh2Status
        '
        Me.imgCh2Status.Image = My.Resources.Resources.warning_30
        resources.ApplyResources(Me.imgCh2Status, "imgCh2Status")
        Me.imgCh2Status.Name = "imgCh2Status"
        Me.imgCh2Status.TabStop = False
        '
        'cbVUnitsCh2
        '
        Me.cbVUnitsCh2.FormattingEnabled = True
        Me.cbVUnitsCh2.Items.AddRange(New Object() {resources.GetString("cbVUnitsCh2.Items"), resources.GetString("cbVUnitsCh2.Items1")})
        resources.ApplyResources(Me.cbVUnitsCh2, "cbVUnitsCh2")
        Me.cbVUnitsCh2.Name = "cbVUnitsCh2"
        '
        'CbCh2Gate
        '
        Me.CbCh2Gate.FormattingEnabled = True
        Me.CbCh2Gate.Items.AddRange(New Object() {resources.GetString("CbCh2Gate.Items"), resources.GetString("CbCh2Gate.Items1"), resources.GetString("CbCh2Gate.Items2"), resources.GetString("CbCh2Gate.Items3")})
        resources.ApplyResources(Me.CbCh2Gate, "CbCh2Gate")
        Me.CbCh2Gate.Name = "CbCh2Gate"
        Me.CbCh2Gate.Tag = "65"
        '
        'NumCh2PI
        '
        Me.NumCh2PI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2PI.DecimalPlaces = 6
        Me.NumCh2PI.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2PI, "NumCh2PI")
        Me.NumCh2PI.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2PI.Name = "NumCh2PI"
        Me.NumCh2PI.Tag = "149"
        '
        'NumCh2ScC
        '
        Me.NumCh2ScC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2ScC.DecimalPlaces = 6
        Me.NumCh2ScC.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2ScC, "NumCh2ScC")
        Me.NumCh2ScC.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2ScC.Name = "NumCh2ScC"
        Me.NumCh2ScC.Tag = "165"
        '
        'NumCh2ScS
        '
        Me.NumCh2ScS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2ScS.DecimalPlaces = 6
        Me.NumCh2ScS.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2ScS, "NumCh2ScS")
        Me.NumCh2ScS.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2ScS.Name = "NumCh2ScS"
        Me.NumCh2ScS.Tag = "157"
        '
        'NumCh2PP
        '
        Me.NumCh2PP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2PP.DecimalPlaces = 6
        Me.NumCh2PP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2PP, "NumCh2PP")
        Me.NumCh2PP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2PP.Name = "NumCh2PP"
        Me.NumCh2PP.Tag = "141"
        '
        'NumCh2PW
        '
        Me.NumCh2PW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2PW.DecimalPlaces = 6
        Me.NumCh2PW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2PW, "NumCh2PW")
        Me.NumCh2PW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2PW.Name = "NumCh2PW"
        Me.NumCh2PW.Tag = "133"
        '
        'NumCh2PD
        '
        Me.NumCh2PD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2PD.DecimalPlaces = 6
        Me.NumCh2PD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2PD, "NumCh2PD")
        Me.NumCh2PD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2PD.Name = "NumCh2PD"
        Me.NumCh2PD.Tag = "125"
        '
        'NumCh2TP
        '
        Me.NumCh2TP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2TP.DecimalPlaces = 6
        Me.NumCh2TP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2TP, "NumCh2TP")
        Me.NumCh2TP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2TP.Name = "NumCh2TP"
        Me.NumCh2TP.Tag = "117"
        '
        'NumCh2TW
        '
        Me.NumCh2TW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2TW.DecimalPlaces = 6
        Me.NumCh2TW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2TW, "NumCh2TW")
        Me.NumCh2TW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2TW.Name = "NumCh2TW"
        Me.NumCh2TW.Tag = "109"
        '
        'NumCh2TD
        '
        Me.NumCh2TD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh2TD.DecimalPlaces = 6
        Me.NumCh2TD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh2TD, "NumCh2TD")
        Me.NumCh2TD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh2TD.Name = "NumCh2TD"
        Me.NumCh2TD.Tag = "101"
        '
        'CbCh2Sync
        '
        Me.CbCh2Sync.FormattingEnabled = True
        Me.CbCh2Sync.Items.AddRange(New Object() {resources.GetString("CbCh2Sync.Items"), resources.GetString("CbCh2Sync.Items1")})
        resources.ApplyResources(Me.CbCh2Sync, "CbCh2Sync")
        Me.CbCh2Sync.Name = "CbCh2Sync"
        Me.CbCh2Sync.Tag = "81"
        '
        'NumCh2AO
        '
        Me.NumCh2AO.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh2AO.DecimalPlaces = 3
        Me.NumCh2AO.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh2AO, "NumCh2AO")
        Me.NumCh2AO.Maximum = New Decimal(New Integer() {5000, 0, 0, 196608})
        Me.NumCh2AO.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147287040})
        Me.NumCh2AO.Name = "NumCh2AO"
        Me.NumCh2AO.Tag = "1"
        '
        'NumCh2AN
        '
        Me.NumCh2AN.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh2AN.DecimalPlaces = 3
        Me.NumCh2AN.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh2AN, "NumCh2AN")
        Me.NumCh2AN.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh2AN.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh2AN.Name = "NumCh2AN"
        Me.NumCh2AN.Tag = "17"
        '
        'NumCh2AC
        '
        Me.NumCh2AC.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh2AC.DecimalPlaces = 3
        Me.NumCh2AC.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh2AC, "NumCh2AC")
        Me.NumCh2AC.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh2AC.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh2AC.Name = "NumCh2AC"
        Me.NumCh2AC.Tag = "25"
        '
        'NumCh2AP
        '
        Me.NumCh2AP.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh2AP.DecimalPlaces = 3
        Me.NumCh2AP.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh2AP, "NumCh2AP")
        Me.NumCh2AP.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh2AP.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh2AP.Name = "NumCh2AP"
        Me.NumCh2AP.Tag = "9"
        '
        'NumCh2AS
        '
        Me.NumCh2AS.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh2AS.DecimalPlaces = 3
        Me.NumCh2AS.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh2AS, "NumCh2AS")
        Me.NumCh2AS.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh2AS.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh2AS.Name = "NumCh2AS"
        Me.NumCh2AS.Tag = "33"
        '
        'NumCh2TrNum
        '
        resources.ApplyResources(Me.NumCh2TrNum, "NumCh2TrNum")
        Me.NumCh2TrNum.Name = "NumCh2TrNum"
        Me.NumCh2TrNum.Tag = "17"
        '
        'CbCh2Wave
        '
        Me.CbCh2Wave.FormattingEnabled = True
        Me.CbCh2Wave.Items.AddRange(New Object() {resources.GetString("CbCh2Wave.Items"), resources.GetString("CbCh2Wave.Items1"), resources.GetString("CbCh2Wave.Items2"), resources.GetString("CbCh2Wave.Items3")})
        resources.ApplyResources(Me.CbCh2Wave, "CbCh2Wave")
        Me.CbCh2Wave.Name = "CbCh2Wave"
        Me.CbCh2Wave.Tag = "33"
        '
        'CbCh2Trig
        '
        Me.CbCh2Trig.FormattingEnabled = True
        Me.CbCh2Trig.Items.AddRange(New Object() {resources.GetString("CbCh2Trig.Items"), resources.GetString("CbCh2Trig.Items1"), resources.GetString("CbCh2Trig.Items2"), resources.GetString("CbCh2Trig.Items3"), resources.GetString("CbCh2Trig.Items4"), resources.GetString("CbCh2Trig.Items5"), resources.GetString("CbCh2Trig.Items6"), resources.GetString("CbCh2Trig.Items7"), resources.GetString("CbCh2Trig.Items8"), resources.GetString("CbCh2Trig.Items9"), resources.GetString("CbCh2Trig.Items10"), resources.GetString("CbCh2Trig.Items11"), resources.GetString("CbCh2Trig.Items12"), resources.GetString("CbCh2Trig.Items13"), resources.GetString("CbCh2Trig.Items14"), resources.GetString("CbCh2Trig.Items15"), resources.GetString("CbCh2Trig.Items16"), resources.GetString("CbCh2Trig.Items17"), resources.GetString("CbCh2Trig.Items18"), resources.GetString("CbCh2Trig.Items19"), resources.GetString("CbCh2Trig.Items20"), resources.GetString("CbCh2Trig.Items21"), resources.GetString("CbCh2Trig.Items22"), resources.GetString("CbCh2Trig.Items23"), resources.GetString("CbCh2Trig.Items24"), resources.GetString("CbCh2Trig.Items25")})
        resources.ApplyResources(Me.CbCh2Trig, "CbCh2Trig")
        Me.CbCh2Trig.Name = "CbCh2Trig"
        Me.CbCh2Trig.Tag = "9"
        '
        'ckCh2Stat
        '
        resources.ApplyResources(Me.ckCh2Stat, "ckCh2Stat")
        Me.ckCh2Stat.FlatAppearance.BorderSize = 0
        Me.ckCh2Stat.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
        Me.ckCh2Stat.Image = My.Resources.Resources.play_green_30
        Me.ckCh2Stat.Name = "ckCh2Stat"
        Me.ckCh2Stat.Tag = "1"
        Me.ckCh2Stat.UseVisualStyleBackColor = True
        '
        'btnCh2Mtrig
        '
        Me.btnCh2Mtrig.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnCh2Mtrig, "btnCh2Mtrig")
        Me.btnCh2Mtrig.Image = My.Resources.Resources.go2_30
        Me.btnCh2Mtrig.Name = "btnCh2Mtrig"
        Me.btnCh2Mtrig.Tag = "9"
        Me.btnCh2Mtrig.UseVisualStyleBackColor = True
        '
        'lbChCh2
        '
        Me.lbChCh2.ContextMenuStrip = Me.CntxtMnuCopyPaste
        resources.ApplyResources(Me.lbChCh2, "lbChCh2")
        Me.lbChCh2.Image = My.Resources.Resources.offCh2
        Me.lbChCh2.Name = "lbChCh2"
        '
        'ShapeContainer2
        '
        resources.ApplyResources(Me.ShapeContainer2, "ShapeContainer2")
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape60, Me.LineShape59, Me.LineShape58, Me.LineShape79, Me.LineShape78, Me.LineShape77, Me.LineShape76, Me.LineShape75, Me.LineShape74, Me.LineShape73, Me.LineShape7})
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape60
        '
        Me.LineShape60.Name = "LineShape60"
        resources.ApplyResources(Me.LineShape60, "LineShape60")
        '
        'LineShape59
        '
        Me.LineShape59.Name = "LineShape59"
        resources.ApplyResources(Me.LineShape59, "LineShape59")
        '
        'LineShape58
        '
        Me.LineShape58.Name = "LineShape58"
        resources.ApplyResources(Me.LineShape58, "LineShape58")
        '
        'LineShape79
        '
        Me.LineShape79.Name = "LineShape79"
        resources.ApplyResources(Me.LineShape79, "LineShape79")
        '
        'LineShape78
        '
        Me.LineShape78.Name = "LineShape78"
        resources.ApplyResources(Me.LineShape78, "LineShape78")
        '
        'LineShape77
        '
        Me.LineShape77.Name = "LineShape77"
        resources.ApplyResources(Me.LineShape77, "LineShape77")
        '
        'LineShape76
        '
        Me.LineShape76.Name = "LineShape76"
        resources.ApplyResources(Me.LineShape76, "LineShape76")
        '
        'LineShape75
        '
        Me.LineShape75.Name = "LineShape75"
        resources.ApplyResources(Me.LineShape75, "LineShape75")
        '
        'LineShape74
        '
        Me.LineShape74.Name = "LineShape74"
        resources.ApplyResources(Me.LineShape74, "LineShape74")
        '
        'LineShape73
        '
        Me.LineShape73.Name = "LineShape73"
        resources.ApplyResources(Me.LineShape73, "LineShape73")
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        resources.ApplyResources(Me.LineShape7, "LineShape7")
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.ContextMenuStrip = Me.CntxtMnuCopyPaste
        Me.Panel3.Controls.Add(Me.ckCh3BiPulse)
        Me.Panel3.Controls.Add(Me.gbCh3)
        Me.Panel3.Controls.Add(Me.lbCh3Step)
        Me.Panel3.Controls.Add(Me.lbCh3Init)
        Me.Panel3.Controls.Add(Me.Ch3O8)
        Me.Panel3.Controls.Add(Me.Ch3O7)
        Me.Panel3.Controls.Add(Me.Ch3O6)
        Me.Panel3.Controls.Add(Me.Ch3O5)
        Me.Panel3.Controls.Add(Me.Ch3O4)
        Me.Panel3.Controls.Add(Me.Ch3O3)
        Me.Panel3.Controls.Add(Me.Ch3O2)
        Me.Panel3.Controls.Add(Me.Ch3O1)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.lbTrainCh3)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.ckCh3SquareAll)
        Me.Panel3.Controls.Add(Me.ckCh3SquarePW)
        Me.Panel3.Controls.Add(Me.imgCh3Status)
        Me.Panel3.Controls.Add(Me.cbVUnitsCh3)
        Me.Panel3.Controls.Add(Me.CbCh3Gate)
        Me.Panel3.Controls.Add(Me.NumCh3PI)
        Me.Panel3.Controls.Add(Me.NumCh3ScC)
        Me.Panel3.Controls.Add(Me.NumCh3ScS)
        Me.Panel3.Controls.Add(Me.NumCh3PP)
        Me.Panel3.Controls.Add(Me.NumCh3PW)
        Me.Panel3.Controls.Add(Me.NumCh3PD)
        Me.Panel3.Controls.Add(Me.NumCh3TP)
        Me.Panel3.Controls.Add(Me.NumCh3TW)
        Me.Panel3.Controls.Add(Me.NumCh3TD)
        Me.Panel3.Controls.Add(Me.CbCh3Sync)
        Me.Panel3.Controls.Add(Me.NumCh3AO)
        Me.Panel3.Controls.Add(Me.NumCh3AN)
        Me.Panel3.Controls.Add(Me.NumCh3AC)
        Me.Panel3.Controls.Add(Me.NumCh3AP)
        Me.Panel3.Controls.Add(Me.NumCh3AS)
        Me.Panel3.Controls.Add(Me.NumCh3TrNum)
        Me.Panel3.Controls.Add(Me.CbCh3Wave)
        Me.Panel3.Controls.Add(Me.CbCh3Trig)
        Me.Panel3.Controls.Add(Me.ckCh3Stat)
        Me.Panel3.Controls.Add(Me.btnCh3Mtrig)
        Me.Panel3.Controls.Add(Me.lbChCh3)
        Me.Panel3.Controls.Add(Me.ShapeContainer3)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'ckCh3BiPulse
        '
        resources.ApplyResources(Me.ckCh3BiPulse, "ckCh3BiPulse")
        Me.ckCh3BiPulse.Name = "ckCh3BiPulse"
        Me.ckCh3BiPulse.Tag = "10"
        Me.ckCh3BiPulse.UseVisualStyleBackColor = True
        '
        'gbCh3
        '
        Me.gbCh3.Controls.Add(Me.rbCh3Sinc)
        Me.gbCh3.Controls.Add(Me.rbCh3Sdec)
        resources.ApplyResources(Me.gbCh3, "gbCh3")
        Me.gbCh3.Name = "gbCh3"
        Me.gbCh3.TabStop = False
        '
        'rbCh3Sinc
        '
        resources.ApplyResources(Me.rbCh3Sinc, "rbCh3Sinc")
        Me.rbCh3Sinc.Name = "rbCh3Sinc"
        Me.rbCh3Sinc.TabStop = True
        Me.rbCh3Sinc.Tag = "50"
        Me.rbCh3Sinc.UseVisualStyleBackColor = True
        '
        'rbCh3Sdec
        '
        resources.ApplyResources(Me.rbCh3Sdec, "rbCh3Sdec")
        Me.rbCh3Sdec.Name = "rbCh3Sdec"
        Me.rbCh3Sdec.TabStop = True
        Me.rbCh3Sdec.Tag = "50"
        Me.rbCh3Sdec.UseVisualStyleBackColor = True
        '
        'lbCh3Step
        '
        resources.ApplyResources(Me.lbCh3Step, "lbCh3Step")
        Me.lbCh3Step.Name = "lbCh3Step"
        '
        'lbCh3Init
        '
        resources.ApplyResources(Me.lbCh3Init, "lbCh3Init")
        Me.lbCh3Init.Name = "lbCh3Init"
        '
        'Ch3O8
        '
        resources.ApplyResources(Me.Ch3O8, "Ch3O8")
        Me.Ch3O8.Name = "Ch3O8"
        Me.Ch3O8.UseVisualStyleBackColor = True
        '
        'Ch3O7
        '
        resources.ApplyResources(Me.Ch3O7, "Ch3O7")
        Me.Ch3O7.Name = "Ch3O7"
        Me.Ch3O7.UseVisualStyleBackColor = True
        '
        'Ch3O6
        '
        resources.ApplyResources(Me.Ch3O6, "Ch3O6")
        Me.Ch3O6.Name = "Ch3O6"
        Me.Ch3O6.UseVisualStyleBackColor = True
        '
        'Ch3O5
        '
        resources.ApplyResources(Me.Ch3O5, "Ch3O5")
        Me.Ch3O5.Name = "Ch3O5"
        Me.Ch3O5.UseVisualStyleBackColor = True
        '
        'Ch3O4
        '
        resources.ApplyResources(Me.Ch3O4, "Ch3O4")
        Me.Ch3O4.Name = "Ch3O4"
        Me.Ch3O4.UseVisualStyleBackColor = True
        '
        'Ch3O3
        '
        resources.ApplyResources(Me.Ch3O3, "Ch3O3")
        Me.Ch3O3.Name = "Ch3O3"
        Me.Ch3O3.UseVisualStyleBackColor = True
        '
        'Ch3O2
        '
        resources.ApplyResources(Me.Ch3O2, "Ch3O2")
        Me.Ch3O2.Name = "Ch3O2"
        Me.Ch3O2.UseVisualStyleBackColor = True
        '
        'Ch3O1
        '
        resources.ApplyResources(Me.Ch3O1, "Ch3O1")
        Me.Ch3O1.Name = "Ch3O1"
        Me.Ch3O1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'lbTrainCh3
        '
        resources.ApplyResources(Me.lbTrainCh3, "lbTrainCh3")
        Me.lbTrainCh3.Name = "lbTrainCh3"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'ckCh3SquareAll
        '
        resources.ApplyResources(Me.ckCh3SquareAll, "ckCh3SquareAll")
        Me.ckCh3SquareAll.Name = "ckCh3SquareAll"
        Me.ckCh3SquareAll.Tag = "142"
        Me.ckCh3SquareAll.UseVisualStyleBackColor = True
        '
        'ckCh3SquarePW
        '
        resources.ApplyResources(Me.ckCh3SquarePW, "ckCh3SquarePW")
        Me.ckCh3SquarePW.Name = "ckCh3SquarePW"
        Me.ckCh3SquarePW.Tag = "142"
        Me.ckCh3SquarePW.UseVisualStyleBackColor = True
        '
        'imgCh3Status
        '
        Me.imgCh3Status.Image = My.Resources.Resources.warning_30
        resources.ApplyResources(Me.imgCh3Status, "imgCh3Status")
        Me.imgCh3Status.Name = "imgCh3Status"
        Me.imgCh3Status.TabStop = False
        '
        'cbVUnitsCh3
        '
        Me.cbVUnitsCh3.FormattingEnabled = True
        Me.cbVUnitsCh3.Items.AddRange(New Object() {resources.GetString("cbVUnitsCh3.Items"), resources.GetString("cbVUnitsCh3.Items1")})
        resources.ApplyResources(Me.cbVUnitsCh3, "cbVUnitsCh3")
        Me.cbVUnitsCh3.Name = "cbVUnitsCh3"
        '
        'CbCh3Gate
        '
        Me.CbCh3Gate.FormattingEnabled = True
        Me.CbCh3Gate.Items.AddRange(New Object() {resources.GetString("CbCh3Gate.Items"), resources.GetString("CbCh3Gate.Items1"), resources.GetString("CbCh3Gate.Items2"), resources.GetString("CbCh3Gate.Items3")})
        resources.ApplyResources(Me.CbCh3Gate, "CbCh3Gate")
        Me.CbCh3Gate.Name = "CbCh3Gate"
        Me.CbCh3Gate.Tag = "66"
        '
        'NumCh3PI
        '
        Me.NumCh3PI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3PI.DecimalPlaces = 6
        Me.NumCh3PI.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3PI, "NumCh3PI")
        Me.NumCh3PI.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3PI.Name = "NumCh3PI"
        Me.NumCh3PI.Tag = "150"
        '
        'NumCh3ScC
        '
        Me.NumCh3ScC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3ScC.DecimalPlaces = 6
        Me.NumCh3ScC.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3ScC, "NumCh3ScC")
        Me.NumCh3ScC.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3ScC.Name = "NumCh3ScC"
        Me.NumCh3ScC.Tag = "166"
        '
        'NumCh3ScS
        '
        Me.NumCh3ScS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3ScS.DecimalPlaces = 6
        Me.NumCh3ScS.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3ScS, "NumCh3ScS")
        Me.NumCh3ScS.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3ScS.Name = "NumCh3ScS"
        Me.NumCh3ScS.Tag = "158"
        '
        'NumCh3PP
        '
        Me.NumCh3PP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3PP.DecimalPlaces = 6
        Me.NumCh3PP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3PP, "NumCh3PP")
        Me.NumCh3PP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3PP.Name = "NumCh3PP"
        Me.NumCh3PP.Tag = "142"
        '
        'NumCh3PW
        '
        Me.NumCh3PW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3PW.DecimalPlaces = 6
        Me.NumCh3PW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3PW, "NumCh3PW")
        Me.NumCh3PW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3PW.Name = "NumCh3PW"
        Me.NumCh3PW.Tag = "134"
        '
        'NumCh3PD
        '
        Me.NumCh3PD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3PD.DecimalPlaces = 6
        Me.NumCh3PD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3PD, "NumCh3PD")
        Me.NumCh3PD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3PD.Name = "NumCh3PD"
        Me.NumCh3PD.Tag = "126"
        '
        'NumCh3TP
        '
        Me.NumCh3TP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3TP.DecimalPlaces = 6
        Me.NumCh3TP.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3TP, "NumCh3TP")
        Me.NumCh3TP.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3TP.Name = "NumCh3TP"
        Me.NumCh3TP.Tag = "118"
        '
        'NumCh3TW
        '
        Me.NumCh3TW.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3TW.DecimalPlaces = 6
        Me.NumCh3TW.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3TW, "NumCh3TW")
        Me.NumCh3TW.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3TW.Name = "NumCh3TW"
        Me.NumCh3TW.Tag = "110"
        '
        'NumCh3TD
        '
        Me.NumCh3TD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumCh3TD.DecimalPlaces = 6
        Me.NumCh3TD.Increment = New Decimal(New Integer() {1, 0, 0, 393216})
        resources.ApplyResources(Me.NumCh3TD, "NumCh3TD")
        Me.NumCh3TD.Maximum = New Decimal(New Integer() {900000000, 0, 0, 393216})
        Me.NumCh3TD.Name = "NumCh3TD"
        Me.NumCh3TD.Tag = "102"
        '
        'CbCh3Sync
        '
        Me.CbCh3Sync.FormattingEnabled = True
        Me.CbCh3Sync.Items.AddRange(New Object() {resources.GetString("CbCh3Sync.Items"), resources.GetString("CbCh3Sync.Items1")})
        resources.ApplyResources(Me.CbCh3Sync, "CbCh3Sync")
        Me.CbCh3Sync.Name = "CbCh3Sync"
        Me.CbCh3Sync.Tag = "82"
        '
        'NumCh3AO
        '
        Me.NumCh3AO.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh3AO.DecimalPlaces = 3
        Me.NumCh3AO.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh3AO, "NumCh3AO")
        Me.NumCh3AO.Maximum = New Decimal(New Integer() {5000, 0, 0, 196608})
        Me.NumCh3AO.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147287040})
        Me.NumCh3AO.Name = "NumCh3AO"
        Me.NumCh3AO.Tag = "2"
        '
        'NumCh3AN
        '
        Me.NumCh3AN.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh3AN.DecimalPlaces = 3
        Me.NumCh3AN.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh3AN, "NumCh3AN")
        Me.NumCh3AN.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh3AN.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})
        Me.NumCh3AN.Name = "NumCh3AN"
        Me.NumCh3AN.Tag = "18"
        '
        'NumCh3AC
        '
        Me.NumCh3AC.ContextMenuStrip = Me.ContextMenuVoltScale
        Me.NumCh3AC.DecimalPlaces = 3
        Me.NumCh3AC.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        resources.ApplyResources(Me.NumCh3AC, "NumCh3AC")
        Me.NumCh3AC.Maximum = New Decimal(New Integer() {10000, 0, 0, 196608})
        Me.NumCh3AC.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147287040})

    End Sub
End Class
