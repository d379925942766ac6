''' <summary>
''' Shows a looping progress animation: from load, a 200 ms timer steps pbTime through 0 to 100 and
''' back to 0, pulling this form to the front each tick, and closing stops the timer and re-enables
''' frmMain.
''' </summary>
Public Class frmTimePass

    Dim count As Integer

    Private Sub frmTimePass_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stopping first keeps further ticks from moving this form forward while it closes.
        Timer1.Stop()
        frmMain.Enabled = True
    End Sub

    Private Sub frmTimePass_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub frmTimePass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Interval = 200
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' At 100 the next tick wraps to 0, so count stays within 0 to 100; pbTime's range must
        ' allow 100.
        If count > 99 Then
            count = 0
        Else
            count = count + 1
        End If
        BringToFront()
        pbTime.Value = count
    End Sub

End Class
