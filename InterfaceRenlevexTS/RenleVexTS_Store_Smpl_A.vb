' Shows and drives one up/down actuator as a user control, using the shared store HouseBase for
' both its settings and its output. RecieveProto takes register values from the RenleVexTS
' interface, decodes the up/down input bits and the limit bits, derives a height of 0, 128 or 255,
' writes it to HouseBase and runs a stored script. UpdateData runs on each tick of
' FileSystemWatchTimer and polls HouseBase for force flags and a new target. When the target
' changes, it pulses the outputs. Both paths share TargetValue: UpdateData sets it, and
' RecieveProto hands it to the script runner.
Imports InterfacesAndClasses.Functions
Imports InterfacesAndClasses

Partial Public Class RenleVexTS_Store_Smpl_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

#Region "Design Screen"
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Value As System.Windows.Forms.Label
    Friend WithEvents ImageListValue As System.Windows.Forms.ImageList
    Friend WithEvents LedOut As InterfacesAndClasses.LED
    Friend WithEvents LedDataRead As InterfacesAndClasses.LED
    Friend WithEvents LedDataWrite As InterfacesAndClasses.LED
    Friend WithEvents DBName As System.Windows.Forms.Label
    Friend WithEvents DBPath As System.Windows.Forms.Label
    Friend WithEvents DBAttributes As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EmgOff As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MainS_Dn As System.Windows.Forms.RadioButton
    Friend WithEvents MainS_Up As System.Windows.Forms.RadioButton
    Friend WithEvents MainS_Stop As System.Windows.Forms.RadioButton
    Friend WithEvents CMHeight As System.Windows.Forms.ContextMenu
    Friend WithEvents CMLamPos As System.Windows.Forms.ContextMenu
    Friend WithEvents MCHeight_Close As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_10 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_20 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_30 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_40 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeightf_50 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_60 As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' State is set before InitializeComponent, so these fields already hold their start values
    ''' when the designer controls are created.
    ''' </summary>
    Public Sub New()
        ModuleText = ""
        DirectionText = ""
        Status = E_Status.Halt
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The whole update is gated by the first HouseBase comparison; the timestamp write at the end
    ''' runs on every call unless an exception occurs first.
    ''' </summary>
    Private Sub UpdateData()
        Try
            If HouseBase.ReadText("", "") = "" Then
                ' A force flag counts as on when its stored text is not blank after trimming.
                CBForceDn.Checked = Not (HouseBase.ReadText("", "").Trim() = "")
                CBForceUp.Checked = Not (HouseBase.ReadText("", "").Trim() = "")
                CBForcedSaveRestore.Checked = HouseBase.ReadBooleanText("", "")
                If CBForceUp.Checked Or CBForceDn.Checked Then
                    If Not HouseBase.ReadBooleanText("", "") Then
                        HouseBase.WriteText("", HouseBase.ReadText("", ""))
                        HouseBase.WriteText("", HouseBase.ReadText("", ""))
                        HouseBase.WriteText("", "")
                    End If
                    ' The forced value is written only when it differs from the stored one, so
                    ' repeated ticks don't rewrite an unchanged entry.
                    If CBForceDn.Checked And Not (Val(HouseBase.ReadText("", "")) = 0) Then
                        HouseBase.WriteText("", CStr(0))
                    End If
                    If CBForceUp.Checked And Not (Val(HouseBase.ReadText("", "")) = 255) Then
                        HouseBase.WriteText("", CStr(255))
                    End If
                ElseIf HouseBase.ReadBooleanText("", "") AndAlso CBForcedSaveRestore.Checked Then
                    HouseBase.WriteText("", HouseBase.ReadText("", ""))
                    HouseBase.WriteText("", HouseBase.ReadText("", ""))
                    HouseBase.WriteText("", "")
                End If
                ' Val yields 0 for non-numeric text, so unreadable content acts as target 0. With
                ' TargetValue 128 nothing pulses, 200 calls PulseOut, 50 calls PulseIn, -5 calls
                ' PulseOutAndIn, and -10 or lower does nothing.
                If TargetValue <> Val(HouseBase.ReadText("", "")) Then
                    LedDataRead.LEDValue = True
                    TargetValue = CInt(Val(HouseBase.ReadText("", "")))
                    If TargetValue >= 0 Then
                        If TargetValue > 128 Then
                            PulseOut()
                        End If
                        If TargetValue < 128 Then
                            PulseIn()
                        End If
                    ElseIf TargetValue > -10 Then
                        PulseOutAndIn()
                    End If
                    LedDataRead.LEDValue = False
                End If
            End If
            ' Written on every tick, even when the gate above skipped the update.
            HouseBase.WriteText("", CStr(Now))
        Catch ex As Exception
            ErrorHandler.RaiseError("", Err.Number, ex.ToString(), ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' The timer is the only driver of UpdateData, so polling follows the timer interval.
    ''' </summary>
    Private Sub UpdateTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileSystemWatchTimer.Tick
        UpdateData()
    End Sub

    ''' <summary>
    ''' Decodes one register value; any register type or address that doesn't match leaves the
    ''' stored inputs and limits unchanged, but the height and script steps below still run.
    ''' </summary>
    Public Function RecieveProto(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UShort) As Boolean
        LedErr.LEDValue = False
        If Registertype = RenleVexTS_Interface.e_Regtype.Reg_OR And Address = ORAddress Then
            LedIn.LEDValue = True
            ' SwapDirection only swaps which decoded field is treated as up and which as down; the
            ' masks and shifts stay the same.
            If Not SwapDirection Then
                UpInput = CByte((Value And OutMask) >> OutBit)
                DownInput = CByte((Value And InMask) >> InBit)
            Else
                DownInput = CByte((Value And OutMask) >> OutBit)
                UpInput = CByte((Value And InMask) >> InBit)
            End If
            TxValInOR.Text = "" & CStr(UpInput) & "" & CStr(DownInput)
            ORMissing = False
        End If
        If Registertype = RenleVexTS_Interface.e_Regtype.Reg_TR And Address = TRAddress Then
            LedIn.LEDValue = True
            If Not SwapDirection Then
                ' Bit 0 and bit 1 are the limit flags; for example Value 2 without swap gives
                ' LimitUp 0 and LimitDn 1.
                LimitUp = CByte((Value And 1) >> 0)
                LimitDn = CByte((Value And 2) >> 1)
            Else
                LimitDn = CByte((Value And 1) >> 0)
                LimitUp = CByte((Value And 2) >> 1)
            End If
            TxValInTR.Text = "" & CStr(LimitUp) & "" & CStr(LimitDn)
        End If
        ' Any other combination, such as both inputs at 1, leaves DirectionText and the indicators
        ' as they were.
        If UpInput = 1 And DownInput = 0 Then
            DirectionText = ""
            SigUp.Visible = True
            SigDn.Visible = False
        End If
        If UpInput = 0 And DownInput = 1 Then
            DirectionText = ""
            SigUp.Visible = False
            SigDn.Visible = True
        End If
        If UpInput = 0 And DownInput = 0 Then
            DirectionText = ""
            SigUp.Visible = False
            SigDn.Visible = False
        End If
        LedCalc.LEDValue = True
        ' A moving drive always reads 128; at rest, a set limit moves it to 255 or 0, and since
        ' LimitDn is checked last, 0 wins when both limits are set.
        If UpInput = 0 And DownInput = 0 Then
            CurrentHeight = 128
            If LimitUp > 0 Then
                CurrentHeight = 255
            End If
            If LimitDn > 0 Then
                CurrentHeight = 0
            End If
        Else
            CurrentHeight = 128
        End If
        LedCalc.LEDValue = False
        ProgressHeight.ProgressValue = CurrentHeight
        HouseBase.WriteText("", CStr(CurrentHeight))
        ' The endpoints get an extra write beyond the plain height value.
        If CurrentHeight = 255 Then
            HouseBase.WriteText("", "")
        End If
        If CurrentHeight = 0 Then
            HouseBase.WriteText("", "")
        End If
        HouseBase.WriteText("", "")
        HouseBase.WriteText("", "")
        Dim Script As String
        ' A Static local is created on the first call and then reused by later calls on this
        ' control.
        Static Runner As New InterfacesAndClasses.ScriptRunner()
        Script = HouseBase.ReadText("", "")
        ' The script runs only when it is non-empty and TargetValue is not negative, so a negative
        ' target from UpdateData suppresses it.
        If Not (Script = "") And TargetValue >= 0 Then
            Runner.Value = TargetValue
            Runner.RunScript(Script)
        End If
        LedIn.LEDValue = False
        ' Returns True on every path, so callers cannot tell a matched register from an ignored
        ' one.
        Return True
    End Function
End Class
