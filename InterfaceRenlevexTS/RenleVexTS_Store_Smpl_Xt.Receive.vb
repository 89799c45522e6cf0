' Links a settings store and a register interface for the main unit: a timer polls stored rule
' values and turns changes into button actions, while RecieveProto decodes incoming switch and
' limit bits into a direction state, a slider position and stored status. Both paths share the DBa
' store, the MNUpVal field and the LED indicators. The timer resets each handled rule to the
' neutral value 128, so the next write counts as a new change.
Imports InterfacesAndClasses

Partial Public Class RenleVexTS_Store_Smpl_Xt
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    '===================================================
    '============= MainUnit Items ================
    '===================================================

    Private Sub TimerTickEvent()
        ' One Try covers the whole tick, so a failing read or button handler goes to ErrorHandler
        ' instead of stopping the timer. The watchdog stamp is skipped for that tick.
        Try
            ' Rule handling runs only while no Controller entry is stored. The watchdog stamp
            ' below is written on every successful tick regardless.
            If DBa.ReadText("Controller", "") = "" Then
                ' A force flag counts as set when its saved-rule key holds any non-blank text.
                CBForceDn.Checked = DBa.ReadText("MnUnDnConv", "").Trim <> ""
                CBForceUp.Checked = DBa.ReadText("MnUnUpConv", "").Trim <> ""
                CBForcedSaveRestore.Checked = DBa.ReadBooleanText("MnUnSave", True)

                If CBForceUp.Checked Or CBForceDn.Checked Then
                    ' On the first forced tick, the current rules are copied into the MnUn*Conv
                    ' keys and SettingsIsConverted marks the copy. Later ticks keep that copy
                    ' instead of overwriting it with forced values.
                    If Not DBa.ReadBooleanText("SettingsIsConverted", False) Then
                        DBa.WriteText("MnUnUpConv", DBa.ReadText("MainUpRule", ""))
                        DBa.WriteText("MnUnDnConv", DBa.ReadText("MainDnRule", ""))
                        DBa.WriteText("SettingsIsConverted", True)
                    End If
                    ' Forced down pins MainDnRule to 0 and forced up pins MainUpRule to 255.
                    ' Because the handling below resets rules to 128, these are rewritten on every
                    ' tick while forcing lasts.
                    If (CBForceDn.Checked) And Not Val(DBa.ReadText("MainDnRule", "")) = 0 Then DBa.WriteText("MainDnRule", CStr(0))
                    If (CBForceUp.Checked) And Not Val(DBa.ReadText("MainUpRule", "")) = 255 Then DBa.WriteText("MainUpRule", CStr(255))
                ElseIf DBa.ReadBooleanText("SettingsIsConverted", True) AndAlso CBForcedSaveRestore.Checked Then
                    DBa.WriteText("MainUpRule", DBa.ReadText("MnUnUpConv", ""))
                    DBa.WriteText("MainDnRule", DBa.ReadText("MnUnDnConv", ""))
                    DBa.WriteText("SettingsIsConverted", False)
                End If
                'Main Up Scripting
                If MNUpVal <> Val(DBa.ReadText("MainUpRule", CStr(128))) Then
                    LedDataRead.LEDValue = True
                    MNUpVal = CInt(Val(DBa.ReadText("MainUpRule", CStr(128))))
                    ' Example: 200 calls ButClick, 50 calls ButClick1, 128 does nothing, -5 calls
                    ' ButOnsendSt, and -10 or lower does nothing.
                    If MNUpVal >= 0 Then
                        If MNUpVal > 128 Then ButClick()
                        If MNUpVal < 128 Then ButClick1()
                    ElseIf MNUpVal > -10 Then
                        ButOnsendSt()
                    End If
                    ' Resetting both the field and the stored rule to 128 makes the rule a
                    ' one-shot command, so writing the same value again later is still seen as a
                    ' change.
                    MNUpVal = 128
                    DBa.WriteText("MainUpRule", CStr(128))
                ElseIf MNDnVal <> Val(DBa.ReadText("MainDnRule", CStr(128))) Then
                    LedDataRead.LEDValue = True
                    MNDnVal = CInt(Val(DBa.ReadText("MainDnRule", CStr(128))))
                    If MNDnVal >= 0 Then
                        If MNDnVal > 128 Then ButPushTo()
                        If MNDnVal < 128 Then ButPushTo1()
                    ElseIf MNDnVal > -10 Then
                        ButPushTo2()
                    End If
                    MNDnVal = 128
                    DBa.WriteText("MainDnRule", CStr(128))
                End If
                LedDataRead.LEDValue = False
            End If

            ' Stamped even when a Controller is set, so the timer's activity stays visible in the
            ' store.
            DBa.WriteText("WatchdogReset", Now())
        Catch ex As Exception
            ErrorHandler.RaiseError("Interface_Startup_Errors", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub TimerTick(ByVal o As System.Object, ByVal e As System.EventArgs) Handles FileSystemWatchTimer.Tick
        TimerTickEvent()
    End Sub

    ''' <summary>
    ''' Returns True whenever it completes. Only the OR register at StBlockAdr and the TR register
    ''' at BusBlockAdr update inputs, but the state, position and script steps run on every call
    ''' using the last decoded values.
    ''' </summary>
    Public Function RecieveProto(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean
        LedErr.LEDValue = False
        If Registertype = RenleVexTS_Interface.e_Regtype.Reg_OR And Address = StBlockAdr Then
            LedIn.LEDValue = True
            ' SwitchWordInHigh swaps which mask feeds the up switches and which feeds the down
            ' switches. CByte raises an overflow if a masked and shifted value exceeds 255.
            If Not SwitchWordInHigh Then
                Up_Switches = CByte((Value And RelOutCh) >> RelOutBitPos)
                Dn_Switches = CByte((Value And Rel4LedCh) >> Rel4LedBitPos)
            Else
                Dn_Switches = CByte((Value And RelOutCh) >> RelOutBitPos)
                Up_Switches = CByte((Value And Rel4LedCh) >> Rel4LedBitPos)
            End If
            TxValInOR.Text = "Up_Sw: " & CStr(Up_Switches) & "    Dn_Sw: " & CStr(Dn_Switches)
            wasSync = False
        End If
        If Registertype = RenleVexTS_Interface.e_Regtype.Reg_TR And Address = BusBlockAdr Then
            LedIn.LEDValue = True
            If Not SwitchWordInHigh Then
                ' Bits 0 and 1 carry the limits. For example, Value 2 without the swap gives
                ' LimitUp 0 and LimitDn 1.
                LimitUp = CByte((Value And 1) >> 0)
                LimitDn = CByte((Value And 2) >> 1)
            Else
                LimitDn = CByte((Value And 1) >> 0)
                LimitUp = CByte((Value And 2) >> 1)
            End If
            TxValInTR.Text = "MO_Sw: " & CStr(LimitUp) & "    MS_Sw: " & CStr(LimitDn)
        End If
        ' Up and down both set, or values other than 0 and 1, match no case and leave the previous
        ' state and signals unchanged.
        If Up_Switches = 1 And Dn_Switches = 0 Then
            MainUnit_State = "GoUP"
            SigUp.Visible = True
            SigDn.Visible = False
        End If
        If Up_Switches = 0 And Dn_Switches = 1 Then
            MainUnit_State = "GoDN"
            SigUp.Visible = False
            SigDn.Visible = True
        End If
        If Up_Switches = 0 And Dn_Switches = 0 Then
            MainUnit_State = "Halt"
            SigUp.Visible = False
            SigDn.Visible = False
        End If
        LedCalc.LEDValue = True
        ' Fader switches set the position only while halted. LimitDn is checked last, so it wins
        ' when both are set.
        If Up_Switches = 0 And Dn_Switches = 0 Then
            MainUnit_PositionInput = 128
            If LimitUp > 0 Then MainUnit_PositionInput = 255
            If LimitDn > 0 Then MainUnit_PositionInput = 0
        Else
            ' While moving, the position reads as the middle value 128 whatever the limits are.
            MainUnit_PositionInput = 128
        End If
        LedCalc.LEDValue = False
        ProgressHeight.ProgressValue = MainUnit_PositionInput
        DBa.WriteText("MainSliderPosition", CStr(MainUnit_PositionInput))
        ' Only the end positions are recorded as the last stop; 128 leaves LastStopPosition
        ' unchanged.
        If MainUnit_PositionInput = 255 Then DBa.WriteText("LastStopPosition", "GoUP")
        If MainUnit_PositionInput = 0 Then DBa.WriteText("LastStopPosition", "GoDn")


        '---------------------------------------------------

        Static ScriptRunner As New InterfacesAndClasses.ScriptRunner
        Dim NewScript As String = DBa.ReadText("ChangedValueScript", "")
        ' A non-empty stored script runs on every call, with MNUpVal as its input; negative values
        ' skip it.
        If NewScript <> "" And MNUpVal >= 0 Then
            ScriptRunner.Value = MNUpVal
            ScriptRunner.RunScript(NewScript)
        End If
        LedIn.LEDValue = False
        Return True
    End Function

    Public Sub New()
        ' Topic and the initial halt state are set before the designer code builds the controls.
        Topic = "TS Status"
        MainUnit_State = "Halt"
        Status = E_Status.Halt

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent() - Aufruf hinzu.

    End Sub

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' Designer components are disposed only on an explicit Dispose, not during finalization.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If

        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls.
    ''' </summary>
    Friend WithEvents Value As System.Windows.Forms.Label
    Friend WithEvents ImageListValue As System.Windows.Forms.ImageList
    Friend WithEvents LedDataRead As InterfacesAndClasses.LED
    Friend WithEvents LedDataWrite As InterfacesAndClasses.LED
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
End Class
