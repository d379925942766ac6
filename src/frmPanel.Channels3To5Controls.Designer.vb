Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    '.........................................................................................
    Friend WithEvents btnCh3Mtrig As System.Windows.Forms.Button
    Friend WithEvents lbChCh3 As System.Windows.Forms.Label
    '.........................................................................................
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The Windows Forms designer keeps these declarations, and hand edits in this region can be
    ''' lost when the form is regenerated. Change these controls through the designer.
    ''' </summary>
    Friend WithEvents CbCh4Gate As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls directly, so renaming one
    ''' can break callers outside this form.
    ''' </summary>
    Friend WithEvents NumCh4PI As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4ScC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4ScS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4PP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4PW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4PD As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4TP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4TW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4TD As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh4Sync As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh4AO As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4AN As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4AC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4AP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4AS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh4TrNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbCh4Wave As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh4Trig As System.Windows.Forms.ComboBox
    Friend WithEvents ckCh4Stat As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Handles clause can only bind to this button because of WithEvents. Assigning a new
    ''' instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnCh4Mtrig As System.Windows.Forms.Button
    Friend WithEvents lbChCh4 As System.Windows.Forms.Label
    '.........................................................................................
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents CbCh5Gate As System.Windows.Forms.ComboBox
    Friend WithEvents NumCh5PI As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5ScC As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5ScS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5PP As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5PW As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumCh5PD As System.Windows.Forms.NumericUpDown
    '-----------------------------------------------------------------------------------------
#End Region
End Class
