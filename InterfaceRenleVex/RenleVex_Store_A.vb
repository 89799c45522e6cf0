' Provides a Windows Forms module control that reads its settings from a house-base store when
' started and shows them on its labels, switches and check boxes. Start opens the store, derives
' an up command and a down command from a stored process code, loads the force flags and the two
' limit values, and selects the main-switch mode. Only after all of these are read does it turn on
' the file watcher and the display timer. One error reporter, shared by every instance, collects
' any failure during startup.
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Timers

Imports InterfacesAndClasses
Imports InterfacesAndClasses2.ModuleFilter

Partial Public Class RenleVex_Store_A
    Inherits System.Windows.Forms.UserControl
    Implements IModule

    Private _statusMessage As String
    ''' <summary>
    ''' Created in Start from the given path; every configuration read in Start goes through it.
    ''' </summary>
    Private _houseBase As HouseBaseAccess
    Private _comInterface As Object
    Dim _upperLimit As Single
    Dim _lowerLimit As Single
    Public ModulValue As Boolean
    ''' <summary>
    ''' Filled in Start from stored text and capped at 255.
    ''' </summary>
    Dim _upperLimitValue As Single
    Dim _lowerLimitValue As Single
    Dim _progressValue As Single
    Dim _lampTarget As Single
    Dim _heightTarget As Single
    Dim _titleText As String
    Dim _valueText As String
    Dim _labelText As String
    Dim _forcedSaveRestoreEnabled As Boolean
    Dim _forceDnEnabled As Boolean
    Dim _forceUpEnabled As Boolean
    ''' <summary>
    ''' Derived in Start from the first three characters of the process code; the down command is
    ''' built the same way.
    ''' </summary>
    Dim _upCommand As String
    Dim _downCommand As String
    Dim _processCode As String
    ''' <summary>
    ''' Shared, so all instances of the control report through one reporter.
    ''' </summary>
    Private Shared _errorReporter As ErrorPointer

#Disable Warning IDE1006 ' Benennungsstile
    Friend WithEvents UpAddressLabel As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LedErr As LED
    Friend WithEvents BusUpdateTimerStop As System.Windows.Forms.Timer
    Friend WithEvents DownAddressLabel As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents CBForcedSaveRestore As CheckBox
    Friend WithEvents CBForceDn As CheckBox
    Friend WithEvents CBForceUp As CheckBox
    Friend WithEvents TxProcValues As Label
    Private _operatingStatus As E_Status
#Enable Warning IDE1006 ' Benennungsstile

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents Title As Label
    Friend WithEvents Value As Label
    Friend WithEvents ImageListValue As ImageList
    Friend WithEvents Lable22 As Label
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
    Friend WithEvents CMHeight As ContextMenu
    Friend WithEvents CMLamPos As ContextMenu
    Friend WithEvents MCHeight_Close As MenuItem
    Friend WithEvents MCHeight_10 As MenuItem
    Friend WithEvents MCHeight_20 As MenuItem
    Friend WithEvents MCHeight_30 As MenuItem
    Friend WithEvents MCHeight_40 As MenuItem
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
    Friend WithEvents CounterTimer As Timers.Timer
    Friend WithEvents ControlTimer As System.Timers.Timer
    Friend WithEvents DisplayTimer As Timers.Timer
    Friend WithEvents LedCtrl As LED
    Friend WithEvents FileSystemWatcher As System.IO.FileSystemWatcher
    Friend WithEvents ModulBackground1 As ModulBackground
    Friend WithEvents BusUpdateTimerUD As System.Windows.Forms.Timer

    ''' <summary>
    ''' Runs once, before the type is first used, so the reporter exists before any instance calls
    ''' Start.
    ''' </summary>
    Shared Sub New()
        _errorReporter = New ErrorPointer("", "")
    End Sub

    ''' <summary>
    ''' The designer's controls; the designer part holds no constructor of its own.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the fields from the store at HouseBasePath and keeps a reference to the passed
    ''' communication object.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object) Implements IModule.Start
        ' Started outside the Try so that it is ready to report any failure raised inside the
        ' block.
        _errorReporter.Start()
        Try
            _houseBase = New HouseBaseAccess(HouseBasePath)
            _comInterface = ComInterface
            DBName.Text = Path.GetFileName(HouseBasePath)
            ' Mid is 1-based, so starting one past the root's length keeps only the part after the
            ' root. With a root of 5 characters and a path of 12, the last 7 characters remain.
            DBPath.Text = Mid(HouseBasePath, GlobalParameters.HousBaseRoot.Length + 1)
            DBAttributes.Text = _houseBase.ListAll()
            Title.Text = _houseBase.ReadText("", DBName.Text)
            _processCode = _houseBase.ReadText("", "")
            ' Keeps the first two characters and appends the third character's digit times 2 minus
            ' 1. For a code whose third character is 3, this gives 3*2-1 = 5. Val returns 0 for a
            ' non-digit, which yields -1.
            _upCommand = Mid(_processCode.Trim(), 1, 2) & (Val(Mid(_processCode.Trim(), 3, 1)) * 2 - 1).ToString("")
            UpAddressLabel.Text = _processCode & "" & _upCommand & ""
            ' Reuses the same two leading characters but appends the digit times 2. For a third
            ' character of 3 this gives 6, so the up and down commands differ only in that last
            ' number.
            _downCommand = Mid(_upCommand.Trim(), 1, 2) & (Val(Mid(_processCode.Trim(), 3, 1)) * 2).ToString("")
            DownAddressLabel.Text = _processCode & "" & _downCommand & ""
            _forcedSaveRestoreEnabled = _houseBase.ReadBooleanText("", "")
            _forceDnEnabled = _houseBase.ReadBooleanText("", "")
            _forceUpEnabled = _houseBase.ReadBooleanText("", "")
            ' Val reads only the leading numeric part of the text and returns 0 when there is
            ' none.
            _upperLimitValue = CSng(Val(_houseBase.ReadText("", "")))
            _lowerLimitValue = CSng(Val(_houseBase.ReadText("", "")))
            ' Only the upper bound is enforced, so negative values pass through unchanged.
            If _upperLimitValue > 255 Then
                _upperLimitValue = 255
            End If
            If _lowerLimitValue > 255 Then
                _lowerLimitValue = 255
            End If
            ' Upper-casing both sides makes the comparison ignore case. The first matching branch
            ' wins, and only the auto branch enables ControlTimer. If nothing matches, the radio
            ' buttons keep their designer state.
            Dim mainSwitchSetting As String = _houseBase.ReadText("", "").ToUpper()
            If mainSwitchSetting = "".ToUpper() Then
                MainS_Up.Checked = True
            ElseIf mainSwitchSetting = "".ToUpper() Then
                MainS_Dn.Checked = True
            ElseIf mainSwitchSetting = "".ToUpper() Then
                ControlTimer.Enabled = True
                MainS_Auto.Checked = True
            ElseIf mainSwitchSetting = "".ToUpper() Then
                MainS_Stop.Checked = True
            End If
            EmgOff.Checked = Not (_houseBase.ReadText("", "") = "")
            ' Path is set before EnableRaisingEvents, so the watcher starts on the house-base
            ' folder.
            FileSystemWatcher.Path = _houseBase.HauseBasePath
            FileSystemWatcher.EnableRaisingEvents = True
            ' 190000 ms is 190 seconds; this line only sets the interval and does not start the
            ' timer.
            BusUpdateTimerUD.Interval = 190000
            ' Enabled last, once every field above has been loaded.
            DisplayTimer.Enabled = True
        Catch ex As Exception
            ' Any exception skips the remaining steps, so a failed read leaves the watcher and
            ' display timer off. The reporter receives Err.Number together with the full exception
            ' text.
            _errorReporter.RaiseError("", Err.Number, ex.ToString(), ex.Source)
        End Try
    End Sub
End Class
