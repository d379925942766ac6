''' <summary>
''' Modal dialog that returns OK or Cancel through DialogResult and, on load, fills eight Name
''' controls from STRINGData entries 172 through 179.
''' </summary>
Public Class frmSave

    Inherits System.Windows.Forms.Form

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Set before Close so that a ShowDialog caller can read which button ended the dialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Indices run consecutively, from Name1 at 172 to Name8 at 179.
        Name1.Text = STRINGData(172)
        Name2.Text = STRINGData(173)
        Name3.Text = STRINGData(174)
        Name4.Text = STRINGData(175)
        Name5.Text = STRINGData(176)
        Name6.Text = STRINGData(177)
        Name7.Text = STRINGData(178)
        Name8.Text = STRINGData(179)

    End Sub

End Class
