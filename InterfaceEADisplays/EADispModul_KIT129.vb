' Holds the Windows Forms designer declarations for a user control that lays out labels, buttons,
' check boxes, picture boxes, LED indicators from InterfacesAndClasses and two timers, plus the
' private state fields the control's logic works with. The constructor builds the control tree
' through InitializeComponent, and Dispose releases the designer component container before
' handing off to the base class. Option Strict On forbids late binding and implicit narrowing, so
' every Object-typed field must be cast before its members can be used.
Option Strict On
Option Explicit On
Imports System.Math
Imports InterfacesAndClasses
Imports System.Drawing
Imports System.Drawing.Point

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EADispModul_KIT129
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field stays Nothing until InitializeComponent assigns it, and reassigning
    ''' one of them moves any Handles-clause handlers to the new instance.
    ''' </summary>
    Friend WithEvents Background As ModulBackground
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' LED comes from the InterfacesAndClasses library, and only the declaration is shown here, so
    ''' nothing about its behaviour can be assumed.
    ''' </summary>
    Friend WithEvents LedPower As InterfacesAndClasses.LED
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents PrevButton As System.Windows.Forms.Button
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents TestButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents IconPicture As System.Windows.Forms.PictureBox
    Friend WithEvents BadgePicture As System.Windows.Forms.PictureBox
    Friend WithEvents AlertPicture As System.Windows.Forms.PictureBox
    Friend WithEvents LedReady As InterfacesAndClasses.LED
    Friend WithEvents LedBusy As InterfacesAndClasses.LED
    Friend WithEvents LedError As InterfacesAndClasses.LED
    Friend WithEvents LedWarning As InterfacesAndClasses.LED
    Friend WithEvents LedOnline As InterfacesAndClasses.LED
    Friend WithEvents LedOffline As InterfacesAndClasses.LED
    Friend WithEvents LedStandby As InterfacesAndClasses.LED
    Friend WithEvents LedMaintenance As InterfacesAndClasses.LED
    Friend WithEvents LedAlarm As InterfacesAndClasses.LED
    Friend WithEvents LedLink As InterfacesAndClasses.LED
    Friend WithEvents LedRun As InterfacesAndClasses.LED
    Friend WithEvents SerialLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents LedTest As InterfacesAndClasses.LED
    Friend WithEvents LED23 As InterfacesAndClasses.LED
    Friend WithEvents ModeLabel As System.Windows.Forms.Label
    Friend WithEvents LedPlayback As InterfacesAndClasses.LED
    Friend WithEvents LedHold As InterfacesAndClasses.LED
    Friend WithEvents LedOut3 As InterfacesAndClasses.LED
    Friend WithEvents LedOut4 As InterfacesAndClasses.LED
    ''' <summary>
    ''' The check boxes share names with some LED fields, but no link between them is made in this
    ''' code.
    ''' </summary>
    Friend WithEvents CBOut1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CBOut3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBOut4 As System.Windows.Forms.CheckBox
    Friend WithEvents LedBuzz As InterfacesAndClasses.LED
    Friend WithEvents Label431 As System.Windows.Forms.Label
    Friend WithEvents CbBuzz As System.Windows.Forms.CheckBox
    Friend WithEvents CbBell As System.Windows.Forms.CheckBox
    Friend WithEvents CBDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents LedDisplay As InterfacesAndClasses.LED
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Indicator1 As System.Windows.Forms.PictureBox
    Friend WithEvents Indicator2 As System.Windows.Forms.PictureBox
    Friend WithEvents Indicator3 As System.Windows.Forms.PictureBox
    Friend WithEvents BtRefresh As System.Windows.Forms.Button
    Friend WithEvents LinkPrgAds As System.Windows.Forms.LinkLabel
    Friend WithEvents TxPanelNr As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxPanelName As System.Windows.Forms.Label
    Friend WithEvents TxFallbackTimer As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can touch these
    ''' controls without marshalling.
    ''' </summary>
    Friend WithEvents SecondTimer As System.Windows.Forms.Timer
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents TxLightTimer As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

#Region "Variablen"

    ''' <summary>
    ''' Both ArrayList fields are created by their initializers, which run before the constructor
    ''' body, so they are never Nothing once the control exists.
    ''' </summary>
    Private _displayLines As ArrayList = New ArrayList()
    ''' <summary>
    ''' Because this is typed Object and Option Strict is on, any member access needs an explicit
    ''' cast first.
    ''' </summary>
    Private _comInterface As Object
    ''' <summary>
    ''' The Integer state fields below have no initializer and start at 0 until some code assigns
    ''' them.
    ''' </summary>
    Private _firstRowCode As Integer
    Private _houseAccess As HouseBaseAccess
    Private _houseList As ArrayList = New ArrayList()
    Private _currentIndex As Integer
    Private _pageCount As Integer
    Private _secondsLeft As Integer
    Private _firstThreshold As Integer
    Private _fallbackSeconds As Integer
    Private _panelIndex As Integer
    Private _displayMode As Integer
    Private _blinkCount As Integer
    ''' <summary>
    ''' Like _comInterface, this Object field needs a cast before use under Option Strict.
    ''' </summary>
    Private _activePanel As Object
    ''' <summary>
    ''' This is the only Boolean with an initializer, so it reads True from construction, while the
    ''' other flags start False.
    ''' </summary>
    Private _isInitialized As Boolean = True
    Private _enabledFlag As Boolean
    Private _isBuzzerOn As Boolean
    Private _autoRefresh As Boolean
    ''' <summary>
    ''' A String field without an initializer starts as Nothing, so code reading it must allow for
    ''' that before any assignment.
    ''' </summary>
    Private _inputBuffer As String

#End Region

    ''' <summary>
    ''' InitializeComponent has to run first, because until it does every control field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on the explicit Dispose path, because managed objects
        ' must not be touched during finalization, and the null check covers a control that never
        ' created one.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call always runs, on both paths, so the base UserControl can release its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
