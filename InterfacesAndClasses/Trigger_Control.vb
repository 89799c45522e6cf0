' A form control for one trigger: it reads a rule, a value name and settings from a house-base
' path, then polls that value on ProcTimer. When the rule holds, it waits the configured delay and
' then marks the trigger activated and runs its "Prg" script. BlockTimer counts down the block
' period and advances the delay counter, and UpdateTimer reloads parameters. DelayTime is -1 while
' idle and counts BlockTimer ticks once the rule holds. blockedTime suppresses re-activation until
' it reaches zero.
Imports System.IO

Friend Class Trigger_Control

    Private Shared ErrApp As ErrorPointer = New ErrorPointer("Trigger", "Trigger Funktionen")

    Public MyPath As String = ""

    Private blockedTime As Integer
    Private DelayTime As Long = -1

    Private Hacc As HouseBaseAccess

    Private THacc As HouseBaseData.HBNode

    Private TBedingung As String
    Private TWert As String
    Private Prg As String

    ''' <summary>
    ''' Timers are only enabled after LoadParameter and THacc are set, so the first ProcTimer tick
    ''' finds the rule, value name and Values node ready.
    ''' </summary>
    Public Sub New(ByRef HouseBaseAccess As HouseBaseAccess)
        'Wird für jede ausgewählte Funktion gesondert erstellt

        Try
            InitializeComponent()

            Hacc = HouseBaseAccess
            MyPath = Hacc.HauseBasePath
            ToolTip.SetToolTip(CBSim, "Simulation")

            LoadParameter()
            ' The Values node sits two levels above this trigger's path; TWert is looked up in it
            ' as a key name.
            THacc = New HouseBaseData.HBNode(Hacc.HauseBasePath & "\..\..\Values")

            ProcTimer.Enabled = True
            BlockTimer.Enabled = True
            UpdateTimer.Enabled = True

        Catch ex As Exception

            ErrApp.RaiseError("Fehler beim Initialisieren des Triggers", Err.Number, ex.ToString, ex.Source)

        End Try


    End Sub

    ''' <summary>
    ''' Returns True only if the trigger directory exists; otherwise it hides and disables the
    ''' control and stops ProcTimer and BlockTimer. An exception also yields False, which blocks
    ''' evaluation in ProcTimer_Tick.
    ''' </summary>
    Private Function LoadParameter() As Boolean

        Try

            If Directory.Exists(Hacc.HauseBasePath) Then
                Me.Enabled = True
                Me.Visible = True
                ProcTimer.Enabled = True
                BlockTimer.Enabled = True

                TXTopLabel.Text = Hacc.ReadText("Description", Path.GetFileNameWithoutExtension(Hacc.HauseBasePath))

                TBedingung = Hacc.ReadText("Rule", "")
                TxtBedingung.Text = TBedingung

                TWert = Hacc.ReadText("Value", "")
                TxWert.Text = TWert

                Return True

            Else
                ProcTimer.Enabled = False
                BlockTimer.Enabled = False
                Me.Enabled = False
                Me.Visible = False
                Return False

            End If

        Catch ex As Exception

            ErrApp.RaiseError("Fehler beim Landen der Trigger-Parameter", Err.Number, ex.ToString, ex.Source)

        End Try

    End Function


    Private Sub CBSim_CheckedChanged(sender As Object, e As EventArgs) Handles CBSim.CheckedChanged

        TxSimulation.Visible = CBSim.Checked

    End Sub

    Private Sub ProcTimer_Tick(sender As Object, e As EventArgs) Handles ProcTimer.Tick

        Try
            ' LastValue starts at Double.MinValue, so on the first tick the difference is huge and
            ' the rule is evaluated at once.
            Static LastCheck As DateTime = DateTime.MinValue
            Static LastValue As Double = Double.MinValue

            Dim NW As Double

            If CBSim.Checked Then
                NW = Val(TxSimulation.Text)
            Else

                If THacc.ExistsText(TWert) Then
                    NW = Val(THacc.ReadText(TWert, "0", False))
                Else

                    ' Fallback when TWert is not a stored key: names ending in NowAvr, NowMin or
                    ' NowMax take the parent node's ActValue, NowCount gives 1, and anything else
                    ' leaves NW at 0.
                    Dim I As Integer = TWert.IndexOf("Now", StringComparison.CurrentCultureIgnoreCase)

                    If I >= 0 Then
                        If ScriptRunner.StringEndsWith(TWert, "NowAvr", True) OrElse
                            ScriptRunner.StringEndsWith(TWert, "NowMin", True) OrElse
                            ScriptRunner.StringEndsWith(TWert, "NowMax", True) Then
                            NW = Val(THacc.ParentNode.ReadText("ActValue", "0", False))
                        ElseIf ScriptRunner.StringEndsWith(TWert, "NowCount", True) Then
                            NW = 1
                        End If
                    End If

                End If
            End If

            TxValue.Text = NW.ToString("0.00")

            ' Evaluation runs only if the value moved by more than 0.001, a delay is running and
            ' the trigger is not yet activated, or 60 seconds have passed. For example, 20.0 then
            ' 20.0005 with nothing pending skips evaluation until the minute elapses.
            If (Math.Abs(LastValue - NW) > 0.001 Or (DelayTime > 0 And Not Hacc.ReadBooleanText("Activated", "false")) Or DateTime.Now.Subtract(LastCheck).TotalSeconds >= 60.0) AndAlso LoadParameter() Then

                If Not String.IsNullOrWhiteSpace(TBedingung) AndAlso GlobalParameters.ScriptRunner.EvalInternal(GlobalParameters.HousBaseRoot, TBedingung, Nothing, NW, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) Then
                    LedTrue.LEDValue = True
                    ' A delay only starts counting the first time the rule holds; later true
                    ' evaluations keep the running count.
                    If DelayTime < 0 Then DelayTime = 0

                    ' With DelayTime setting 5, the counter goes 0, 1, 2… per BlockTimer tick, and
                    ' activation happens on the first evaluation after it reaches 5.
                    If DelayTime < Val(Hacc.ReadText("DelayTime", "0")) Then
                        LedDelay.LEDValue = True
                    Else
                        LedDelay.LEDValue = False
                        ' Activation fires once per true phase. "Activated" is cleared only when
                        ' the rule turns false, and a pending block period also prevents firing.
                        If Hacc.ReadText("Activated", "false").ToLower.Trim = "false" And blockedTime <= 0 Then
                            Hacc.WriteText("Activated", "true")
                            Hacc.WriteText("LastActivated", Now.ToString())
                            blockedTime = CInt(Val(Hacc.ReadText("BlockTime", "0")))
                            LedPrg.LEDValue = True
                            Prg = (Hacc.ReadText("Prg", ""))
                            If Prg <> "" Then
                                GlobalParameters.ScriptRunner.RunScriptInternal(GlobalParameters.HousBaseRoot, New HouseBaseData.HBNode(Hacc.HauseBasePath), "Prg", Nothing, Nothing, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                            End If
                            LedPrg.LEDValue = False
                        End If
                    End If
                Else
                    ' When the rule is false, the delay counter returns to idle and "Activated" is
                    ' reset, so the next true phase can fire again.
                    DelayTime = -1
                    LedDelay.LEDValue = False
                    LedTrue.LEDValue = False
                    Hacc.WriteText("Activated", "false")
                End If

                LastCheck = DateTime.Now
                LastValue = NW

            End If

        Catch ex As Exception

            ErrApp.RaiseError("Fehler in Triggerfunktion '" & Path.GetFullPath(Hacc.HauseBasePath) & "'", Err.Number, ex.ToString, ex.Source)

        End Try

    End Sub

    Private Sub BlockTimer_Tick(sender As Object, e As EventArgs) Handles BlockTimer.Tick

        Try
            If blockedTime > 0 Then
                ' Counts down one unit per tick and shows the remainder with an "s" suffix.
                blockedTime -= 1
                TxLookTime.Text = blockedTime & "s"
                LedBlock.LEDValue = True
            Else
                LedBlock.LEDValue = False
            End If

            If DelayTime >= 0 Then
                DelayTime += 1
            End If

            ' A negative counter means no delay is running and is shown as dashes.
            If DelayTime < 0 And DelayTime < 10 * 24 * 3600 Then
                txDelayTime.Text = "---"
            Else
                txDelayTime.Text = DelayTime & "s"
            End If


        Catch ex As Exception

            ErrApp.RaiseError("Fehler beim Sperren des Triggers", Err.Number, ex.ToString, ex.Source)

        End Try

    End Sub

    Private Sub UpdateTimer_Tick(sender As Object, e As EventArgs) Handles UpdateTimer.Tick

        ' Re-reads description, rule and value name so edits to the stored settings appear without
        ' recreating the control.
        LoadParameter()

    End Sub
End Class
