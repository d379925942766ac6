<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReConnect
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ReConnect = New System.Windows.Forms.GroupBox()
        Me.rbtSendSettings = New System.Windows.Forms.RadioButton()
        Me.rbtGetSettings = New System.Windows.Forms.RadioButton()
        Me.rbtTryConnection = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ReConnect.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(58, 116)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'ReConnect
        '
        Me.ReConnect.Controls.Add(Me.rbtSendSettings)
        Me.ReConnect.Controls.Add(Me.rbtGetSettings)
        Me.ReConnect.Controls.Add(Me.rbtTryConnection)
        Me.ReConnect.Location = New System.Drawing.Point(12, 12)
        Me.ReConnect.Name = "ReConnect"
        Me.ReConnect.Size = New System.Drawing.Size(195, 96)
        Me.ReConnect.TabIndex = 1
        Me.ReConnect.TabStop = False
        '
        'rbtSendSettings
        '
        Me.rbtSendSettings.AutoSize = True
        Me.rbtSendSettings.Location = New System.Drawing.Point(16, 65)
        Me.rbtSendSettings.Name = "rbtSendSettings"
        Me.rbtSendSettings.Size = New System.Drawing.Size(170, 17)
        Me.rbtSendSettings.TabIndex = 2
        Me.rbtSendSettings.TabStop = True
        Me.rbtSendSettings.Text = "Send PC settings to Instrument"
        Me.rbtSendSettings.UseVisualStyleBackColor = True
        '
        'rbtGetSettings
        '
        Me.rbtGetSettings.AutoSize = True
        Me.rbtGetSettings.Location = New System.Drawing.Point(16, 42)
        Me.rbtGetSettings.Name = "rbtGetSettings"
        Me.rbtGetSettings.Size = New System.Drawing.Size(132, 17)
        Me.rbtGetSettings.TabIndex = 1
        Me.rbtGetSettings.TabStop = True
        Me.rbtGetSettings.Text = "Get Instument Settings"
        Me.rbtGetSettings.UseVisualStyleBackColor = True
        '
        'rbtTryConnection
        '
        Me.rbtTryConnection.AutoSize = True
        Me.rbtTryConnection.Location = New System.Drawing.Point(16, 19)
        Me.rbtTryConnection.Name = "rbtTryConnection"
        Me.rbtTryConnection.Size = New System.Drawing.Size(97, 17)
        Me.rbtTryConnection.TabIndex = 0
        Me.rbtTryConnection.TabStop = True
        Me.rbtTryConnection.Text = "Try Connection"
        Me.rbtTryConnection.UseVisualStyleBackColor = True
        '
        'frmReConnect
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(216, 157)
        Me.Controls.Add(Me.ReConnect)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReConnect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reconnect"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ReConnect.ResumeLayout(False)
        Me.ReConnect.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ReConnect As System.Windows.Forms.GroupBox
    Friend WithEvents rbtSendSettings As System.Windows.Forms.RadioButton
    Friend WithEvents rbtGetSettings As System.Windows.Forms.RadioButton
    Friend WithEvents rbtTryConnection As System.Windows.Forms.RadioButton

End Class
