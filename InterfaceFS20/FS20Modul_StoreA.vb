' A Windows Forms control that drives one motorised awning, as its log messages call it, through a
' late-bound communication object. Start loads the configuration from a HouseBaseAccess store,
' fills the labels, builds the device address, caps the timer limits, sets the menu checks, then
' starts the file watcher and the control timer. ExecuteCommand turns _pendingAction into a
' direction of -1, 0 or 1. It sends a command only when that direction changes, then records the
' time and state back in the store. New must run before Start, and Start before ExecuteCommand,
' because each one uses what the previous one set up.
Imports InterfacesAndClasses
Imports InterfacesAndClasses.ActionLog

Partial Public Class FS20Modul_StoreA
    Inherits System.Windows.Forms.UserControl

#Region "Deklarationen"

    Dim _basePathText As String
    ''' <summary>
    ''' Set by Start from the store path and used for every configuration and state read or write.
    ''' If Start has not run, ExecuteCommand fails into its Catch.
    ''' </summary>
    Private _houseBaseAccess As InterfacesAndClasses.HouseBaseAccess
    ''' <summary>
    ''' Passed in by Start and called late-bound; ExecuteCommand calls its Send with a channel of 1,
    ''' the device address and a command string.
    ''' </summary>
    Dim _comInterface As Object
    Public ModulValue As Boolean
    ''' <summary>
    ''' Stays -1 until Start reads InputTimer. Start caps it at 255 but leaves zero or negative
    ''' values unchanged, and _maxLampPos is treated the same way.
    ''' </summary>
    Private _maxHeight As Single = -1
    Private _maxLampPos As Single = -1
    Private _lampPosition As Single
    Private _heightPosition As Single
    Private _lampTarget As Single
    ''' <summary>
    ''' Compared case-insensitively against MUp, MDown and MOff. The default Halt matches none of
    ''' them, so in local mode it leaves the motion state as it was.
    ''' </summary>
    Private _pendingAction As String = "Halt"
    Private _lastAction As String = "Halt"
    ''' <summary>
    ''' Concatenation of the first two comma-separated IOZone fields, for example A1,B2 gives A1B2.
    ''' It is the target of every Send.
    ''' </summary>
    Private _deviceAddress As String
    ''' <summary>
    ''' Shared, so one error handler serves every instance of this control; each instance's Start
    ''' calls its Start again.
    ''' </summary>
    Private Shared _errorHandler As InterfacesAndClasses.ErrorPointer = _
    New ErrorPointer("Error", "FS20Modul_StoreA.vb")

    Dim _status As E_Status = E_Status.Halt

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _valueLabel As System.Windows.Forms.Label
    Friend WithEvents _imageList As System.Windows.Forms.ImageList
    Friend WithEvents _label22 As System.Windows.Forms.Label
    Friend WithEvents _ledOut As InterfacesAndClasses.LED
    Friend WithEvents _ledDataRead As InterfacesAndClasses.LED
    Friend WithEvents _ledDataWrite As InterfacesAndClasses.LED
    Friend WithEvents _dbNameLabel As System.Windows.Forms.Label
    Friend WithEvents _dbPathLabel As System.Windows.Forms.Label
    Friend WithEvents _dbAttributesLabel As System.Windows.Forms.Label
    Friend WithEvents _headerLabel As System.Windows.Forms.Label
    Friend WithEvents _controlPanel As System.Windows.Forms.Panel
    Friend WithEvents _valueCaption As System.Windows.Forms.Label
    Friend WithEvents _emergencyOffCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _autoRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _stateLabel As System.Windows.Forms.Label
    Friend WithEvents _infoLabel As System.Windows.Forms.Label
    Friend WithEvents _downRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _upRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _stopRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _lampPosProgress As InterfacesAndClasses.Progress
    Friend WithEvents _downSignal As System.Windows.Forms.PictureBox
    Friend WithEvents _upSignal As System.Windows.Forms.PictureBox
    Friend WithEvents _statusPicture As System.Windows.Forms.PictureBox
    Friend WithEvents _heightMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents _lampPosMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents _heightCloseItem As System.Windows.Forms.MenuItem
    Friend WithEvents _height10Item As System.Windows.Forms.MenuItem
    Friend WithEvents _height20Item As System.Windows.Forms.MenuItem
    Friend WithEvents _height30Item As System.Windows.Forms.MenuItem
    Friend WithEvents _height40Item As System.Windows.Forms.MenuItem
    Friend WithEvents _height50Item As System.Windows.Forms.MenuItem
    Friend WithEvents _height60Item As System.Windows.Forms.MenuItem
    Friend WithEvents _height70Item As System.Windows.Forms.MenuItem
    Friend WithEvents _height80Item As System.Windows.Forms.MenuItem
    Friend WithEvents _height90Item As System.Windows.Forms.MenuItem
    Friend WithEvents _heightOpenItem As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPosCloseItem As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos10Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos20Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos30Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos40Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos50Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos60Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos70Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos80Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPos90Item As System.Windows.Forms.MenuItem
    Friend WithEvents _lampPosOpenItem As System.Windows.Forms.MenuItem
    Friend WithEvents _ledStatusLDown As InterfacesAndClasses.LED
    Friend WithEvents _ledStatusLUp As InterfacesAndClasses.LED
    Friend WithEvents _ledStatusDown As InterfacesAndClasses.LED
    Friend WithEvents _ledStatusUp As InterfacesAndClasses.LED
    Friend WithEvents _ledStatusHalt As InterfacesAndClasses.LED
    Friend WithEvents _heightProgress As InterfacesAndClasses.Progress
    Friend WithEvents _counterTimer As System.Timers.Timer
    Friend WithEvents _controlTimer As System.Timers.Timer
    Friend WithEvents _displayTimer As System.Timers.Timer
    Friend WithEvents _ctrlLed As InterfacesAndClasses.LED
    Friend WithEvents _fileWatcher As System.IO.FileSystemWatcher
    Friend WithEvents _ads2Caption As System.Windows.Forms.Label
    Friend WithEvents _ads2Label As System.Windows.Forms.Label
    Friend WithEvents _ads1Label As System.Windows.Forms.Label
    Friend WithEvents _ads1Caption As System.Windows.Forms.Label
    Friend WithEvents _backgroundModule As InterfacesAndClasses.ModulBackground

