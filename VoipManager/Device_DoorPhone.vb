' Partial UserControl for a door phone panel, holding its designer fields, private call and audio
' state, construction and disposal. Text boxes hold line settings such as username, URI, domain,
' proxy, port and number. LED controls, track bars and a progress bar show status and levels,
' while four timers and a hosted ActiveX SIP user agent raise events handled elsewhere in the
' class. The constructor builds the controls first, and Dispose releases the component container
' before the base control.
#Region "Imports"

Imports InterfacesAndClasses
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Device_DoorPhone
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxUsername As System.Windows.Forms.TextBox
    Friend WithEvents TxURI As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxLinename As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxProxy As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxPort As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each LED is declared WithEvents, so Handles clauses elsewhere in the class can subscribe to
    ''' its events.
    ''' </summary>
    Friend WithEvents LedIdle As InterfacesAndClasses.LED
    Friend WithEvents LedRing As InterfacesAndClasses.LED
    Friend WithEvents LedCall As InterfacesAndClasses.LED
    Friend WithEvents LedConnect As InterfacesAndClasses.LED
    Friend WithEvents LedLogOn As InterfacesAndClasses.LED
    Friend WithEvents LedErr As InterfacesAndClasses.LED
    Friend WithEvents LedAutoAccept As InterfacesAndClasses.LED
    Friend WithEvents LedPrg1 As InterfacesAndClasses.LED
    Friend WithEvents TxPrgDTMF As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxLog As System.Windows.Forms.TextBox
    Friend WithEvents LedAccDen As InterfacesAndClasses.LED
    Friend WithEvents BTDevices As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update these
    ''' controls directly without Invoke.
    ''' </summary>
    Friend WithEvents EventTimer As System.Windows.Forms.Timer
    Friend WithEvents BtTest As System.Windows.Forms.Button
    Friend WithEvents ZalvinorSIPUserAgentOCX As AxMiriTra.AxZalvinorSIPUserAgentOCX
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VolBarMic As System.Windows.Forms.TrackBar
    Friend WithEvents VolBarSpk As System.Windows.Forms.TrackBar
    Friend WithEvents CommandTimer As System.Windows.Forms.Timer
    Friend WithEvents TxARCHour As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LedARC As InterfacesAndClasses.LED
    Friend WithEvents TxTitle As System.Windows.Forms.Label
    Friend WithEvents RetryRegisterTimer As System.Windows.Forms.Timer
    Friend WithEvents PBMic As System.Windows.Forms.ProgressBar
    Friend WithEvents RunTimer As System.Windows.Forms.Timer
    Friend WithEvents VolBarAMute As System.Windows.Forms.TrackBar
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CBEchoNoise As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxAGC As System.Windows.Forms.TextBox
    Friend WithEvents BtAGC As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TXAutoHangUp As System.Windows.Forms.TextBox
    Friend WithEvents BtTstRecon As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' This field is Public and not assigned here, so it stays Nothing until it is set from outside
    ''' the control.
    ''' </summary>
    Public MyHacc As HouseBaseAccess

    ''' <summary>
    ''' Numeric fields without initializers start at zero, and Boolean fields start at False on each
    ''' new instance.
    ''' </summary>
    Dim _baseMicVolume As Integer
    Dim _callState As Integer
    Dim _retryCount As Integer
    Dim _echoCancellationEnabled As Boolean
    Dim _agcLevel As Integer
    Dim _isAutoAccept As Boolean
    Dim _dtmfIndex As Integer
    Dim _callDuration As Double
    ''' <summary>
    ''' Only this String field gets an initializer, so _proxyText and _lineText start as Nothing.
    ''' </summary>
    Dim _userText As String = ""
    Dim _portNumber As Integer
    Dim _proxyText As String
    ''' <summary>
    ''' Because this field is Shared, one handler serves every instance of the control.
    ''' </summary>
    Dim Shared _errorHandler As ErrorPointer
    Dim _lineText As String

    Public Sub New()
        InitializeComponent()
        ' Because the field is Shared, each new control replaces the handler that all existing
        ' instances see.
        _errorHandler = New ErrorPointer("Device_DoorPhone", "VoipManager")
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left untouched.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
