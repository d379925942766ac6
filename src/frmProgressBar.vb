''' <summary>
''' Raises the shared endLoad flag when the progress window is going away.
''' </summary>
Public Class frmProgressBar

    ''' <summary>
    ''' The flag is set in both closing handlers, so it is raised as early as possible.
    ''' </summary>
    Private Sub frmProgressBar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        endLoad = True
    End Sub

    Private Sub frmProgressBar_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        endLoad = True
    End Sub
End Class
