<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalibrate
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
        Me.rb5to8 = New System.Windows.Forms.RadioButton
        Me.rb1to4 = New System.Windows.Forms.RadioButton
        Me.rbCh8 = New System.Windows.Forms.RadioButton
        Me.rbCh7 = New System.Windows.Forms.RadioButton
        Me.rbCh6 = New System.Windows.Forms.RadioButton
        Me.rbCh5 = New System.Windows.Forms.RadioButton
        Me.rbCh4 = New System.Windows.Forms.RadioButton
        Me.rbCh3 = New System.Windows.Forms.RadioButton
        Me.rbCh2 = New System.Windows.Forms.RadioButton
        Me.rbCh1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(36, 286)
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
        Me.GroupBox1.Controls.Add(Me.rb5to8)
        Me.GroupBox1.Controls.Add(Me.rb1to4)
        Me.GroupBox1.Controls.Add(Me.rbCh8)
        Me.GroupBox1.Controls.Add(Me.rbCh7)
        Me.GroupBox1.Controls.Add(Me.rbCh6)
        Me.GroupBox1.Controls.Add(Me.rbCh5)
        Me.GroupBox1.Controls.Add(Me.rbCh4)
        Me.GroupBox1.Controls.Add(Me.rbCh3)
        Me.GroupBox1.Controls.Add(Me.rbCh2)
        Me.GroupBox1.Controls.Add(Me.rbCh1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(169, 254)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select a Channel to Calibrate"
        '
        'rb5to8
        '
        Me.rb5to8.AutoSize = True
        Me.rb5to8.Location = New System.Drawing.Point(22, 226)
        Me.rb5to8.Name = "rb5to8"
        Me.rb5to8.Size = New System.Drawing.Size(87, 17)
        Me.rb5to8.TabIndex = 9
        Me.rb5to8.TabStop = True
        Me.rb5to8.Tag = "20"
        Me.rb5to8.Text = "Channels 5-8"
        Me.rb5to8.UseVisualStyleBackColor = True
        '
        'rb1to4
        '
        Me.rb1to4.AutoSize = True
        Me.rb1to4.Location = New System.Drawing.Point(22, 203)
        Me.rb1to4.Name = "rb1to4"
        Me.rb1to4.Size = New System.Drawing.Size(87, 17)
        Me.rb1to4.TabIndex = 8
        Me.rb1to4.TabStop = True
        Me.rb1to4.Tag = "10"
        Me.rb1to4.Text = "Channels 1-4"
        Me.rb1to4.UseVisualStyleBackColor = True
        '
        'rbCh8
        '
        Me.rbCh8.AutoSize = True
        Me.rbCh8.Location = New System.Drawing.Point(22, 180)
        Me.rbCh8.Name = "rbCh8"
        Me.rbCh8.Size = New System.Drawing.Size(73, 17)
        Me.rbCh8.TabIndex = 7
        Me.rbCh8.TabStop = True
        Me.rbCh8.Tag = "7"
        Me.rbCh8.Text = "Channel 8"
        Me.rbCh8.UseVisualStyleBackColor = True
        '
        'rbCh7
        '
        Me.rbCh7.AutoSize = True
        Me.rbCh7.Location = New System.Drawing.Point(22, 157)
        Me.rbCh7.Name = "rbCh7"
        Me.rbCh7.Size = New System.Drawing.Size(73, 17)
        Me.rbCh7.TabIndex = 6
        Me.rbCh7.TabStop = True
        Me.rbCh7.Tag = "6"
        Me.rbCh7.Text = "Channel 7"
        Me.rbCh7.UseVisualStyleBackColor = True
        '
        'rbCh6
        '
        Me.rbCh6.AutoSize = True
        Me.rbCh6.Location = New System.Drawing.Point(22, 134)
        Me.rbCh6.Name = "rbCh6"
        Me.rbCh6.Size = New System.Drawing.Size(73, 17)
        Me.rbCh6.TabIndex = 5
        Me.rbCh6.TabStop = True
        Me.rbCh6.Tag = "5"
        Me.rbCh6.Text = "Channel 6"
        Me.rbCh6.UseVisualStyleBackColor = True
        '
        'rbCh5
        '
        Me.rbCh5.AutoSize = True
        Me.rbCh5.Location = New System.Drawing.Point(22, 111)
        Me.rbCh5.Name = "rbCh5"
        Me.rbCh5.Size = New System.Drawing.Size(73, 17)
        Me.rbCh5.TabIndex = 4
        Me.rbCh5.TabStop = True
        Me.rbCh5.Tag = "4"
        Me.rbCh5.Text = "Channel 5"
        Me.rbCh5.UseVisualStyleBackColor = True
        '
        'rbCh4
        '
        Me.rbCh4.AutoSize = True
        Me.rbCh4.Location = New System.Drawing.Point(22, 88)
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
        Me.rbCh3.Location = New System.Drawing.Point(22, 65)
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
        Me.rbCh2.Location = New System.Drawing.Point(22, 42)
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
        Me.rbCh1.Location = New System.Drawing.Point(22, 19)
        Me.rbCh1.Name = "rbCh1"
        Me.rbCh1.Size = New System.Drawing.Size(73, 17)
        Me.rbCh1.TabIndex = 0
        Me.rbCh1.TabStop = True
        Me.rbCh1.Tag = "0"
        Me.rbCh1.Text = "Channel 1"
        Me.rbCh1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-3, 269)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Make sure the DIP switch is set properly."
        '
        'frmCalibrate
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(194, 327)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalibrate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calibrate Channel"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb5to8 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1to4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCh1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
