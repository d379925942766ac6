<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgressBar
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
        Me.lbLoad = New System.Windows.Forms.Label()
        Me.pbLoad = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lbLoad
        '
        Me.lbLoad.AutoSize = True
        Me.lbLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLoad.Location = New System.Drawing.Point(77, 46)
        Me.lbLoad.Name = "lbLoad"
        Me.lbLoad.Size = New System.Drawing.Size(232, 20)
        Me.lbLoad.TabIndex = 0
        Me.lbLoad.Text = "Please wait during data transfer"
        '
        'pbLoad
        '
        Me.pbLoad.Location = New System.Drawing.Point(31, 95)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Size = New System.Drawing.Size(369, 23)
        Me.pbLoad.TabIndex = 1
        '
        'frmProgressBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 136)
        Me.Controls.Add(Me.pbLoad)
        Me.Controls.Add(Me.lbLoad)
        Me.Name = "frmProgressBar"
        Me.Text = "Loading..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbLoad As System.Windows.Forms.Label
    Friend WithEvents pbLoad As System.Windows.Forms.ProgressBar
End Class
