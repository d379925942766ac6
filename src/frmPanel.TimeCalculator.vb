' Mirrors the changed NumericUpDown onto frmMain's duration fields: it records the box, enables
' fields and sets their limits for its resolution, converts its value to seconds, then splits that
' into days down to microseconds.
Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form

    Private Sub Update_TimeCalc(ByVal sender As Object)
        Dim nm As NumericUpDown = sender
        Dim days As Decimal
        Dim hrs As Decimal
        Dim min As Decimal
        Dim msec As Decimal
        Dim usec As Decimal
        Dim curtime As Decimal

        lastnmbox = nm


        frmMain.numGo.Enabled = True
        frmMain.nuSec.Enabled = True
        frmMain.nmSec.Enabled = True
        frmMain.nSec.Enabled = True
        frmMain.nMin.Enabled = True

        ' Limits are set before the values below because NumericUpDown throws on a Value above its
        ' Maximum; a resolution outside 0 to 3 keeps the previous limits.
        Select Case GetResolution(nm)
            Case 0 '15 min
                frmMain.nDays.Enabled = False
                frmMain.nHours.Enabled = False
                frmMain.nMin.Maximum = 15
            Case 1 '2 hrs
                frmMain.nDays.Enabled = False
                frmMain.nHours.Enabled = True
                frmMain.nHours.Maximum = 2
                frmMain.nMin.Maximum = 60
            Case 2 '1 day
                frmMain.nDays.Enabled = True
                frmMain.nHours.Enabled = True
                frmMain.nDays.Maximum = 1
                frmMain.nHours.Maximum = 24
                frmMain.nMin.Maximum = 60
            Case 3 '10 days
                frmMain.nDays.Enabled = True
                frmMain.nHours.Enabled = True
                frmMain.nDays.Maximum = 10
                frmMain.nHours.Maximum = 24
                frmMain.nMin.Maximum = 60
        End Select

        ' curtime is in seconds: the entered value times its unit's factor.
        curtime = nm.Value * toSec(GetUnits(nm))


        days = curtime / 60 / 60 / 24
        hrs = curtime / 60 / 60
        min = curtime / 60
        msec = (curtime - Math.Floor(curtime)) * 1000
        usec = (msec - Math.Floor(msec)) * 1000

        ' Each field takes the floored remainder of its unit, so 90061.5 s gives 1 day, 1 h, 1
        ' min, 1 s, 500 ms, 0 µs.
        frmMain.nDays.Value = Math.Floor(days)
        frmMain.nHours.Value = Math.Floor(hrs Mod 24)
        frmMain.nMin.Value = Math.Floor(min Mod 60)
        frmMain.nSec.Value = Math.Floor(curtime Mod 60)
        frmMain.nmSec.Value = Math.Floor(msec)
        frmMain.nuSec.Value = Math.Floor(usec)

    End Sub

End Class
