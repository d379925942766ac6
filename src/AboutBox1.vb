''' <summary>
''' Fills the about box from assembly metadata when it loads and, if an instrument is connected,
''' requests firmware fields and the instrument name before showing them. The checkbox starts from
''' the main form's monitor menu state and then drives the monitor, DAC and ADC menus together, so
''' their state stays as last toggled after the box closes.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If this differs from the designer value, CheckedChanged fires here and reapplies the
        ' same state to all three menus.
        ckMonEnable.Checked = My.Forms.frmMain.MonitorCommsToolStripMenuItem.Enabled
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty Title falls back to the assembly name without extension.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description

        'Now Get the Firmware Description from the instrument
        If CaldaRen.Connected Then
            ' The label lines below read CaldaRen.STRINGData at these same indices, so these
            ' requests must come first.
            comm.GetFirmData(2, 181)
            comm.GetFirmData(2, 182)
            comm.GetFirmData(2, 183)
            comm.GetFirmData(2, 184)
            comm.GetFirmData(2, 189)
            comm.GetFirmData(0, CommandList.Reset)

            ' The four firmware slots are joined with hyphens, so values A, B, C and D show as
            ' "A-B-C-D".
            LabelFirmware.Text = CaldaRen.STRINGData(181).ToString & "-" & CaldaRen.STRINGData(182).ToString & "-" & CaldaRen.STRINGData(183).ToString & "-" & CaldaRen.STRINGData(184).ToString
            LabelInstrumentName.Text = CaldaRen.STRINGData(189)
        Else
            ' With no connection, both instrument labels are blanked instead of keeping their
            ' designer text.
            LabelFirmware.Text = ""
            LabelInstrumentName.Text = ""
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub ckMonEnable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckMonEnable.CheckedChanged
        ' Checking shows and enables all three menus, and unchecking hides and disables them.
        If ckMonEnable.Checked Then
            My.Forms.frmMain.MonitorCommsToolStripMenuItem.Visible = True
            My.Forms.frmMain.MonitorCommsToolStripMenuItem.Enabled = True
            My.Forms.frmMain.mnuDAC.Visible = True
            My.Forms.frmMain.mnuDAC.Enabled = True
            My.Forms.frmMain.mnuADC.Visible = True
            My.Forms.frmMain.mnuADC.Enabled = True
        Else
            My.Forms.frmMain.MonitorCommsToolStripMenuItem.Visible = False
            My.Forms.frmMain.MonitorCommsToolStripMenuItem.Enabled = False
            My.Forms.frmMain.mnuDAC.Visible = False
            My.Forms.frmMain.mnuDAC.Enabled = False
            My.Forms.frmMain.mnuADC.Visible = False
            My.Forms.frmMain.mnuADC.Enabled = False
        End If
    End Sub

End Class
