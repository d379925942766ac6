<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmADCCalibrate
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbCh4 = New System.Windows.Forms.RadioButton
        Me.rbCh3 = New System.Windows.Forms.RadioButton
        Me.rbCh2 = New System.Windows.Forms.RadioButton
        Me.rbCh1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbV1 = New System.Windows.Forms.RadioButton
        Me.rbV0 = New System.Windows.Forms.RadioButton
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(158, 134)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbCh4)
        Me.GroupBox1.Controls.Add(Me.rbCh3)
        Me.GroupBox1.Controls.Add(Me.rbCh2)
        Me.GroupBox1.Controls.Add(Me.rbCh1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(126, 149)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select the ADC Channel to Calibrate"
        '
        'rbCh4
        '
        Me.rbCh4.AutoSize = True
        Me.rbCh4.Location = New System.Drawing.Point(22, 107)
        Me.rbCh4.Name = "rbCh4"
        Me.rbCh4.Size = New System.Drawing.Size(73, 17)
        Me.rbCh4.TabIndex = 3
        Me.rbCh4.TabStop = True
        Me.rbCh4.Tag = "3"
        Me.rbCh4.Text = "Channel 4"
        Me.rbCh4.UseVisualStyleBackColor = True
        '
        'rbCh3
        '
        Me.rbCh3.AutoSize = True
        Me.rbCh3.Location = New System.Drawing.Point(22, 84)
        Me.rbCh3.Name = "rbCh3"
        Me.rbCh3.Size = New System.Drawing.Size(73, 17)
        Me.rbCh3.TabIndex = 2
        Me.rbCh3.TabStop = True
        Me.rbCh3.Tag = "2"
        Me.rbCh3.Text = "Channel 3"
        Me.rbCh3.UseVisualStyleBackColor = True
        '
        'rbCh2
        '
        Me.rbCh2.AutoSize = True
        Me.rbCh2.Location = New System.Drawing.Point(22, 61)
        Me.rbCh2.Name = "rbCh2"
        Me.rbCh2.Size = New System.Drawing.Size(73, 17)
        Me.rbCh2.TabIndex = 1
        Me.rbCh2.TabStop = True
        Me.rbCh2.Tag = "1"
        Me.rbCh2.Text = "Channel 2"
        Me.rbCh2.UseVisualStyleBackColor = True
        '
        'rbCh1
        '
        Me.rbCh1.AutoSize = True
        Me.rbCh1.Location = New System.Drawing.Point(22, 38)
        Me.rbCh1.Name = "rbCh1"
        Me.rbCh1.Size = New System.Drawing.Size(73, 17)
        Me.rbCh1.TabIndex = 0
        Me.rbCh1.TabStop = True
        Me.rbCh1.Tag = "0"
        Me.rbCh1.Text = "Channel 1"
        Me.rbCh1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbV1)
        Me.GroupBox2.Controls.Add(Me.rbV0)
        Me.GroupBox2.Location = New System.Drawing.Point(160, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(126, 74)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select a Voltage level"
        '
        'rbV1
        '
        Me.rbV1.AutoSize = True
        Me.rbV1.Location = New System.Drawing.Point(22, 42)
        Me.rbV1.Name = "rbV1"
        Me.rbV1.Size = New System.Drawing.Size(47, 17)
        Me.rbV1.TabIndex = 1
        Me.rbV1.TabStop = True
        Me.rbV1.Tag = "1"
        Me.rbV1.Text = "10 V"
        Me.rbV1.UseVisualStyleBackColor = True
        '
        'rbV0
        '
        Me.rbV0.AutoSize = True
        Me.rbV0.Location = New System.Drawing.Point(22, 19)
        Me.rbV0.Name = "rbV0"
        Me.rbV0.Size = New System.Drawing.Size(41, 17)
        Me.rbV0.TabIndex = 0
        Me.rbV0.TabStop = True
        Me.rbV0.Tag = "0"
        Me.rbV0.Text = "0 V"
        Me.rbV0.UseVisualStyleBackColor = True
        '
        'frmADCCalibrate
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(316, 175)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmADCCalibrate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ADC Calibration"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCh4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbV1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbV0 As System.Windows.Forms.RadioButton

End Class
