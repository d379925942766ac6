Partial Class frmPanel
    Inherits System.Windows.Forms.Form

    Friend WithEvents CbCh6Wave As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh6Trig As System.Windows.Forms.ComboBox
    Friend WithEvents ckCh6Stat As System.Windows.Forms.CheckBox
    Friend WithEvents btnCh6Mtrig As System.Windows.Forms.Button
    Friend WithEvents lbChCh6 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents CbCh7Gate As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh7PI As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7ScC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7ScS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7PP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7PW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7PD As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7TP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7TW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7TD As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh7Sync As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh7AO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7AN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7AC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7AP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7AS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh7TrNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh7Wave As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh7Trig As System.Windows.Forms.ComboBox
    Friend WithEvents ckCh7Stat As System.Windows.Forms.CheckBox
    Friend WithEvents btnCh7Mtrig As System.Windows.Forms.Button
    Friend WithEvents lbChCh7 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents CbCh8Gate As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh8PI As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8ScC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8ScS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8PP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh8PW As System.Windows.Forms.NumericUpDown

End Class
