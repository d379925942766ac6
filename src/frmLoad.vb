''' <summary>
''' Modal dialog that reports OK or Cancel to its caller through DialogResult and, when it loads,
''' fills eight name fields from consecutive entries of CaldaRen.STRINGData.
''' </summary>
Public Class frmLoad

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A caller using ShowDialog reads this value to tell confirmation from cancellation.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Indices 172 to 179 map in order to Name1 through Name8.
        Name1.Text = CaldaRen.STRINGData(172)
        Name2.Text = CaldaRen.STRINGData(173)
        Name3.Text = CaldaRen.STRINGData(174)
        Name4.Text = CaldaRen.STRINGData(175)
        Name5.Text = CaldaRen.STRINGData(176)
        Name6.Text = CaldaRen.STRINGData(177)
        Name7.Text = CaldaRen.STRINGData(178)
        Name8.Text = CaldaRen.STRINGData(179)

    End Sub
End Class
