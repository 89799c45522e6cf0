' Holds the state and the on-screen controls of a Windows Forms user control that plugs into the
' module system through the IModule interface. Per-instance fields keep height, position, upper
' and lower limits, target height, database name and path, status text and a motor status. Shared
' fields for config text, last update time and an error pointer are common to every instance. The
' remaining fields are WithEvents references to labels, LEDs, check boxes, radio buttons, progress
' bars, context menus and timers, so any method with a matching Handles clause is wired to their
' events automatically.
Imports System.IO
Imports InterfacesAndClasses
Imports System.Timers
Imports System.ComponentModel

Partial Public Class RenleVex_Velux_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    ''' <summary>
    ''' Shared, so one value is seen and overwritten by every instance of the control.
    ''' </summary>
    Private Shared _sharedConfigText As String
    Private Shared _lastUpdateTime As Date
    Private _statusText As String
    Private _houseAccess As HouseBaseAccess

    Private _tagValue As Object
    Friend WithEvents LedNoAckDown As LED
    ''' <summary>
    ''' A public field with no property around it, so any code holding the control can read or
    ''' change it directly.
    ''' </summary>
    Public ModulValue As Boolean

    ''' <summary>
    ''' These Single fields start at 0 until assigned and hold about seven significant decimal
    ''' digits.
    ''' </summary>
    Private _heightValue As Single
    Private _positionValue As Single
    Private _upperLimit As Single
    Private _lowerLimit As Single
    Private _targetHeight As Single
    Private _databaseName As String
    Private _databasePath As String

    ''' <summary>
    ''' A Boolean that stays False until some code sets it.
    ''' </summary>
    Private _saveRestoreFlag As Boolean

#Region "Allg. Variablen"
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    Private _attributesText As String
    Private _titleText As String
    Private _valueText As String
    Private _intValue As Integer


    ''' <summary>
    ''' Built once, when the class is first used, and shared by all instances.
    ''' </summary>
    Private Shared _errorPointer As ErrorPointer = New ErrorPointer("", "")
#End Region

#Region "RenleVex Variablen ..."
    Friend WithEvents LedErr As LED
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents BusUpdateTimerStop As System.Windows.Forms.Timer
    Friend WithEvents LedUpOn As LED
    Friend WithEvents LedDnOn As LED
    Friend WithEvents RückstellTimer As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxRückstell As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxLock As System.Windows.Forms.Label
    Friend WithEvents TxAdsDn As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxAdsUp As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CBForcedSaveRestore As System.Windows.Forms.CheckBox
    Friend WithEvents CBForceDn As System.Windows.Forms.CheckBox
    Friend WithEvents CBForceUp As System.Windows.Forms.CheckBox

#End Region

    ''' <summary>
    ''' An enum field starts at the E_Status member whose value is zero until it is assigned.
    ''' </summary>
    Private _motorStatus As E_Status

    Private _components As IContainer
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Value As System.Windows.Forms.Label
    Friend WithEvents ImageListValue As System.Windows.Forms.ImageList
    Friend WithEvents Lable22 As System.Windows.Forms.Label
    Friend WithEvents LedOut As LED
    Friend WithEvents LedDataRead As LED
    Friend WithEvents LedDataWrite As LED
    Friend WithEvents DBName As Label
    Friend WithEvents DBPath As Label
    Friend WithEvents DBAttributes As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents EmgOff As CheckBox
    Friend WithEvents MainS_Auto As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents MainS_Dn As RadioButton
    Friend WithEvents MainS_Up As RadioButton
    Friend WithEvents MainS_Stop As RadioButton
    Friend WithEvents ProgressLamPos As Progress
    Friend WithEvents SigDn As PictureBox
    Friend WithEvents SigUp As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    ''' <summary>
    ''' Each of these two menus has eleven items: Close, steps of 10 through 90, and Open.
    ''' </summary>
    Friend WithEvents CMHeight As ContextMenu
    Friend WithEvents CMLamPos As ContextMenu
    Friend WithEvents MCHeight_Close As MenuItem
    Friend WithEvents MCHeight_10 As MenuItem
    Friend WithEvents MCHeight_20 As MenuItem
    Friend WithEvents MCHeight_30 As MenuItem
    Friend WithEvents MCHeight_40 As MenuItem
    ''' <summary>
    ''' The 50 step is named MCHeightf_50, unlike its MCHeight_ siblings, so a search for
    ''' MCHeight_50 will not find it.
    ''' </summary>
    Friend WithEvents MCHeightf_50 As MenuItem
    Friend WithEvents MCHeight_60 As MenuItem
    Friend WithEvents MCHeight_70 As MenuItem
    Friend WithEvents MCHeight_80 As MenuItem
    Friend WithEvents MCHeight_90 As MenuItem
    Friend WithEvents MCHeight_Open As MenuItem
    Friend WithEvents MCLamPos_Close As MenuItem
    Friend WithEvents MCLamPos_10 As MenuItem
    Friend WithEvents MCLamPos_20 As MenuItem
    Friend WithEvents MCLamPos_30 As MenuItem
    Friend WithEvents MCLamPos_40 As MenuItem
    Friend WithEvents MCLamPos_50 As MenuItem
    Friend WithEvents MCLamPos_60 As MenuItem
    Friend WithEvents MCLamPos_70 As MenuItem
    Friend WithEvents MCLamPos_80 As MenuItem
    Friend WithEvents MCLamPos_90 As MenuItem
    Friend WithEvents MCLamPos_Open As MenuItem
    Friend WithEvents LedStatLDn As LED
    Friend WithEvents LedStatLUp As LED
    Friend WithEvents LedStatDn As LED
    Friend WithEvents LedStatUp As LED
    Friend WithEvents LedStatHalt As LED
    Friend WithEvents ProgressHeight As Progress
    ''' <summary>
    ''' System.Timers timers raise Elapsed on thread pool threads unless SynchronizingObject is set,
    ''' so a handler that updates these controls must marshal the call to the UI thread.
    ''' </summary>
    Friend WithEvents CounterTimer As Global.System.Timers.Timer
    Friend WithEvents ControlTimer As Global.System.Timers.Timer
    Friend WithEvents DisplayTimer As Global.System.Timers.Timer
    Friend WithEvents LedCtrl As LED

End Class
