<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnitsRes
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
        Me.lbUnits = New System.Windows.Forms.Label()
        Me.lbRes = New System.Windows.Forms.Label()
        Me.lbMul = New System.Windows.Forms.Label()
        Me.lbCh1 = New System.Windows.Forms.Label()
        Me.lbCh2 = New System.Windows.Forms.Label()
        Me.lbCh3 = New System.Windows.Forms.Label()
        Me.lbCh4 = New System.Windows.Forms.Label()
        Me.lbCh5 = New System.Windows.Forms.Label()
        Me.lbCh6 = New System.Windows.Forms.Label()
        Me.lbCh7 = New System.Windows.Forms.Label()
        Me.lbCh8 = New System.Windows.Forms.Label()
        Me.cbUnitsCh1 = New System.Windows.Forms.ComboBox()
        Me.CbCh1Res = New System.Windows.Forms.ComboBox()
        Me.cbMulCh1 = New System.Windows.Forms.ComboBox()
        Me.cbUnitsCh2 = New System.Windows.Forms.ComboBox()
        Me.CbCh2Res = New System.Windows.Forms.ComboBox()
        Me.cbMulCh2 = New System.Windows.Forms.ComboBox()
        Me.cbUnitsCh3 = New System.Windows.Forms.ComboBox()
        Me.CbCh3Res = New System.Windows.Forms.ComboBox()
        Me.cbMulCh3 = New System.Windows.Forms.ComboBox()
        Me.cbUnitsCh4 = New System.Windows.Forms.ComboBox()
        Me.CbCh4Res = New System.Windows.Forms.ComboBox()
        Me.cbMulCh4 = New System.Windows.Forms.ComboBox()
        Me.cbUnitsCh5 = New System.Windows.Forms.ComboBox()
        Me.CbCh5Res = New System.Windows.Forms.ComboBox()
        Me.cbMulCh5 = New System.Windows.Forms.ComboBox()
        Me.cbUnitsCh6 = New System.Windows.Forms.ComboBox()
        Me.CbCh6Res = New System.Windows.Forms.ComboBox()
        Me.cbMulCh6 = New System.Windows.Forms.ComboBox()
        Me.cbUnitsCh7 = New System.Windows.Forms.ComboBox()
        Me.CbCh7Res = New System.Windows.Forms.ComboBox()
        Me.cbMulCh7 = New System.Windows.Forms.ComboBox()
        Me.cbUnitsCh8 = New System.Windows.Forms.ComboBox()
        Me.CbCh8Res = New System.Windows.Forms.ComboBox()
        Me.cbMulCh8 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lbUnits
        '
        Me.lbUnits.AutoSize = True
        Me.lbUnits.Location = New System.Drawing.Point(60, 12)
        Me.lbUnits.Name = "lbUnits"
        Me.lbUnits.Size = New System.Drawing.Size(35, 13)
        Me.lbUnits.TabIndex = 0
        Me.lbUnits.Text = "Units"
        '
        'lbRes
        '
        Me.lbRes.AutoSize = True
        Me.lbRes.Location = New System.Drawing.Point(155, 12)
        Me.lbRes.Name = "lbRes"
        Me.lbRes.Size = New System.Drawing.Size(70, 13)
        Me.lbRes.TabIndex = 1
        Me.lbRes.Text = "Resolution"
        '
        'lbMul
        '
        Me.lbMul.AutoSize = True
        Me.lbMul.Location = New System.Drawing.Point(250, 12)
        Me.lbMul.Name = "lbMul"
        Me.lbMul.Size = New System.Drawing.Size(70, 13)
        Me.lbMul.TabIndex = 2
        Me.lbMul.Text = "Multiplier"
        '
        'lbCh1
        '
        Me.lbCh1.AutoSize = True
        Me.lbCh1.Location = New System.Drawing.Point(12, 43)
        Me.lbCh1.Name = "lbCh1"
        Me.lbCh1.Size = New System.Drawing.Size(28, 13)
        Me.lbCh1.TabIndex = 3
        Me.lbCh1.Text = "Ch 1"
        '
        'lbCh2
        '
        Me.lbCh2.AutoSize = True
        Me.lbCh2.Location = New System.Drawing.Point(12, 70)
        Me.lbCh2.Name = "lbCh2"
        Me.lbCh2.Size = New System.Drawing.Size(28, 13)
        Me.lbCh2.TabIndex = 4
        Me.lbCh2.Text = "Ch 2"
        '
        'lbCh3
        '
        Me.lbCh3.AutoSize = True
        Me.lbCh3.Location = New System.Drawing.Point(12, 97)
        Me.lbCh3.Name = "lbCh3"
        Me.lbCh3.Size = New System.Drawing.Size(28, 13)
        Me.lbCh3.TabIndex = 5
        Me.lbCh3.Text = "Ch 3"
        '
        'lbCh4
        '
        Me.lbCh4.AutoSize = True
        Me.lbCh4.Location = New System.Drawing.Point(12, 124)
        Me.lbCh4.Name = "lbCh4"
        Me.lbCh4.Size = New System.Drawing.Size(28, 13)
        Me.lbCh4.TabIndex = 6
        Me.lbCh4.Text = "Ch 4"
        '
        'lbCh5
        '
        Me.lbCh5.AutoSize = True
        Me.lbCh5.Location = New System.Drawing.Point(12, 151)
        Me.lbCh5.Name = "lbCh5"
        Me.lbCh5.Size = New System.Drawing.Size(28, 13)
        Me.lbCh5.TabIndex = 7
        Me.lbCh5.Text = "Ch 5"
        '
        'lbCh6
        '
        Me.lbCh6.AutoSize = True
        Me.lbCh6.Location = New System.Drawing.Point(12, 178)
        Me.lbCh6.Name = "lbCh6"
        Me.lbCh6.Size = New System.Drawing.Size(28, 13)
        Me.lbCh6.TabIndex = 8
        Me.lbCh6.Text = "Ch 6"
        '
        'lbCh7
        '
        Me.lbCh7.AutoSize = True
        Me.lbCh7.Location = New System.Drawing.Point(12, 205)
        Me.lbCh7.Name = "lbCh7"
        Me.lbCh7.Size = New System.Drawing.Size(28, 13)
        Me.lbCh7.TabIndex = 9
        Me.lbCh7.Text = "Ch 7"
        '
        'lbCh8
        '
        Me.lbCh8.AutoSize = True
        Me.lbCh8.Location = New System.Drawing.Point(12, 232)
        Me.lbCh8.Name = "lbCh8"
        Me.lbCh8.Size = New System.Drawing.Size(28, 13)
        Me.lbCh8.TabIndex = 10
        Me.lbCh8.Text = "Ch 8"
        '
        'cbUnitsCh1
        '
        Me.cbUnitsCh1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitsCh1.FormattingEnabled = True
        Me.cbUnitsCh1.Items.AddRange(New Object() {"s", "ms", "us"})
        Me.cbUnitsCh1.Location = New System.Drawing.Point(60, 39)
        Me.cbUnitsCh1.Name = "cbUnitsCh1"
        Me.cbUnitsCh1.Size = New System.Drawing.Size(85, 21)
        Me.cbUnitsCh1.TabIndex = 11
        Me.cbUnitsCh1.Tag = "0"
        '
        'CbCh1Res
        '
        Me.CbCh1Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCh1Res.FormattingEnabled = True
        Me.CbCh1Res.Items.AddRange(New Object() {"15 min", "2 hours", "1 day", "10 days"})
        Me.CbCh1Res.Location = New System.Drawing.Point(155, 39)
        Me.CbCh1Res.Name = "CbCh1Res"
        Me.CbCh1Res.Size = New System.Drawing.Size(85, 21)
        Me.CbCh1Res.TabIndex = 12
        Me.CbCh1Res.Tag = "72"
        '
        'cbMulCh1
        '
        Me.cbMulCh1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMulCh1.FormattingEnabled = True
        Me.cbMulCh1.Items.AddRange(New Object() {"x1", "x10", "x100", "x1000"})
        Me.cbMulCh1.Location = New System.Drawing.Point(250, 39)
        Me.cbMulCh1.Name = "cbMulCh1"
        Me.cbMulCh1.Size = New System.Drawing.Size(85, 21)
        Me.cbMulCh1.TabIndex = 13
        Me.cbMulCh1.Tag = "0"
        '
        'cbUnitsCh2
        '
        Me.cbUnitsCh2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitsCh2.FormattingEnabled = True
        Me.cbUnitsCh2.Items.AddRange(New Object() {"s", "ms", "us"})
        Me.cbUnitsCh2.Location = New System.Drawing.Point(60, 66)
        Me.cbUnitsCh2.Name = "cbUnitsCh2"
        Me.cbUnitsCh2.Size = New System.Drawing.Size(85, 21)
        Me.cbUnitsCh2.TabIndex = 14
        Me.cbUnitsCh2.Tag = "1"
        '
        'CbCh2Res
        '
        Me.CbCh2Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCh2Res.FormattingEnabled = True
        Me.CbCh2Res.Items.AddRange(New Object() {"15 min", "2 hours", "1 day", "10 days"})
        Me.CbCh2Res.Location = New System.Drawing.Point(155, 66)
        Me.CbCh2Res.Name = "CbCh2Res"
        Me.CbCh2Res.Size = New System.Drawing.Size(85, 21)
        Me.CbCh2Res.TabIndex = 15
        Me.CbCh2Res.Tag = "73"
        '
        'cbMulCh2
        '
        Me.cbMulCh2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMulCh2.FormattingEnabled = True
        Me.cbMulCh2.Items.AddRange(New Object() {"x1", "x10", "x100", "x1000"})
        Me.cbMulCh2.Location = New System.Drawing.Point(250, 66)
        Me.cbMulCh2.Name = "cbMulCh2"
        Me.cbMulCh2.Size = New System.Drawing.Size(85, 21)
        Me.cbMulCh2.TabIndex = 16
        Me.cbMulCh2.Tag = "1"
        '
        'cbUnitsCh3
        '
        Me.cbUnitsCh3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitsCh3.FormattingEnabled = True
        Me.cbUnitsCh3.Items.AddRange(New Object() {"s", "ms", "us"})
        Me.cbUnitsCh3.Location = New System.Drawing.Point(60, 93)
        Me.cbUnitsCh3.Name = "cbUnitsCh3"
        Me.cbUnitsCh3.Size = New System.Drawing.Size(85, 21)
        Me.cbUnitsCh3.TabIndex = 17
        Me.cbUnitsCh3.Tag = "2"
        '
        'CbCh3Res
        '
        Me.CbCh3Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCh3Res.FormattingEnabled = True
        Me.CbCh3Res.Items.AddRange(New Object() {"15 min", "2 hours", "1 day", "10 days"})
        Me.CbCh3Res.Location = New System.Drawing.Point(155, 93)
        Me.CbCh3Res.Name = "CbCh3Res"
        Me.CbCh3Res.Size = New System.Drawing.Size(85, 21)
        Me.CbCh3Res.TabIndex = 18
        Me.CbCh3Res.Tag = "74"
        '
        'cbMulCh3
        '
        Me.cbMulCh3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMulCh3.FormattingEnabled = True
        Me.cbMulCh3.Items.AddRange(New Object() {"x1", "x10", "x100", "x1000"})
        Me.cbMulCh3.Location = New System.Drawing.Point(250, 93)
        Me.cbMulCh3.Name = "cbMulCh3"
        Me.cbMulCh3.Size = New System.Drawing.Size(85, 21)
        Me.cbMulCh3.TabIndex = 19
        Me.cbMulCh3.Tag = "2"
        '
        'cbUnitsCh4
        '
        Me.cbUnitsCh4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitsCh4.FormattingEnabled = True
        Me.cbUnitsCh4.Items.AddRange(New Object() {"s", "ms", "us"})
        Me.cbUnitsCh4.Location = New System.Drawing.Point(60, 120)
        Me.cbUnitsCh4.Name = "cbUnitsCh4"
        Me.cbUnitsCh4.Size = New System.Drawing.Size(85, 21)
        Me.cbUnitsCh4.TabIndex = 20
        Me.cbUnitsCh4.Tag = "3"
        '
        'CbCh4Res
        '
        Me.CbCh4Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCh4Res.FormattingEnabled = True
        Me.CbCh4Res.Items.AddRange(New Object() {"15 min", "2 hours", "1 day", "10 days"})
        Me.CbCh4Res.Location = New System.Drawing.Point(155, 120)
        Me.CbCh4Res.Name = "CbCh4Res"
        Me.CbCh4Res.Size = New System.Drawing.Size(85, 21)
        Me.CbCh4Res.TabIndex = 21
        Me.CbCh4Res.Tag = "75"
        '
        'cbMulCh4
        '
        Me.cbMulCh4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMulCh4.FormattingEnabled = True
        Me.cbMulCh4.Items.AddRange(New Object() {"x1", "x10", "x100", "x1000"})
        Me.cbMulCh4.Location = New System.Drawing.Point(250, 120)
        Me.cbMulCh4.Name = "cbMulCh4"
        Me.cbMulCh4.Size = New System.Drawing.Size(85, 21)
        Me.cbMulCh4.TabIndex = 22
        Me.cbMulCh4.Tag = "3"
        '
        'cbUnitsCh5
        '
        Me.cbUnitsCh5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitsCh5.FormattingEnabled = True
        Me.cbUnitsCh5.Items.AddRange(New Object() {"s", "ms", "us"})
        Me.cbUnitsCh5.Location = New System.Drawing.Point(60, 147)
        Me.cbUnitsCh5.Name = "cbUnitsCh5"
        Me.cbUnitsCh5.Size = New System.Drawing.Size(85, 21)
        Me.cbUnitsCh5.TabIndex = 23
        Me.cbUnitsCh5.Tag = "4"
        '
        'CbCh5Res
        '
        Me.CbCh5Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCh5Res.FormattingEnabled = True
        Me.CbCh5Res.Items.AddRange(New Object() {"15 min", "2 hours", "1 day", "10 days"})
        Me.CbCh5Res.Location = New System.Drawing.Point(155, 147)
        Me.CbCh5Res.Name = "CbCh5Res"
        Me.CbCh5Res.Size = New System.Drawing.Size(85, 21)
        Me.CbCh5Res.TabIndex = 24
        Me.CbCh5Res.Tag = "76"
        '
        'cbMulCh5
        '
        Me.cbMulCh5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMulCh5.FormattingEnabled = True
        Me.cbMulCh5.Items.AddRange(New Object() {"x1", "x10", "x100", "x1000"})
        Me.cbMulCh5.Location = New System.Drawing.Point(250, 147)
        Me.cbMulCh5.Name = "cbMulCh5"
        Me.cbMulCh5.Size = New System.Drawing.Size(85, 21)
        Me.cbMulCh5.TabIndex = 25
        Me.cbMulCh5.Tag = "4"
        '
        'cbUnitsCh6
        '
        Me.cbUnitsCh6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitsCh6.FormattingEnabled = True
        Me.cbUnitsCh6.Items.AddRange(New Object() {"s", "ms", "us"})
        Me.cbUnitsCh6.Location = New System.Drawing.Point(60, 174)
        Me.cbUnitsCh6.Name = "cbUnitsCh6"
        Me.cbUnitsCh6.Size = New System.Drawing.Size(85, 21)
        Me.cbUnitsCh6.TabIndex = 26
        Me.cbUnitsCh6.Tag = "5"
        '
        'CbCh6Res
        '
        Me.CbCh6Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCh6Res.FormattingEnabled = True
        Me.CbCh6Res.Items.AddRange(New Object() {"15 min", "2 hours", "1 day", "10 days"})
        Me.CbCh6Res.Location = New System.Drawing.Point(155, 174)
        Me.CbCh6Res.Name = "CbCh6Res"
        Me.CbCh6Res.Size = New System.Drawing.Size(85, 21)
        Me.CbCh6Res.TabIndex = 27
        Me.CbCh6Res.Tag = "77"
        '
        'cbMulCh6
        '
        Me.cbMulCh6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMulCh6.FormattingEnabled = True
        Me.cbMulCh6.Items.AddRange(New Object() {"x1", "x10", "x100", "x1000"})
        Me.cbMulCh6.Location = New System.Drawing.Point(250, 174)
        Me.cbMulCh6.Name = "cbMulCh6"
        Me.cbMulCh6.Size = New System.Drawing.Size(85, 21)
        Me.cbMulCh6.TabIndex = 28
        Me.cbMulCh6.Tag = "5"
        '
        'cbUnitsCh7
        '
        Me.cbUnitsCh7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitsCh7.FormattingEnabled = True
        Me.cbUnitsCh7.Items.AddRange(New Object() {"s", "ms", "us"})
        Me.cbUnitsCh7.Location = New System.Drawing.Point(60, 201)
        Me.cbUnitsCh7.Name = "cbUnitsCh7"
        Me.cbUnitsCh7.Size = New System.Drawing.Size(85, 21)
        Me.cbUnitsCh7.TabIndex = 29
        Me.cbUnitsCh7.Tag = "6"
        '
        'CbCh7Res
        '
        Me.CbCh7Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCh7Res.FormattingEnabled = True
        Me.CbCh7Res.Items.AddRange(New Object() {"15 min", "2 hours", "1 day", "10 days"})
        Me.CbCh7Res.Location = New System.Drawing.Point(155, 201)
        Me.CbCh7Res.Name = "CbCh7Res"
        Me.CbCh7Res.Size = New System.Drawing.Size(85, 21)
        Me.CbCh7Res.TabIndex = 30
        Me.CbCh7Res.Tag = "78"
        '
        'cbMulCh7
        '
        Me.cbMulCh7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMulCh7.FormattingEnabled = True
        Me.cbMulCh7.Items.AddRange(New Object() {"x1", "x10", "x100", "x1000"})
        Me.cbMulCh7.Location = New System.Drawing.Point(250, 201)
        Me.cbMulCh7.Name = "cbMulCh7"
        Me.cbMulCh7.Size = New System.Drawing.Size(85, 21)
        Me.cbMulCh7.TabIndex = 31
        Me.cbMulCh7.Tag = "6"
        '
        'cbUnitsCh8
        '
        Me.cbUnitsCh8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitsCh8.FormattingEnabled = True
        Me.cbUnitsCh8.Items.AddRange(New Object() {"s", "ms", "us"})
        Me.cbUnitsCh8.Location = New System.Drawing.Point(60, 228)
        Me.cbUnitsCh8.Name = "cbUnitsCh8"
        Me.cbUnitsCh8.Size = New System.Drawing.Size(85, 21)
        Me.cbUnitsCh8.TabIndex = 32
        Me.cbUnitsCh8.Tag = "7"
        '
        'CbCh8Res
        '
        Me.CbCh8Res.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCh8Res.FormattingEnabled = True
        Me.CbCh8Res.Items.AddRange(New Object() {"15 min", "2 hours", "1 day", "10 days"})
        Me.CbCh8Res.Location = New System.Drawing.Point(155, 228)
        Me.CbCh8Res.Name = "CbCh8Res"
        Me.CbCh8Res.Size = New System.Drawing.Size(85, 21)
        Me.CbCh8Res.TabIndex = 33
        Me.CbCh8Res.Tag = "79"
        '
        'cbMulCh8
        '
        Me.cbMulCh8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMulCh8.FormattingEnabled = True
        Me.cbMulCh8.Items.AddRange(New Object() {"x1", "x10", "x100", "x1000"})
        Me.cbMulCh8.Location = New System.Drawing.Point(250, 228)
        Me.cbMulCh8.Name = "cbMulCh8"
        Me.cbMulCh8.Size = New System.Drawing.Size(85, 21)
        Me.cbMulCh8.TabIndex = 34
        Me.cbMulCh8.Tag = "7"
        '
        'frmUnitsRes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 255)
        Me.Controls.Add(Me.cbMulCh8)
        Me.Controls.Add(Me.CbCh8Res)
        Me.Controls.Add(Me.cbUnitsCh8)
        Me.Controls.Add(Me.cbMulCh7)
        Me.Controls.Add(Me.CbCh7Res)
        Me.Controls.Add(Me.cbUnitsCh7)
        Me.Controls.Add(Me.cbMulCh6)
        Me.Controls.Add(Me.CbCh6Res)
        Me.Controls.Add(Me.cbUnitsCh6)
        Me.Controls.Add(Me.cbMulCh5)
        Me.Controls.Add(Me.CbCh5Res)
        Me.Controls.Add(Me.cbUnitsCh5)
        Me.Controls.Add(Me.cbMulCh4)
        Me.Controls.Add(Me.CbCh4Res)
        Me.Controls.Add(Me.cbUnitsCh4)
        Me.Controls.Add(Me.cbMulCh3)
        Me.Controls.Add(Me.CbCh3Res)
        Me.Controls.Add(Me.cbUnitsCh3)
        Me.Controls.Add(Me.cbMulCh2)
        Me.Controls.Add(Me.CbCh2Res)
        Me.Controls.Add(Me.cbUnitsCh2)
        Me.Controls.Add(Me.cbMulCh1)
        Me.Controls.Add(Me.CbCh1Res)
        Me.Controls.Add(Me.cbUnitsCh1)
        Me.Controls.Add(Me.lbCh8)
        Me.Controls.Add(Me.lbCh7)
        Me.Controls.Add(Me.lbCh6)
        Me.Controls.Add(Me.lbCh5)
        Me.Controls.Add(Me.lbCh4)
        Me.Controls.Add(Me.lbCh3)
        Me.Controls.Add(Me.lbCh2)
        Me.Controls.Add(Me.lbCh1)
        Me.Controls.Add(Me.lbMul)
        Me.Controls.Add(Me.lbRes)
        Me.Controls.Add(Me.lbUnits)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUnitsRes"
        Me.Text = "Units and Resolution"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbUnits As System.Windows.Forms.Label
    Friend WithEvents lbRes As System.Windows.Forms.Label
    Friend WithEvents lbMul As System.Windows.Forms.Label
    Friend WithEvents lbCh1 As System.Windows.Forms.Label
    Friend WithEvents lbCh2 As System.Windows.Forms.Label
    Friend WithEvents lbCh3 As System.Windows.Forms.Label
    Friend WithEvents lbCh4 As System.Windows.Forms.Label
    Friend WithEvents lbCh5 As System.Windows.Forms.Label
    Friend WithEvents lbCh6 As System.Windows.Forms.Label
    Friend WithEvents lbCh7 As System.Windows.Forms.Label
    Friend WithEvents lbCh8 As System.Windows.Forms.Label
    Friend WithEvents cbUnitsCh1 As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh1Res As System.Windows.Forms.ComboBox
    Friend WithEvents cbMulCh1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbUnitsCh2 As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh2Res As System.Windows.Forms.ComboBox
    Friend WithEvents cbMulCh2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbUnitsCh3 As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh3Res As System.Windows.Forms.ComboBox
    Friend WithEvents cbMulCh3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbUnitsCh4 As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh4Res As System.Windows.Forms.ComboBox
    Friend WithEvents cbMulCh4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbUnitsCh5 As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh5Res As System.Windows.Forms.ComboBox
    Friend WithEvents cbMulCh5 As System.Windows.Forms.ComboBox
    Friend WithEvents cbUnitsCh6 As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh6Res As System.Windows.Forms.ComboBox
    Friend WithEvents cbMulCh6 As System.Windows.Forms.ComboBox
    Friend WithEvents cbUnitsCh7 As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh7Res As System.Windows.Forms.ComboBox
    Friend WithEvents cbMulCh7 As System.Windows.Forms.ComboBox
    Friend WithEvents cbUnitsCh8 As System.Windows.Forms.ComboBox
    Friend WithEvents CbCh8Res As System.Windows.Forms.ComboBox
    Friend WithEvents cbMulCh8 As System.Windows.Forms.ComboBox

End Class
