Imports InterfacesAndClasses

''' <summary>
''' The members the other parts of this class use and that were missing: the controls
''' InitializeComponent creates, and the state the received registers and the stored target set.
''' </summary>
Partial Public Class RenleVexTS_Store_Smpl_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TxValInOR As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxValInTR As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtTest As System.Windows.Forms.LinkLabel
    Friend WithEvents SigUp As System.Windows.Forms.PictureBox
    Friend WithEvents SigDn As System.Windows.Forms.PictureBox
    Friend WithEvents LedCalc As InterfacesAndClasses.LED
    Friend WithEvents ProgressHeight As InterfacesAndClasses.Progress
    Friend WithEvents LedQuer As InterfacesAndClasses.LED
    Friend WithEvents LedIn As InterfacesAndClasses.LED
    Friend WithEvents LedErr As InterfacesAndClasses.LED
    Friend WithEvents CBForcedSaveRestore As System.Windows.Forms.CheckBox
    Friend WithEvents CBForceDn As System.Windows.Forms.CheckBox
    Friend WithEvents CBForceUp As System.Windows.Forms.CheckBox

    Private ModuleText As String
    Private DirectionText As String
    Private Status As E_Status

    ''' <summary>
    ''' Swaps the meaning of the up and down inputs; not set anywhere, so the inputs are read as
    ''' wired.
    ''' </summary>
    Private SwapDirection As Boolean

    ''' <summary>
    ''' The end switches (0 or 1) from the TR register, the height they give (0, 128 or 255) and
    ''' the last target taken from the store.
    ''' </summary>
    Private LimitUp, LimitDn As Byte
    Private CurrentHeight As Integer
    Private TargetValue As Integer
    Private ORMissing As Boolean

End Class
