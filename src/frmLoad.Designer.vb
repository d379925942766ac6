<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoad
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
        Me.rbLoad0 = New System.Windows.Forms.RadioButton
        Me.rbLoad1 = New System.Windows.Forms.RadioButton
        Me.rbLoad2 = New System.Windows.Forms.RadioButton
        Me.rbLoad3 = New System.Windows.Forms.RadioButton
        Me.rbLoad4 = New System.Windows.Forms.RadioButton
        Me.groupbLoad = New System.Windows.Forms.GroupBox
        Me.Name8 = New System.Windows.Forms.TextBox
        Me.Name7 = New System.Windows.Forms.TextBox
        Me.Name6 = New System.Windows.Forms.TextBox
        Me.Name5 = New System.Windows.Forms.TextBox
        Me.Name4 = New System.Windows.Forms.TextBox
        Me.Name3 = New System.Windows.Forms.TextBox
        Me.Name2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Name1 = New System.Windows.Forms.TextBox
        Me.rbLoad8 = New System.Windows.Forms.RadioButton
        Me.rbLoad7 = New System.Windows.Forms.RadioButton
        Me.rbLoad6 = New System.Windows.Forms.RadioButton
        Me.rbLoad5 = New System.Windows.Forms.RadioButton
        Me.TableLayoutPanel1.SuspendLayout()
        Me.groupbLoad.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(156, 276)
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
        'rbLoad0
        '
        Me.rbLoad0.AutoSize = True
        Me.rbLoad0.Location = New System.Drawing.Point(23, 15)
        Me.rbLoad0.Name = "rbLoad0"
        Me.rbLoad0.Size = New System.Drawing.Size(101, 17)
        Me.rbLoad0.TabIndex = 1
        Me.rbLoad0.TabStop = True
        Me.rbLoad0.Text = "Current Program"
        Me.rbLoad0.UseVisualStyleBackColor = True
        '
        'rbLoad1
        '
        Me.rbLoad1.AutoSize = True
        Me.rbLoad1.Location = New System.Drawing.Point(23, 38)
        Me.rbLoad1.Name = "rbLoad1"
        Me.rbLoad1.Size = New System.Drawing.Size(80, 17)
        Me.rbLoad1.TabIndex = 2
        Me.rbLoad1.TabStop = True
        Me.rbLoad1.Text = "Flash Slot 1"
        Me.rbLoad1.UseVisualStyleBackColor = True
        '
        'rbLoad2
        '
        Me.rbLoad2.AutoSize = True
        Me.rbLoad2.Location = New System.Drawing.Point(23, 61)
        Me.rbLoad2.Name = "rbLoad2"
        Me.rbLoad2.Size = New System.Drawing.Size(80, 17)
        Me.rbLoad2.TabIndex = 3
        Me.rbLoad2.TabStop = True
        Me.rbLoad2.Text = "Flash Slot 2"
        Me.rbLoad2.UseVisualStyleBackColor = True
        '
        'rbLoad3
        '
        Me.rbLoad3.AutoSize = True
        Me.rbLoad3.Location = New System.Drawing.Point(23, 84)
        Me.rbLoad3.Name = "rbLoad3"
        Me.rbLoad3.Size = New System.Drawing.Size(80, 17)
        Me.rbLoad3.TabIndex = 4
        Me.rbLoad3.TabStop = True
        Me.rbLoad3.Text = "Flash Slot 3"
        Me.rbLoad3.UseVisualStyleBackColor = True
        '
        'rbLoad4
        '
        Me.rbLoad4.AutoSize = True
        Me.rbLoad4.Location = New System.Drawing.Point(23, 107)
        Me.rbLoad4.Name = "rbLoad4"
        Me.rbLoad4.Size = New System.Drawing.Size(80, 17)
        Me.rbLoad4.TabIndex = 5
        Me.rbLoad4.TabStop = True
        Me.rbLoad4.Text = "Flash Slot 4"
        Me.rbLoad4.UseVisualStyleBackColor = True
        '
        'groupbLoad
        '
        Me.groupbLoad.Controls.Add(Me.Name8)
        Me.groupbLoad.Controls.Add(Me.Name7)
        Me.groupbLoad.Controls.Add(Me.Name6)
        Me.groupbLoad.Controls.Add(Me.Name5)
        Me.groupbLoad.Controls.Add(Me.Name4)
        Me.groupbLoad.Controls.Add(Me.Name3)
        Me.groupbLoad.Controls.Add(Me.Name2)
        Me.groupbLoad.Controls.Add(Me.Label1)
        Me.groupbLoad.Controls.Add(Me.Name1)
        Me.groupbLoad.Controls.Add(Me.rbLoad8)
        Me.groupbLoad.Controls.Add(Me.rbLoad7)
        Me.groupbLoad.Controls.Add(Me.rbLoad6)
        Me.groupbLoad.Controls.Add(Me.rbLoad5)
        Me.groupbLoad.Controls.Add(Me.rbLoad4)
        Me.groupbLoad.Controls.Add(Me.rbLoad3)
        Me.groupbLoad.Controls.Add(Me.rbLoad2)
        Me.groupbLoad.Controls.Add(Me.rbLoad1)
        Me.groupbLoad.Controls.Add(Me.rbLoad0)
        Me.groupbLoad.Location = New System.Drawing.Point(20, 15)
        Me.groupbLoad.Name = "groupbLoad"
        Me.groupbLoad.Size = New System.Drawing.Size(279, 246)
        Me.groupbLoad.TabIndex = 6
        Me.groupbLoad.TabStop = False
        Me.groupbLoad.Text = "Select a Program to Load"
        '
        'Name8
        '
        Me.Name8.Location = New System.Drawing.Point(130, 205)
        Me.Name8.MaxLength = 17
        Me.Name8.Name = "Name8"
        Me.Name8.ReadOnly = True
        Me.Name8.Size = New System.Drawing.Size(114, 20)
        Me.Name8.TabIndex = 43
        '
        'Name7
        '
        Me.Name7.Location = New System.Drawing.Point(130, 182)
        Me.Name7.MaxLength = 17
        Me.Name7.Name = "Name7"
        Me.Name7.ReadOnly = True
        Me.Name7.Size = New System.Drawing.Size(114, 20)
        Me.Name7.TabIndex = 41
        '
        'Name6
        '
        Me.Name6.Location = New System.Drawing.Point(130, 159)
        Me.Name6.MaxLength = 17
        Me.Name6.Name = "Name6"
        Me.Name6.ReadOnly = True
        Me.Name6.Size = New System.Drawing.Size(114, 20)
        Me.Name6.TabIndex = 39
        '
        'Name5
        '
        Me.Name5.Location = New System.Drawing.Point(130, 136)
        Me.Name5.MaxLength = 17
        Me.Name5.Name = "Name5"
        Me.Name5.ReadOnly = True
        Me.Name5.Size = New System.Drawing.Size(114, 20)
        Me.Name5.TabIndex = 37
        '
        'Name4
        '
        Me.Name4.Location = New System.Drawing.Point(130, 113)
        Me.Name4.MaxLength = 17
        Me.Name4.Name = "Name4"
        Me.Name4.ReadOnly = True
        Me.Name4.Size = New System.Drawing.Size(114, 20)
        Me.Name4.TabIndex = 35
        '
        'Name3
        '
        Me.Name3.Location = New System.Drawing.Point(130, 90)
        Me.Name3.MaxLength = 17
        Me.Name3.Name = "Name3"
        Me.Name3.ReadOnly = True
        Me.Name3.Size = New System.Drawing.Size(114, 20)
        Me.Name3.TabIndex = 33
        '
        'Name2
        '
        Me.Name2.Location = New System.Drawing.Point(130, 67)
        Me.Name2.MaxLength = 17
        Me.Name2.Name = "Name2"
        Me.Name2.ReadOnly = True
        Me.Name2.Size = New System.Drawing.Size(114, 20)
        Me.Name2.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(165, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Name"
        '
        'Name1
        '
        Me.Name1.Location = New System.Drawing.Point(130, 44)
        Me.Name1.MaxLength = 17
        Me.Name1.Name = "Name1"
        Me.Name1.ReadOnly = True
        Me.Name1.Size = New System.Drawing.Size(114, 20)
        Me.Name1.TabIndex = 27
        '
        'rbLoad8
        '
        Me.rbLoad8.AutoSize = True
        Me.rbLoad8.Location = New System.Drawing.Point(23, 199)
        Me.rbLoad8.Name = "rbLoad8"
        Me.rbLoad8.Size = New System.Drawing.Size(80, 17)
        Me.rbLoad8.TabIndex = 9
        Me.rbLoad8.TabStop = True
        Me.rbLoad8.Text = "Flash Slot 8"
        Me.rbLoad8.UseVisualStyleBackColor = True
        '
        'rbLoad7
        '
        Me.rbLoad7.AutoSize = True
        Me.rbLoad7.Location = New System.Drawing.Point(23, 176)
        Me.rbLoad7.Name = "rbLoad7"
        Me.rbLoad7.Size = New System.Drawing.Size(80, 17)
        Me.rbLoad7.TabIndex = 8
        Me.rbLoad7.TabStop = True
        Me.rbLoad7.Text = "Flash Slot 7"
        Me.rbLoad7.UseVisualStyleBackColor = True
        '
        'rbLoad6
        '
        Me.rbLoad6.AutoSize = True
        Me.rbLoad6.Location = New System.Drawing.Point(23, 153)
        Me.rbLoad6.Name = "rbLoad6"
        Me.rbLoad6.Size = New System.Drawing.Size(80, 17)
        Me.rbLoad6.TabIndex = 7
        Me.rbLoad6.TabStop = True
        Me.rbLoad6.Text = "Flash Slot 6"
        Me.rbLoad6.UseVisualStyleBackColor = True
        '
        'rbLoad5
        '
        Me.rbLoad5.AutoSize = True
        Me.rbLoad5.Location = New System.Drawing.Point(23, 130)
        Me.rbLoad5.Name = "rbLoad5"
        Me.rbLoad5.Size = New System.Drawing.Size(80, 17)
        Me.rbLoad5.TabIndex = 6
        Me.rbLoad5.TabStop = True
        Me.rbLoad5.Text = "Flash Slot 5"
        Me.rbLoad5.UseVisualStyleBackColor = True
        '
        'frmLoad
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(314, 317)
        Me.Controls.Add(Me.groupbLoad)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoad"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Load from the Instrument"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.groupbLoad.ResumeLayout(False)
        Me.groupbLoad.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents rbLoad0 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoad1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoad2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoad3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoad4 As System.Windows.Forms.RadioButton
    Friend WithEvents groupbLoad As System.Windows.Forms.GroupBox
    Friend WithEvents rbLoad8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoad7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoad6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLoad5 As System.Windows.Forms.RadioButton
    Friend WithEvents Name8 As System.Windows.Forms.TextBox
    Friend WithEvents Name7 As System.Windows.Forms.TextBox
    Friend WithEvents Name6 As System.Windows.Forms.TextBox
    Friend WithEvents Name5 As System.Windows.Forms.TextBox
    Friend WithEvents Name4 As System.Windows.Forms.TextBox
    Friend WithEvents Name3 As System.Windows.Forms.TextBox
    Friend WithEvents Name2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name1 As System.Windows.Forms.TextBox

End Class
