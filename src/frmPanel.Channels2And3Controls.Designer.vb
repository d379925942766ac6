Partial Class frmPanel
    Inherits System.Windows.Forms.Form

    Friend WithEvents NumCh2TW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2TD As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh2Sync As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh2AO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2AN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2AC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2AP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2AS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh2TrNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh2Wave As System.Windows.Forms.ComboBox
    Friend WithEvents ckCh2Stat As System.Windows.Forms.CheckBox
    Friend WithEvents btnCh2Mtrig As System.Windows.Forms.Button
    Friend WithEvents lbChCh2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CbCh3Gate As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh3PI As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3ScC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3ScS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3PP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3PW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3PD As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3TP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3TW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3TD As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh3Sync As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh3AO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3AN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3AC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3AP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3AS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh3TrNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh3Wave As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh3Trig As System.Windows.Forms.ComboBox
    Friend WithEvents ckCh3Stat As System.Windows.Forms.CheckBox
End Class