#End Region

#Region "Start"

    ''' <summary>
    ''' Writes to the controls that New created and sets the fields ExecuteCommand depends on. Any
    ''' exception is reported as StoreStartError and skips the remaining steps, so the watcher and
    ''' control timer can stay off.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object)
        ' Initialisiert das Modul und startet die notwendigen Funktionen.
        _errorHandler.Start()

        Try
            ' Initialisierung 
            _houseBaseAccess = New InterfacesAndClasses.HouseBaseAccess(HouseBasePath)
            _comInterface = ComInterface

            ' Anzeige der Informationen im statischen Bereich des Anzeigeelements
            _dbNameLabel.Text = System.IO.Path.GetFileName(HouseBasePath)
            ' Strips the root prefix by position, assuming the path starts with it. For a
            ' 6-character root and path C:\HB\Room\X, the result is Room\X. A path shorter than
            ' the root gives an empty label.
            _dbPathLabel.Text = Mid(HouseBasePath, InterfacesAndClasses.GlobalParameters.HousBaseRoot.Length + 1)
            _dbAttributesLabel.Text = _houseBaseAccess.ListAll()

            ' The store's ID entry titles the panel, with the database file name as the fallback.
            _titleLabel.Text = _houseBaseAccess.ReadText("ID", _dbNameLabel.Text)

            Dim IOS() As String = Split(_houseBaseAccess.ReadText("IOZone", "KG OG"), ",")
            ' Makes sure indices 0 to 2 exist. With the default KG OG, which has no comma, IOS(1)
            ' is Nothing and the address is just KG OG. Fields after the third are dropped.
            ReDim Preserve IOS(2)
            ' Ausgabevariablez zusammenfügen um sie dem Device übergeben zu können
            _deviceAddress = IOS(0) & IOS(1)
            _ads1Label.Text = IOS(0)
            _ads2Label.Text = IOS(1)

            ' Initialisieren der TimerParameter
            _maxHeight = Val(_houseBaseAccess.ReadText("InputTimer", "0"))
            ' Val reads only the leading numeric part and returns 0 for text without one, so the
            ' default 0001 yields 1.
            _maxLampPos = Val(_houseBaseAccess.ReadText("OutputTimer", "0001"))

            If _maxHeight > 255 Then
                _maxHeight = 255
            End If

            If _maxLampPos > 255 Then
                _maxLampPos = 255
            End If

            ' Initialisieren der Dimmer-Modes          
            Dim MCStoredParameter As String = _houseBaseAccess.ReadText("DTMode", "").ToUpper

            ' ToUpper does nothing to digit strings, so these are plain equality checks. Each
            ' known mode checks one height item, only 160 also enables the height progress bar,
            ' and any other value checks none.
            If MCStoredParameter = "640".ToUpper Then
                _height10Item.Checked = True
            ElseIf MCStoredParameter = "320".ToUpper Then
                _height20Item.Checked = True
            ElseIf MCStoredParameter = "160".ToUpper Then
                _heightProgress.Enabled = True
                _height30Item.Checked = True
            ElseIf MCStoredParameter = "040".ToUpper Then
                _height40Item.Checked = True
            End If

            ' Initialisieren der Bedienung
            _lampPosCloseItem.Checked = (_houseBaseAccess.ReadText("Usage", "") <> "")

            ' Initialisieren der File-Systems-Watchers
            _fileWatcher.Path = _houseBaseAccess.HauseBasePath
            _fileWatcher.EnableRaisingEvents = True

            ' Enabled last, so it only starts when every earlier step succeeded.
            _controlTimer.Enabled = True
        Catch ex As Exception

            _errorHandler.RaiseError("StoreStartError", Err.Number, ex.ToString, ex.Source)
        End Try


    End Sub

