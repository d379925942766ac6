' Declares the controls and state of the application's main window: a menu strip, a toolbar, a
' status strip with a progress bar, a row of numeric up-down boxes with a button, a background
' worker and a print dialog. Each control is a WithEvents field, so handler methods elsewhere in
' the partial class can bind to it with Handles clauses. Beside the controls, the form keeps USB
' state: a WinUsbDevice, a DeviceManagement helper, a device path, a notification handle and a
' GUID constant. The constructor runs InitializeComponent, and Dispose releases the component
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to one of these fields moves every
    ''' Handles-bound handler to the new instance, so replace the control this way rather than by
    ''' adding a second one.
    ''' </summary>
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveFlash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuPasteAllChan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ch1TsMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ch2TsMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ch3TsMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ch4TsMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ch5TsMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ch6TsMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ch7TsMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ch8TsMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLCD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentControlsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonitorCommsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Enable As System.Windows.Forms.ToolStripButton
    Friend WithEvents Disable As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' These six boxes and numGo below form one input group; any handler that reads them must do so
    ''' after InitializeComponent has created them.
    ''' </summary>
    Friend WithEvents nuSec As System.Windows.Forms.NumericUpDown
    Friend WithEvents nmSec As System.Windows.Forms.NumericUpDown
    Friend WithEvents nSec As System.Windows.Forms.NumericUpDown
    Friend WithEvents nMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents nHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents nDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents numGo As System.Windows.Forms.Button
    Friend WithEvents UnitsAndResolutionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuDAC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuADC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents statOther As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a pool thread, so any handler that touches the
    ''' controls here must do it through ProgressChanged, RunWorkerCompleted or Invoke.
    ''' </summary>
    Friend WithEvents bkgDACcal As System.ComponentModel.BackgroundWorker
    Friend WithEvents tsProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents btUpload As System.Windows.Forms.ToolStripButton
    Friend WithEvents btConnected As System.Windows.Forms.ToolStripButton
    Friend WithEvents btDisconnected As System.Windows.Forms.ToolStripButton
    Friend WithEvents RightLabelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCopyChan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPasteChan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog

    ''' <summary>
    ''' Its type is this same form class, so it can point at another instance of the main window or
    ''' at this one.
    ''' </summary>
    Friend frmMy As Model3800.frmMain
    ''' <summary>
    ''' Friend, so other types in the assembly can read or set this flag; it starts as False for
    ''' every new form.
    ''' </summary>
    Friend endback As Boolean = False
    ''' <summary>
    ''' The GUID is kept as a string constant, so any code that needs a Guid value has to parse it.
    ''' </summary>
    Private Const GUID_STRING As String = "{9413553c-6004-4109-beab-5823e07ab7ad}"
    ''' <summary>
    ''' Field initializers like this one run during construction before InitializeComponent, so the
    ''' USB object is already present when the controls are created.
    ''' </summary>
    Friend myUSB As New WinUsbDevice
    ''' <summary>
    ''' An IntPtr field starts as IntPtr.Zero, and it stays there until code stores a handle in it.
    ''' </summary>
    Private deviceNotificationHandle As IntPtr
    ''' <summary>
    ''' This is built with the form and lives as long as the form does, just like myUSB.
    ''' </summary>
    Private myDeviceManagement As New DeviceManagement
    ''' <summary>
    ''' Initialised to a string instead of Nothing, so string methods can be called on it before a
    ''' path is stored.
    ''' </summary>
    Private myDevicePathName As String = ""

    ''' <summary>
    ''' The controls do not exist until InitializeComponent returns, so any setup code added here
    ''' has to come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed if releasing the components
        ' throws.
        Try
            ' The disposing flag is False on the finalizer path, and managed components are then
            ' left alone; components stays Nothing when the designer added no component that needs
            ' the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form release its window handle and child
            ' controls in the same way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
