Imports InterfacesAndClasses

''' <summary>
''' The members the other parts of this class use and that were missing: the controls
''' InitializeComponent creates, and the state of the main unit the received registers and the
''' stored rules set.
''' </summary>
Partial Public Class RenleVexTS_Store_Smpl_Xt
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    Private components As System.ComponentModel.IContainer
    Friend WithEvents MainS_Dn_Wip As System.Windows.Forms.RadioButton
    Friend WithEvents MainS_Dn_T As System.Windows.Forms.RadioButton
    Friend WithEvents MainS_UpT As System.Windows.Forms.RadioButton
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CBForcedSaveRestore As System.Windows.Forms.CheckBox
    Friend WithEvents CBForceDn As System.Windows.Forms.CheckBox
    Friend WithEvents CBForceUp As System.Windows.Forms.CheckBox

    Private Topic As String
    Private Status As E_Status

    ''' <summary>
    ''' Swaps the up and down fields of the switch word; not set anywhere, so they are read as
    ''' wired.
    ''' </summary>
    Private SwitchWordInHigh As Boolean

    ''' <summary>
    ''' The switch inputs (0 or 1) from the OR and TR registers, the state and position (0, 128
    ''' or 255) they give, and the last up and down rules taken from the store.
    ''' </summary>
    Private Up_Switches, Dn_Switches, LimitUp, LimitDn As Byte
    Private MainUnit_State As String
    Private MainUnit_PositionInput As Integer
    Private MNUpVal, MNDnVal As Integer
    Private wasSync As Boolean

End Class
