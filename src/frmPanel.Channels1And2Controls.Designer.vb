Partial Class frmPanel
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CbCh1Gate As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh1PI As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1ScC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1ScS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1PP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1PW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1PD As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1TP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1TW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1TD As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh1Sync As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh1AO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1AN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1AC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1AP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1AS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh1TrNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh1Wave As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh1Trig As System.Windows.Forms.ComboBox
    Friend WithEvents ckCh1Stat As System.Windows.Forms.CheckBox
    Friend WithEvents btnCh1Mtrig As System.Windows.Forms.Button
    Friend WithEvents lbChCh1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CbCh2Gate As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh2PI As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2ScC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2ScS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2PP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2PW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2PD As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2TP As System.Windows.Forms.NumericUpDown
End Class
