Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveFlash = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuCopyChan = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuPasteChan = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuPasteAllChan = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ch1TsMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ch2TsMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ch3TsMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ch4TsMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ch5TsMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ch6TsMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ch7TsMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ch8TsMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightLabelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLCD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDAC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuADC = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnitsAndResolutionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentControlsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MonitorCommsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.Enable = New System.Windows.Forms.ToolStripButton
        Me.Disable = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.btDownload = New System.Windows.Forms.ToolStripButton
        Me.btUpload = New System.Windows.Forms.ToolStripButton
        Me.btConnected = New System.Windows.Forms.ToolStripButton
        Me.btDisconnected = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.statUSB = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.statOther = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.nuSec = New System.Windows.Forms.NumericUpDown
        Me.nmSec = New System.Windows.Forms.NumericUpDown
        Me.nSec = New System.Windows.Forms.NumericUpDown
        Me.nMin = New System.Windows.Forms.NumericUpDown
        Me.nHours = New System.Windows.Forms.NumericUpDown
        Me.nDays = New System.Windows.Forms.NumericUpDown
        Me.bkgDACcal = New System.ComponentModel.BackgroundWorker
        Me.numGo = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        CType(Me.nuSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ViewMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1049, 24)
        Me.MenuStrip.TabIndex = 6
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.mnuLoad, Me.ToolStripSeparator3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.mnuSaveFlash, Me.ToolStripSeparator4, Me.PrintToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'mnuLoad
        '
        Me.mnuLoad.Enabled = False
        Me.mnuLoad.Name = "mnuLoad"
        Me.mnuLoad.Size = New System.Drawing.Size(158, 22)
        Me.mnuLoad.Text = "&Load From 3800"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(155, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Enabled = False
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'mnuSaveFlash
        '
        Me.mnuSaveFlash.Enabled = False
        Me.mnuSaveFlash.Name = "mnuSaveFlash"
        Me.mnuSaveFlash.Size = New System.Drawing.Size(158, 22)
        Me.mnuSaveFlash.Text = "Save &To 3800"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(155, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.PrintToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(155, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator6, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator7, Me.SelectAllToolStripMenuItem, Me.ToolStripSeparator9, Me.MnuCopyChan, Me.MnuPasteChan, Me.MnuPasteAllChan})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(39, 20)
        Me.EditMenu.Text = "&Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Image = CType(resources.GetObject("UndoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Image = CType(resources.GetObject("RedoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(162, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(162, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(162, 6)
        '
        'MnuCopyChan
        '
        Me.MnuCopyChan.Enabled = False
        Me.MnuCopyChan.Name = "MnuCopyChan"
        Me.MnuCopyChan.Size = New System.Drawing.Size(165, 22)
        Me.MnuCopyChan.Text = "C&opyChannel"
        Me.MnuCopyChan.Visible = False
        '
        'MnuPasteChan
        '
        Me.MnuPasteChan.Enabled = False
        Me.MnuPasteChan.Name = "MnuPasteChan"
        Me.MnuPasteChan.Size = New System.Drawing.Size(165, 22)
        Me.MnuPasteChan.Text = "Pa&steChannel"
        Me.MnuPasteChan.Visible = False
        '
        'MnuPasteAllChan
        '
        Me.MnuPasteAllChan.Enabled = False
        Me.MnuPasteAllChan.Name = "MnuPasteAllChan"
        Me.MnuPasteAllChan.Size = New System.Drawing.Size(165, 22)
        Me.MnuPasteAllChan.Text = "PasteAllChanne&ls"
        Me.MnuPasteAllChan.Visible = False
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBarToolStripMenuItem, Me.Ch1TsMnuItem, Me.Ch2TsMnuItem, Me.Ch3TsMnuItem, Me.Ch4TsMnuItem, Me.Ch5TsMnuItem, Me.Ch6TsMnuItem, Me.Ch7TsMnuItem, Me.Ch8TsMnuItem, Me.RightLabelsToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenu.Text = "&View"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'Ch1TsMnuItem
        '
        Me.Ch1TsMnuItem.Checked = True
        Me.Ch1TsMnuItem.CheckOnClick = True
        Me.Ch1TsMnuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch1TsMnuItem.Name = "Ch1TsMnuItem"
        Me.Ch1TsMnuItem.Size = New System.Drawing.Size(135, 22)
        Me.Ch1TsMnuItem.Text = "Ch&1"
        Me.Ch1TsMnuItem.Visible = False
        '
        'Ch2TsMnuItem
        '
        Me.Ch2TsMnuItem.Checked = True
        Me.Ch2TsMnuItem.CheckOnClick = True
        Me.Ch2TsMnuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch2TsMnuItem.Name = "Ch2TsMnuItem"
        Me.Ch2TsMnuItem.Size = New System.Drawing.Size(135, 22)
        Me.Ch2TsMnuItem.Text = "Ch&2"
        Me.Ch2TsMnuItem.Visible = False
        '
        'Ch3TsMnuItem
        '
        Me.Ch3TsMnuItem.Checked = True
        Me.Ch3TsMnuItem.CheckOnClick = True
        Me.Ch3TsMnuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch3TsMnuItem.Name = "Ch3TsMnuItem"
        Me.Ch3TsMnuItem.Size = New System.Drawing.Size(135, 22)
        Me.Ch3TsMnuItem.Text = "Ch&3"
        Me.Ch3TsMnuItem.Visible = False
        '
        'Ch4TsMnuItem
        '
        Me.Ch4TsMnuItem.Checked = True
        Me.Ch4TsMnuItem.CheckOnClick = True
        Me.Ch4TsMnuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch4TsMnuItem.Name = "Ch4TsMnuItem"
        Me.Ch4TsMnuItem.Size = New System.Drawing.Size(135, 22)
        Me.Ch4TsMnuItem.Text = "Ch&4"
        Me.Ch4TsMnuItem.Visible = False
        '
        'Ch5TsMnuItem
        '
        Me.Ch5TsMnuItem.Checked = True
        Me.Ch5TsMnuItem.CheckOnClick = True
        Me.Ch5TsMnuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch5TsMnuItem.Name = "Ch5TsMnuItem"
        Me.Ch5TsMnuItem.Size = New System.Drawing.Size(135, 22)
        Me.Ch5TsMnuItem.Text = "Ch&5"
        Me.Ch5TsMnuItem.Visible = False
        '
        'Ch6TsMnuItem
        '
        Me.Ch6TsMnuItem.Checked = True
        Me.Ch6TsMnuItem.CheckOnClick = True
        Me.Ch6TsMnuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch6TsMnuItem.Name = "Ch6TsMnuItem"
        Me.Ch6TsMnuItem.Size = New System.Drawing.Size(135, 22)
        Me.Ch6TsMnuItem.Text = "Ch&6"
        Me.Ch6TsMnuItem.Visible = False
        '
        'Ch7TsMnuItem
        '
        Me.Ch7TsMnuItem.Checked = True
        Me.Ch7TsMnuItem.CheckOnClick = True
        Me.Ch7TsMnuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch7TsMnuItem.Name = "Ch7TsMnuItem"
        Me.Ch7TsMnuItem.Size = New System.Drawing.Size(135, 22)
        Me.Ch7TsMnuItem.Text = "Ch&7"
        Me.Ch7TsMnuItem.Visible = False
        '
        'Ch8TsMnuItem
        '
        Me.Ch8TsMnuItem.Checked = True
        Me.Ch8TsMnuItem.CheckOnClick = True
        Me.Ch8TsMnuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ch8TsMnuItem.Name = "Ch8TsMnuItem"
        Me.Ch8TsMnuItem.Size = New System.Drawing.Size(135, 22)
        Me.Ch8TsMnuItem.Text = "Ch&8"
        Me.Ch8TsMnuItem.Visible = False
        '
        'RightLabelsToolStripMenuItem
        '
        Me.RightLabelsToolStripMenuItem.Checked = True
        Me.RightLabelsToolStripMenuItem.CheckOnClick = True
        Me.RightLabelsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RightLabelsToolStripMenuItem.Name = "RightLabelsToolStripMenuItem"
        Me.RightLabelsToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.RightLabelsToolStripMenuItem.Text = "&RightLabels"
        Me.RightLabelsToolStripMenuItem.Visible = False
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.mnuLCD, Me.mnuCal, Me.mnuDAC, Me.mnuADC})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(48, 20)
        Me.ToolsMenu.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'mnuLCD
        '
        Me.mnuLCD.Enabled = False
        Me.mnuLCD.Name = "mnuLCD"
        Me.mnuLCD.Size = New System.Drawing.Size(171, 22)
        Me.mnuLCD.Text = "Set &LCD in Control"
        '
        'mnuCal
        '
        Me.mnuCal.Enabled = False
        Me.mnuCal.Name = "mnuCal"
        Me.mnuCal.Size = New System.Drawing.Size(171, 22)
        Me.mnuCal.Text = "&Calibration"
        Me.mnuCal.Visible = False
        '
        'mnuDAC
        '
        Me.mnuDAC.Enabled = False
        Me.mnuDAC.Name = "mnuDAC"
        Me.mnuDAC.Size = New System.Drawing.Size(171, 22)
        Me.mnuDAC.Text = "DAC Calibration"
        Me.mnuDAC.Visible = False
        '
        'mnuADC
        '
        Me.mnuADC.Enabled = False
        Me.mnuADC.Name = "mnuADC"
        Me.mnuADC.Size = New System.Drawing.Size(171, 22)
        Me.mnuADC.Text = "ADC Calibration"
        Me.mnuADC.Visible = False
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.UnitsAndResolutionToolStripMenuItem, Me.InstrumentControlsToolStripMenuItem, Me.MonitorCommsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'UnitsAndResolutionToolStripMenuItem
        '
        Me.UnitsAndResolutionToolStripMenuItem.CheckOnClick = True
        Me.UnitsAndResolutionToolStripMenuItem.Name = "UnitsAndResolutionToolStripMenuItem"
        Me.UnitsAndResolutionToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.UnitsAndResolutionToolStripMenuItem.Text = "&Units and Resolution"
        '
        'InstrumentControlsToolStripMenuItem
        '
        Me.InstrumentControlsToolStripMenuItem.CheckOnClick = True
        Me.InstrumentControlsToolStripMenuItem.Name = "InstrumentControlsToolStripMenuItem"
        Me.InstrumentControlsToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.InstrumentControlsToolStripMenuItem.Text = "&Instrument Controls"
        '
        'MonitorCommsToolStripMenuItem
        '
        Me.MonitorCommsToolStripMenuItem.CheckOnClick = True
        Me.MonitorCommsToolStripMenuItem.Enabled = False
        Me.MonitorCommsToolStripMenuItem.Name = "MonitorCommsToolStripMenuItem"
        Me.MonitorCommsToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.MonitorCommsToolStripMenuItem.Text = "&Monitor Comms"
        Me.MonitorCommsToolStripMenuItem.Visible = False
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(165, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripButton, Me.SaveToolStripButton, Me.toolStripSeparator, Me.Enable, Me.Disable, Me.ToolStripSeparator1, Me.HelpToolStripButton, Me.btDownload, Me.btUpload, Me.btConnected, Me.btDisconnected})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1049, 25)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "&Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Enabled = False
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'Enable
        '
        Me.Enable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Enable.Image = My.Resources.Resources.power_off_20
        Me.Enable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Enable.Name = "Enable"
        Me.Enable.Size = New System.Drawing.Size(23, 22)
        Me.Enable.Text = "Instrument is Disabled click to Enable"
        '
        'Disable
        '
        Me.Disable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Disable.Image = My.Resources.Resources.power_on_20
        Me.Disable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Disable.Name = "Disable"
        Me.Disable.Size = New System.Drawing.Size(23, 22)
        Me.Disable.Text = "Instrument is Enabled click to Disable"
        Me.Disable.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'btDownload
        '
        Me.btDownload.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btDownload.Image = My.Resources.Resources.download
        Me.btDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDownload.Name = "btDownload"
        Me.btDownload.Size = New System.Drawing.Size(23, 22)
        Me.btDownload.Text = "Download computer settings to Instrument"
        '
        'btUpload
        '
        Me.btUpload.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btUpload.Image = My.Resources.Resources.upload
        Me.btUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btUpload.Name = "btUpload"
        Me.btUpload.Size = New System.Drawing.Size(23, 22)
        Me.btUpload.Text = "Upload Instrument settings to computer"
        '
        'btConnected
        '
        Me.btConnected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btConnected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btConnected.Image = My.Resources.Resources.connect_icon
        Me.btConnected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btConnected.Name = "btConnected"
        Me.btConnected.Size = New System.Drawing.Size(23, 22)
        Me.btConnected.Text = "USB Connected, click to disconnect"
        '
        'btDisconnected
        '
        Me.btDisconnected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btDisconnected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btDisconnected.Image = My.Resources.Resources.disconnect_icon
        Me.btDisconnected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDisconnected.Name = "btDisconnected"
        Me.btDisconnected.Size = New System.Drawing.Size(23, 22)
        Me.btDisconnected.Text = "USB disconnected,  click to connect"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.statUSB, Me.StatTime, Me.statOther, Me.tsProgress})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 664)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1049, 22)
        Me.StatusStrip.TabIndex = 11
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'statUSB
        '
        Me.statUSB.DoubleClickEnabled = True
        Me.statUSB.Name = "statUSB"
        Me.statUSB.Size = New System.Drawing.Size(47, 17)
        Me.statUSB.Text = "statUSB"
        '
        'StatTime
        '
        Me.StatTime.Name = "StatTime"
        Me.StatTime.Size = New System.Drawing.Size(10, 17)
        Me.StatTime.Text = "l"
        '
        'statOther
        '
        Me.statOther.Name = "statOther"
        Me.statOther.Padding = New System.Windows.Forms.Padding(50, 0, 0, 0)
        Me.statOther.Size = New System.Drawing.Size(107, 17)
        Me.statOther.Text = "OtherStat"
        '
        'tsProgress
        '
        Me.tsProgress.Name = "tsProgress"
        Me.tsProgress.Size = New System.Drawing.Size(500, 16)
        Me.tsProgress.Step = 1
        Me.tsProgress.Visible = False
        '
        'nuSec
        '
        Me.nuSec.Enabled = False
        Me.nuSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nuSec.Location = New System.Drawing.Point(506, 29)
        Me.nuSec.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nuSec.Name = "nuSec"
        Me.nuSec.Size = New System.Drawing.Size(45, 20)
        Me.nuSec.TabIndex = 20
        Me.nuSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.nuSec, "microSeconds")
        '
        'nmSec
        '
        Me.nmSec.Enabled = False
        Me.nmSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmSec.Location = New System.Drawing.Point(464, 29)
        Me.nmSec.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nmSec.Name = "nmSec"
        Me.nmSec.Size = New System.Drawing.Size(45, 20)
        Me.nmSec.TabIndex = 19
        Me.nmSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.nmSec, "milliSeconds")
        Me.nmSec.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'nSec
        '
        Me.nSec.Enabled = False
        Me.nSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nSec.Location = New System.Drawing.Point(427, 29)
        Me.nSec.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nSec.Name = "nSec"
        Me.nSec.Size = New System.Drawing.Size(40, 20)
        Me.nSec.TabIndex = 18
        Me.nSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.nSec, "Seconds")
        Me.nSec.Value = New Decimal(New Integer() {55, 0, 0, 0})
        '
        'nMin
        '
        Me.nMin.Enabled = False
        Me.nMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nMin.Location = New System.Drawing.Point(390, 29)
        Me.nMin.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nMin.Name = "nMin"
        Me.nMin.Size = New System.Drawing.Size(40, 20)
        Me.nMin.TabIndex = 17
        Me.nMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.nMin, "Minutes")
        '
        'nHours
        '
        Me.nHours.Enabled = False
        Me.nHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nHours.Location = New System.Drawing.Point(353, 29)
        Me.nHours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nHours.Name = "nHours"
        Me.nHours.Size = New System.Drawing.Size(40, 20)
        Me.nHours.TabIndex = 16
        Me.nHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.nHours, "Hours")
        '
        'nDays
        '
        Me.nDays.Enabled = False
        Me.nDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nDays.Location = New System.Drawing.Point(317, 29)
        Me.nDays.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nDays.Name = "nDays"
        Me.nDays.Size = New System.Drawing.Size(40, 20)
        Me.nDays.TabIndex = 15
        Me.nDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.nDays, "Days")
        '
        'bkgDACcal
        '
        Me.bkgDACcal.WorkerReportsProgress = True
        Me.bkgDACcal.WorkerSupportsCancellation = True
        '
        'numGo
        '
        Me.numGo.Enabled = False
        Me.numGo.Image = My.Resources.Resources.arrow_down
        Me.numGo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.numGo.Location = New System.Drawing.Point(551, 27)
        Me.numGo.Name = "numGo"
        Me.numGo.Size = New System.Drawing.Size(22, 22)
        Me.numGo.TabIndex = 21
        Me.numGo.Text = " Send time data to current control"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1049, 686)
        Me.Controls.Add(Me.numGo)
        Me.Controls.Add(Me.nuSec)
        Me.Controls.Add(Me.nmSec)
        Me.Controls.Add(Me.nSec)
        Me.Controls.Add(Me.nMin)
        Me.Controls.Add(Me.nHours)
        Me.Controls.Add(Me.nDays)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMain"
        Me.Text = "PelraNo Model 3800 MultiStim -- "
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        CType(Me.nuSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