#End Region

#Region "Datenverarbeitung"

#Region "Motor Control"

    ''' <summary>
    ''' The caller must set _pendingAction first. Errors are reported as StoreLocalError and skip
    ''' every later step, including the store writes.
    ''' </summary>
    Private Sub ExecuteCommand()
        ' Static locals keep their values between calls for this instance and start at 0.
        ' _lastMotion holds the direction last sent to the device.
        Static _motionState As Integer
        Static _lastMotion As Integer

        Try
            Dim ConState As String

            ' An empty NetworkPresent entry selects local handling. Any non-empty value forces
            ' direction 0 and resets _pendingAction to Halt.
            If _houseBaseAccess.ReadText("NetworkPresent", "") = "" Then
                ' Wenn Netzwerk unterbrochen wird nur lokaler Betrieb durchgeführt
                ConState = _pendingAction.ToUpper
                If ConState = "MUp".ToUpper Then
                    ' Only a trimmed DTMaxUp of exactly 255 makes up mean direction 1; any other
                    ' value, including empty, makes it -1.
                    If _houseBaseAccess.ReadText("DTMaxUp", "").Trim = "255" Then
                        _motionState = 1
                    Else
                        _motionState = -1
                    End If
                    ' Start reads this entry back: a non-empty Usage checks the close item of the
                    ' lamp position menu.
                    _houseBaseAccess.WriteText("Usage", "Local")
                    ActionLog.Log(_errorHandler.DisplayName, ActionType.Remote, "Ausfahren der Markise " & _titleLabel.Text & " lokal beobachtet", "")
                ElseIf ConState = "MDown".ToUpper Then
                    ' For down, only the exact text "255" gives -1. Any other DTMaxUp value gives 1.
                    If _houseBaseAccess.ReadText("DTMaxUp", "").Trim = "255" Then
                        _motionState = -1
                    Else
                        _motionState = 1
                    End If
                    _houseBaseAccess.WriteText("Usage", "Local")
                    ActionLog.Log(_errorHandler.DisplayName, ActionType.Remote, "Einfahren der Markise " & _titleLabel.Text & " lokal beobachtet", "")
                ElseIf ConState = "MOff".ToUpper Then
                    _motionState = 0
                    ActionLog.Log(_errorHandler.DisplayName, ActionType.Remote, "Anhalten der Markise " & _titleLabel.Text & " lokal beobachtet", "")
                End If
            Else
                ' Befehl vom HausBus-LAN durchführen
                _motionState = 0
                _pendingAction = "Halt"
                ActionLog.Log(_errorHandler.DisplayName, ActionType.Remote, "Anhalten der Markise " & _titleLabel.Text & " vom HausBus gesehen", "")
            End If

            ' Lit while commands are sent and cleared at the end. If anything in between throws,
            ' it stays lit.
            _ledOut.LEDValue = True

            ' Befehle nur an FS20-Platine senden wenn sich der FS20-Befehl ändert
            ' Anhalten nach Fahrt in Richtung -1
            If _motionState = 0 And _lastMotion = -1 Then
                ' Which stop character is sent depends on the direction that was running.
                ' Afterwards _lastMotion is 0, so a repeated stop sends nothing.
                _comInterface.Send(1L, _deviceAddress, Chr(17))
                _lastMotion = 0
            End If
            ' Anhalten nach Fahrt in Richtung 1
            If _motionState = 0 And _lastMotion = 1 Then
                _comInterface.Send(1L, _deviceAddress, Chr(0))
                _lastMotion = 0
            End If
            ' Fahrt in Richtung -1 starten
            If _motionState = -1 And _lastMotion = 0 Or _motionState = -1 And _lastMotion = 1 Then
                _comInterface.Send(1L, _deviceAddress, HideCursor.DimmMode.MDimmUpAndStop & Chr(255))
                _lastMotion = _motionState
            End If
            ' Fahrt in Richtung 1 starten
            If _motionState = 1 And _lastMotion = 0 Or _motionState = 1 And _lastMotion = -1 Then
                ' Example: MUp with DTMaxUp 255 gives direction 1 while _lastMotion is 0, so this
                ' command is sent and _lastMotion becomes 1. A following MOff then sends Chr(0).
                _comInterface.Send(1L, _deviceAddress, HideCursor.DimmMode.MDimmDownAndStop & Chr(255))
                _lastMotion = _motionState
            End If

            ' Zeit-Stempel
            _houseBaseAccess.WriteText("EventTime", CStr(Now))
            ' ZustandOld is written before _lastAction is updated, so it keeps the previous action.
            _houseBaseAccess.WriteText("ZustandOld", _lastAction)
            _lastAction = _pendingAction
            _houseBaseAccess.WriteText("Zustand", _pendingAction)

            _ledOut.LEDValue = False
        Catch ex As Exception
            ' Fehlermeldungen ausgeben
            _errorHandler.RaiseError("StoreLocalError", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Creates the controls that Start fills, so it must finish before Start is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the component container only on an explicit dispose; the base class call runs
        ' in both cases.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
