''' <summary>
''' A modal dialog where OK or Cancel sets DialogResult and closes the form, and Channel turns
''' whichever radio button is checked into an integer code.
''' </summary>
Public Class frmCalibrate

    ' 4/28/2010 New.

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult before Close makes ShowDialog return OK rather than Cancel.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ' Return the channel selected in the radio button list.  4/28/2010
    Public ReadOnly Property Channel() As Integer
        Get
            ' If no button is checked this stays 0, the same value as channel 1.
            Dim selected As Integer
            If rbCh1.Checked = True Then selected = 0
            If rbCh2.Checked = True Then selected = 1
            If rbCh3.Checked = True Then selected = 2
            If rbCh4.Checked = True Then selected = 3
            If rbCh5.Checked = True Then selected = 4
            If rbCh6.Checked = True Then selected = 5
            If rbCh7.Checked = True Then selected = 6
            If rbCh8.Checked = True Then selected = 7
            ' The two group options return 10 and 20, outside the 0–7 single-channel range; any
            ' later checked test would override an earlier one.
            If rb1to4.Checked = True Then selected = 10
            If rb5to8.Checked = True Then selected = 20
            Return selected
        End Get
    End Property


End Class
