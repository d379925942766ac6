''' <summary>
''' Dialog for picking an ADC channel and voltage by radio buttons; after OK or Cancel sets
''' DialogResult and closes it, the caller reads Channel and Voltage.
''' </summary>
Public Class frmADCCalibrate

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public ReadOnly Property Channel() As Integer
        Get
            ' Maps rbCh1 to rbCh4 onto 0 to 3; if none is checked, Channel keeps the Integer
            ' default of 0.
            If rbCh1.Checked Then Channel = 0
            If rbCh2.Checked Then Channel = 1
            If rbCh3.Checked Then Channel = 2
            If rbCh4.Checked Then Channel = 3
        End Get
    End Property

    Public ReadOnly Property Voltage() As Integer
        Get
            ' Voltage is also 0 when neither button is checked.
            If rbV0.Checked Then Voltage = 0
            If rbV1.Checked Then Voltage = 10
        End Get
    End Property

End Class
