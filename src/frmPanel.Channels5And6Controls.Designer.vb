Partial Class frmPanel
    Inherits System.Windows.Forms.Form

    Friend WithEvents NumCh5TP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5TW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5TD As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh5Sync As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh5AO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5AN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5AC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5AP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5AS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5TrNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh5Wave As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh5Trig As System.Windows.Forms.ComboBox
    Friend WithEvents ckCh5Stat As System.Windows.Forms.CheckBox
    Friend WithEvents btnCh5Mtrig As System.Windows.Forms.Button
    Friend WithEvents lbChCh5 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents CbCh6Gate As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh6PI As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6ScC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6ScS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6PP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6PW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6PD As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6TP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6TW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6TD As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh6Sync As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh6AO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6AN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6AC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6AP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6AS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh6TrNum As System.Windows.Forms.NumericUpDown
End Class
