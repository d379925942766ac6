Partial Class frmPanel
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents NumCh8PD As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8TP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8TW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8TD As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh8Sync As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh8AO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8AN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8AC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8AP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8AS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8TrNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh8Wave As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh8Trig As System.Windows.Forms.ComboBox
    Friend WithEvents ckCh8Stat As System.Windows.Forms.CheckBox
    Friend WithEvents btnCh8Mtrig As System.Windows.Forms.Button
    Friend WithEvents lbChCh8 As System.Windows.Forms.Label
    Friend WithEvents CbCh2Trig As System.Windows.Forms.ComboBox
    Friend WithEvents cbVUnitsCh1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVUnitsCh2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVUnitsCh3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVUnitsCh4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVUnitsCh5 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVUnitsCh6 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVUnitsCh7 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVUnitsCh8 As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inc1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inc10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inc100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inc1000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inc10000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuVoltScale As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents IncmVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inc10mVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inc100mVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inc1VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CntxtMnuCopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgCh1Status As System.Windows.Forms.PictureBox
#End Region
End Class
