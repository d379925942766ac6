<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtMCU = New System.Windows.Forms.TextBox
        Me.txtAmulet = New System.Windows.Forms.TextBox
        Me.txtCom = New System.Windows.Forms.TextBox
        Me.txtFPGA = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.nmMCU = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.nmCom = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.nmAmulet = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.nmFPGA = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.nmReadBytes = New System.Windows.Forms.NumericUpDown
        Me.btSetName = New System.Windows.Forms.Button
        Me.mySN = New System.Windows.Forms.TextBox
        Me.btClear = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.nmCommWait = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.SallStrings = New System.Windows.Forms.Button
        Me.SallWords = New System.Windows.Forms.Button
        Me.SallBytes = New System.Windows.Forms.Button
        Me.AllStrings = New System.Windows.Forms.Button
        Me.AllWords = New System.Windows.Forms.Button
        Me.AllBytes = New System.Windows.Forms.Button
        Me.SetString = New System.Windows.Forms.Button
        Me.SetWord = New System.Windows.Forms.Button
        Me.myString = New System.Windows.Forms.TextBox
        Me.SetByte = New System.Windows.Forms.Button
        Me.WordVal = New System.Windows.Forms.NumericUpDown
        Me.ByteVal = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.GetString = New System.Windows.Forms.Button
        Me.GetWord = New System.Windows.Forms.Button
        Me.GetByte = New System.Windows.Forms.Button
        Me.Index = New System.Windows.Forms.NumericUpDown
        Me.btnSendOnly = New System.Windows.Forms.Button
        Me.ReadBulk = New System.Windows.Forms.Button
        Me.btnSend = New System.Windows.Forms.Button
        Me.txtSend = New System.Windows.Forms.TextBox
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.rtbDisplay = New System.Windows.Forms.RichTextBox
        Me.Panel3.SuspendLayout()
        CType(Me.nmMCU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAmulet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFPGA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmReadBytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCommWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WordVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ByteVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Index, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtMCU)
        Me.Panel3.Controls.Add(Me.txtAmulet)
        Me.Panel3.Controls.Add(Me.txtCom)
        Me.Panel3.Controls.Add(Me.txtFPGA)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.nmMCU)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.nmCom)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.nmAmulet)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.nmFPGA)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.nmReadBytes)
        Me.Panel3.Controls.Add(Me.btSetName)
        Me.Panel3.Controls.Add(Me.mySN)
        Me.Panel3.Controls.Add(Me.btClear)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.nmCommWait)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.SallStrings)
        Me.Panel3.Controls.Add(Me.SallWords)
        Me.Panel3.Controls.Add(Me.SallBytes)
        Me.Panel3.Controls.Add(Me.AllStrings)
        Me.Panel3.Controls.Add(Me.AllWords)
        Me.Panel3.Controls.Add(Me.AllBytes)
        Me.Panel3.Controls.Add(Me.SetString)
        Me.Panel3.Controls.Add(Me.SetWord)
        Me.Panel3.Controls.Add(Me.myString)
        Me.Panel3.Controls.Add(Me.SetByte)
        Me.Panel3.Controls.Add(Me.WordVal)
        Me.Panel3.Controls.Add(Me.ByteVal)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.GetString)
        Me.Panel3.Controls.Add(Me.GetWord)
        Me.Panel3.Controls.Add(Me.GetByte)
        Me.Panel3.Controls.Add(Me.Index)
        Me.Panel3.Controls.Add(Me.btnSendOnly)
        Me.Panel3.Controls.Add(Me.ReadBulk)
        Me.Panel3.Controls.Add(Me.btnSend)
        Me.Panel3.Controls.Add(Me.txtSend)
        Me.Panel3.Controls.Add(Me.ShapeContainer1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 513)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1031, 101)
        Me.Panel3.TabIndex = 2
        '
        'txtMCU
        '
        Me.txtMCU.Location = New System.Drawing.Point(837, 78)
        Me.txtMCU.MaxLength = 17
        Me.txtMCU.Name = "txtMCU"
        Me.txtMCU.Size = New System.Drawing.Size(71, 20)
        Me.txtMCU.TabIndex = 60
        '
        'txtAmulet
        '
        Me.txtAmulet.Location = New System.Drawing.Point(760, 78)
        Me.txtAmulet.MaxLength = 17
        Me.txtAmulet.Name = "txtAmulet"
        Me.txtAmulet.Size = New System.Drawing.Size(71, 20)
        Me.txtAmulet.TabIndex = 59
        '
        'txtCom
        '
        Me.txtCom.Location = New System.Drawing.Point(837, 46)
        Me.txtCom.MaxLength = 17
        Me.txtCom.Name = "txtCom"
        Me.txtCom.Size = New System.Drawing.Size(71, 20)
        Me.txtCom.TabIndex = 58
        '
        'txtFPGA
        '
        Me.txtFPGA.Location = New System.Drawing.Point(760, 46)
        Me.txtFPGA.MaxLength = 17
        Me.txtFPGA.Name = "txtFPGA"
        Me.txtFPGA.Size = New System.Drawing.Size(71, 20)
        Me.txtFPGA.TabIndex = 57
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(857, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "MCU"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(855, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "COM"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(771, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Amulet"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(769, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 13)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "FPGA"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(288, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 46)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "SET"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(983, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "MCU"
        Me.Label12.Visible = False
        '
        'nmMCU
        '
        Me.nmMCU.Location = New System.Drawing.Point(980, 79)
        Me.nmMCU.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nmMCU.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmMCU.Name = "nmMCU"
        Me.nmMCU.Size = New System.Drawing.Size(46, 20)
        Me.nmMCU.TabIndex = 49
        Me.nmMCU.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmMCU.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(983, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "COM"
        Me.Label13.Visible = False
        '
        'nmCom
        '
        Me.nmCom.Location = New System.Drawing.Point(980, 46)
        Me.nmCom.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nmCom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmCom.Name = "nmCom"
        Me.nmCom.Size = New System.Drawing.Size(46, 20)
        Me.nmCom.TabIndex = 47
        Me.nmCom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmCom.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(926, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Amulet"
        Me.Label11.Visible = False
        '
        'nmAmulet
        '
        Me.nmAmulet.Location = New System.Drawing.Point(923, 78)
        Me.nmAmulet.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nmAmulet.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmAmulet.Name = "nmAmulet"
        Me.nmAmulet.Size = New System.Drawing.Size(46, 20)
        Me.nmAmulet.TabIndex = 45
        Me.nmAmulet.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmAmulet.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(934, -2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Serial Number"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(926, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "FPGA"
        Me.Label9.Visible = False
        '
        'nmFPGA
        '
        Me.nmFPGA.Location = New System.Drawing.Point(923, 46)
        Me.nmFPGA.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nmFPGA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmFPGA.Name = "nmFPGA"
        Me.nmFPGA.Size = New System.Drawing.Size(46, 20)
        Me.nmFPGA.TabIndex = 42
        Me.nmFPGA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmFPGA.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(726, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Bytes to Read"
        '
        'nmReadBytes
        '
        Me.nmReadBytes.Location = New System.Drawing.Point(730, 12)
        Me.nmReadBytes.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.nmReadBytes.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nmReadBytes.Name = "nmReadBytes"
        Me.nmReadBytes.Size = New System.Drawing.Size(46, 20)
        Me.nmReadBytes.TabIndex = 38
        Me.nmReadBytes.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'btSetName
        '
        Me.btSetName.Location = New System.Drawing.Point(696, 46)
        Me.btSetName.Name = "btSetName"
        Me.btSetName.Size = New System.Drawing.Size(59, 44)
        Me.btSetName.TabIndex = 37
        Me.btSetName.Text = "Set SN and revs"
        Me.btSetName.UseVisualStyleBackColor = True
        '
        'mySN
        '
        Me.mySN.Location = New System.Drawing.Point(923, 11)
        Me.mySN.Name = "mySN"
        Me.mySN.Size = New System.Drawing.Size(105, 20)
        Me.mySN.TabIndex = 36
        Me.mySN.Text = "123456"
        '
        'btClear
        '
        Me.btClear.Location = New System.Drawing.Point(795, 3)
        Me.btClear.Name = "btClear"
        Me.btClear.Size = New System.Drawing.Size(75, 23)
        Me.btClear.TabIndex = 35
        Me.btClear.Text = "Clear"
        Me.btClear.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(577, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Wait beforebulk"
        '
        'nmCommWait
        '
        Me.nmCommWait.Location = New System.Drawing.Point(580, 42)
        Me.nmCommWait.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.nmCommWait.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmCommWait.Name = "nmCommWait"
        Me.nmCommWait.Size = New System.Drawing.Size(78, 20)
        Me.nmCommWait.TabIndex = 31
        Me.nmCommWait.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "GET"
        '
        'SallStrings
        '
        Me.SallStrings.Location = New System.Drawing.Point(486, 75)
        Me.SallStrings.Name = "SallStrings"
        Me.SallStrings.Size = New System.Drawing.Size(60, 23)
        Me.SallStrings.TabIndex = 28
        Me.SallStrings.Text = "AllStrings"
        Me.SallStrings.UseVisualStyleBackColor = True
        '
        'SallWords
        '
        Me.SallWords.Location = New System.Drawing.Point(384, 75)
        Me.SallWords.Name = "SallWords"
        Me.SallWords.Size = New System.Drawing.Size(60, 23)
        Me.SallWords.TabIndex = 27
        Me.SallWords.Text = "AllWords"
        Me.SallWords.UseVisualStyleBackColor = True
        '
        'SallBytes
        '
        Me.SallBytes.Location = New System.Drawing.Point(304, 75)
        Me.SallBytes.Name = "SallBytes"
        Me.SallBytes.Size = New System.Drawing.Size(60, 23)
        Me.SallBytes.TabIndex = 26
        Me.SallBytes.Text = "AllBytes"
        Me.SallBytes.UseVisualStyleBackColor = True
        '
        'AllStrings
        '
        Me.AllStrings.Location = New System.Drawing.Point(201, 66)
        Me.AllStrings.Name = "AllStrings"
        Me.AllStrings.Size = New System.Drawing.Size(60, 23)
        Me.AllStrings.TabIndex = 25
        Me.AllStrings.Text = "AllStrings"
        Me.AllStrings.UseVisualStyleBackColor = True
        '
        'AllWords
        '
        Me.AllWords.Location = New System.Drawing.Point(135, 66)
        Me.AllWords.Name = "AllWords"
        Me.AllWords.Size = New System.Drawing.Size(60, 23)
        Me.AllWords.TabIndex = 24
        Me.AllWords.Text = "AllWords"
        Me.AllWords.UseVisualStyleBackColor = True
        '
        'AllBytes
        '
        Me.AllBytes.Location = New System.Drawing.Point(69, 66)
        Me.AllBytes.Name = "AllBytes"
        Me.AllBytes.Size = New System.Drawing.Size(60, 23)
        Me.AllBytes.TabIndex = 23
        Me.AllBytes.Text = "AllBytes"
        Me.AllBytes.UseVisualStyleBackColor = True
        '
        'SetString
        '
        Me.SetString.Location = New System.Drawing.Point(486, 57)
        Me.SetString.Name = "SetString"
        Me.SetString.Size = New System.Drawing.Size(58, 19)
        Me.SetString.TabIndex = 22
        Me.SetString.Text = "SetString"
        Me.SetString.UseVisualStyleBackColor = True
        '
        'SetWord
        '
        Me.SetWord.Location = New System.Drawing.Point(384, 57)
        Me.SetWord.Name = "SetWord"
        Me.SetWord.Size = New System.Drawing.Size(58, 19)
        Me.SetWord.TabIndex = 21
        Me.SetWord.Text = "SetWord"
        Me.SetWord.UseVisualStyleBackColor = True
        '
        'myString
        '
        Me.myString.Location = New System.Drawing.Point(468, 33)
        Me.myString.MaxLength = 17
        Me.myString.Name = "myString"
        Me.myString.Size = New System.Drawing.Size(97, 20)
        Me.myString.TabIndex = 20
        '
        'SetByte
        '
        Me.SetByte.Location = New System.Drawing.Point(306, 55)
        Me.SetByte.Name = "SetByte"
        Me.SetByte.Size = New System.Drawing.Size(58, 19)
        Me.SetByte.TabIndex = 19
        Me.SetByte.Text = "SetByte"
        Me.SetByte.UseVisualStyleBackColor = True
        '
        'WordVal
        '
        Me.WordVal.Location = New System.Drawing.Point(384, 31)
        Me.WordVal.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.WordVal.Name = "WordVal"
        Me.WordVal.Size = New System.Drawing.Size(78, 20)
        Me.WordVal.TabIndex = 18
        '
        'ByteVal
        '
        Me.ByteVal.Location = New System.Drawing.Point(309, 31)
        Me.ByteVal.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ByteVal.Name = "ByteVal"
        Me.ByteVal.Size = New System.Drawing.Size(55, 20)
        Me.ByteVal.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Array Index"
        '
        'GetString
        '
        Me.GetString.Location = New System.Drawing.Point(201, 42)
        Me.GetString.Name = "GetString"
        Me.GetString.Size = New System.Drawing.Size(62, 19)
        Me.GetString.TabIndex = 13
        Me.GetString.Text = "GetString"
        Me.GetString.UseVisualStyleBackColor = True
        '
        'GetWord
        '
        Me.GetWord.Location = New System.Drawing.Point(137, 42)
        Me.GetWord.Name = "GetWord"
        Me.GetWord.Size = New System.Drawing.Size(58, 19)
        Me.GetWord.TabIndex = 12
        Me.GetWord.Text = "GetWord"
        Me.GetWord.UseVisualStyleBackColor = True
        '
        'GetByte
        '
        Me.GetByte.Location = New System.Drawing.Point(71, 42)
        Me.GetByte.Name = "GetByte"
        Me.GetByte.Size = New System.Drawing.Size(58, 19)
        Me.GetByte.TabIndex = 11
        Me.GetByte.Text = "GetByte"
        Me.GetByte.UseVisualStyleBackColor = True
        '
        'Index
        '
        Me.Index.Location = New System.Drawing.Point(8, 50)
        Me.Index.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Index.Name = "Index"
        Me.Index.Size = New System.Drawing.Size(55, 20)
        Me.Index.TabIndex = 10
        '
        'btnSendOnly
        '
        Me.btnSendOnly.Location = New System.Drawing.Point(566, 6)
        Me.btnSendOnly.Name = "btnSendOnly"
        Me.btnSendOnly.Size = New System.Drawing.Size(75, 23)
        Me.btnSendOnly.TabIndex = 9
        Me.btnSendOnly.Text = "Send"
        Me.btnSendOnly.UseVisualStyleBackColor = True
        '
        'ReadBulk
        '
        Me.ReadBulk.Location = New System.Drawing.Point(649, 6)
        Me.ReadBulk.Name = "ReadBulk"
        Me.ReadBulk.Size = New System.Drawing.Size(75, 23)
        Me.ReadBulk.TabIndex = 8
        Me.ReadBulk.Text = "Read"
        Me.ReadBulk.UseVisualStyleBackColor = True
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(486, 6)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 7
        Me.btnSend.Text = "Send+Read"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'txtSend
        '
        Me.txtSend.Location = New System.Drawing.Point(3, 6)
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(477, 20)
        Me.txtSend.TabIndex = 6
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1031, 101)
        Me.ShapeContainer1.TabIndex = 51
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.Location = New System.Drawing.Point(687, 33)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(338, 65)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Location = New System.Drawing.Point(281, 29)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(288, 69)
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1031, 28)
        Me.Panel1.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.rtbDisplay)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 28)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1031, 485)
        Me.Panel4.TabIndex = 6
        '
        'rtbDisplay
        '
        Me.rtbDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbDisplay.Location = New System.Drawing.Point(0, 0)
        Me.rtbDisplay.Name = "rtbDisplay"
        Me.rtbDisplay.Size = New System.Drawing.Size(1027, 481)
        Me.rtbDisplay.TabIndex = 4
        Me.rtbDisplay.Text = ""
        '
        'frmComm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 614)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "frmComm"
        Me.Text = "Monitor Comms"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.nmMCU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAmulet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFPGA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmReadBytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCommWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WordVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ByteVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Index, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Public WithEvents rtbDisplay As System.Windows.Forms.RichTextBox
    Public WithEvents btnSend As System.Windows.Forms.Button
    Public WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents ReadBulk As System.Windows.Forms.Button
    Friend WithEvents btnSendOnly As System.Windows.Forms.Button
    Friend WithEvents SetByte As System.Windows.Forms.Button
    Friend WithEvents WordVal As System.Windows.Forms.NumericUpDown
    Friend WithEvents ByteVal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GetString As System.Windows.Forms.Button
    Friend WithEvents GetWord As System.Windows.Forms.Button
    Friend WithEvents GetByte As System.Windows.Forms.Button
    Friend WithEvents Index As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetString As System.Windows.Forms.Button
    Friend WithEvents SetWord As System.Windows.Forms.Button
    Friend WithEvents myString As System.Windows.Forms.TextBox
    Friend WithEvents AllStrings As System.Windows.Forms.Button
    Friend WithEvents AllWords As System.Windows.Forms.Button
    Friend WithEvents AllBytes As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SallStrings As System.Windows.Forms.Button
    Friend WithEvents SallWords As System.Windows.Forms.Button
    Friend WithEvents SallBytes As System.Windows.Forms.Button
    Friend WithEvents nmCommWait As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btClear As System.Windows.Forms.Button
    Friend WithEvents mySN As System.Windows.Forms.TextBox
    Friend WithEvents btSetName As System.Windows.Forms.Button
    Friend WithEvents nmReadBytes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents nmMCU As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nmCom As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nmAmulet As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nmFPGA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents txtMCU As System.Windows.Forms.TextBox
    Friend WithEvents txtAmulet As System.Windows.Forms.TextBox
    Friend WithEvents txtCom As System.Windows.Forms.TextBox
    Friend WithEvents txtFPGA As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
