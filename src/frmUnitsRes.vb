''' <summary>
''' Units and resolution window: for each channel the time unit the panel shows (0 s, 1 ms, 2 us),
''' the timing resolution (0 to 3, named by the longest time each allows) and the spin-step
''' multiplier (x1 to x1000). A units and multiplier combo's Tag is its channel (0-7), a
''' resolution combo's Tag is its data position (72-79).
''' </summary>
Public Class frmUnitsRes

    ' Raised while LoadForm shows the stored choices, so that showing them stores and sends nothing.
    Private loading As Boolean = False

    Friend Sub LoadForm()
        Dim unitCombos() As ComboBox = {cbUnitsCh1, cbUnitsCh2, cbUnitsCh3, cbUnitsCh4, cbUnitsCh5, cbUnitsCh6, cbUnitsCh7, cbUnitsCh8}
        Dim resolutionCombos() As ComboBox = {CbCh1Res, CbCh2Res, CbCh3Res, CbCh4Res, CbCh5Res, CbCh6Res, CbCh7Res, CbCh8Res}
        Dim multiplierCombos() As ComboBox = {cbMulCh1, cbMulCh2, cbMulCh3, cbMulCh4, cbMulCh5, cbMulCh6, cbMulCh7, cbMulCh8}

        loading = True
        For Ch As Integer = 0 To 7
            unitCombos(Ch).SelectedIndex = ResUnits(Ch)
            multiplierCombos(Ch).SelectedIndex = ResMul(Ch)
            ' The resolution comes from the instrument's TimingResolution row, capped at the last
            ' item as frmPanel.LoadForm caps its combos, and is stored into ResRes as CheckByte
            ' stores it, so that the panel's load scales its times with it.
            resolutionCombos(Ch).SelectedIndex = Math.Min(BYTEData(72 + Ch), 3)
            ResRes(Ch) = resolutionCombos(Ch).SelectedIndex
        Next
        loading = False
    End Sub

    Private Sub cbUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbUnitsCh1.SelectedIndexChanged, cbUnitsCh2.SelectedIndexChanged, cbUnitsCh3.SelectedIndexChanged, cbUnitsCh4.SelectedIndexChanged, cbUnitsCh5.SelectedIndexChanged, cbUnitsCh6.SelectedIndexChanged, cbUnitsCh7.SelectedIndexChanged, cbUnitsCh8.SelectedIndexChanged
        If loading Then Exit Sub
        Dim Ch As Integer = sender.Tag
        ResUnits(Ch) = sender.SelectedIndex
        Units_Changed(Ch)
    End Sub

    Private Sub cbMul_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMulCh1.SelectedIndexChanged, cbMulCh2.SelectedIndexChanged, cbMulCh3.SelectedIndexChanged, cbMulCh4.SelectedIndexChanged, cbMulCh5.SelectedIndexChanged, cbMulCh6.SelectedIndexChanged, cbMulCh7.SelectedIndexChanged, cbMulCh8.SelectedIndexChanged
        If loading Then Exit Sub
        Dim Ch As Integer = sender.Tag
        ResMul(Ch) = sender.SelectedIndex
        Units_Changed(Ch)
    End Sub

    Private Sub CbRes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCh1Res.SelectedIndexChanged, CbCh2Res.SelectedIndexChanged, CbCh3Res.SelectedIndexChanged, CbCh4Res.SelectedIndexChanged, CbCh5Res.SelectedIndexChanged, CbCh6Res.SelectedIndexChanged, CbCh7Res.SelectedIndexChanged, CbCh8Res.SelectedIndexChanged
        If loading Then Exit Sub
        Dim pos As Integer = sender.Tag
        ResRes(pos - 72) = sender.SelectedIndex
        BYTEData(pos) = sender.SelectedIndex
        Sendbyte(pos, BYTEData(pos))
        Units_Changed(pos - 72)
    End Sub

    ''' <summary>
    ''' Has the channel's panel column rescale its times to the stored units, resolution and
    ''' multiplier.
    ''' </summary>
    Private Sub Units_Changed(ByVal Ch As Integer)
        Select Case Ch
            Case 0
                frmPanel.Ch1Units_Changed()
            Case 1
                frmPanel.Ch2Units_Changed()
            Case 2
                frmPanel.Ch3Units_Changed()
            Case 3
                frmPanel.Ch4Units_Changed()
            Case 4
                frmPanel.Ch5Units_Changed()
            Case 5
                frmPanel.Ch6Units_Changed()
            Case 6
                frmPanel.Ch7Units_Changed()
            Case 7
                frmPanel.Ch8Units_Changed()
        End Select
    End Sub

    Private Sub frmUnitsRes_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Visible = False
        frmMain.UnitsAndResolutionToolStripMenuItem.Checked = False
    End Sub
End Class
