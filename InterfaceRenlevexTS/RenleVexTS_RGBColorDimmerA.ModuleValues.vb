' Connects an RGB dimmer module to a key-value store reached through TimerHouseBase and to a
' register interface, and shows the module's state on a form. ReadModulValue reads the stored
' outputs and set values from the store. When they differ, it sends the set values through
' WriteModulValue to the registers and writes them back to the store. It may then run a script,
' and it rereads the store to refresh the color swatch, the image and the progress bars.
' WriteModulValue scales each color by the brightness value H before sending it, and RecieveProto
' takes incoming Reg_OR values and compares them with the current outputs.
Imports System.Drawing
Imports System.ComponentModel
Imports InterfacesAndClasses
Partial Public Class RenleVexTS_RGBColorDimmerA
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    ''' <summary>
    ''' While this is True, ReadModulValue pushes the set values on each call, even when the stored
    ''' outputs already match them.
    ''' </summary>
    Private InitSuccesfully As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the designer's component list only on an explicit dispose, not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


#Region "read Value from Module"
    Private Sub ReadModulValue()

        ' The timer's state is saved here so that both the normal path and the outer error handler
        ' can restore it.
        Dim TempFSW As Boolean = Me.FileSystemWatchTimer.Enabled
        Try

            LedDataRead.LEDValue = True
            ' The timer is paused while values are read and written, and its earlier state is put
            ' back near the end, or in the outer handler when an error ends the update early.
            Me.FileSystemWatchTimer.Enabled = False

            ' Without a store there is nothing to read, so the method leaves before any field is
            ' changed.
            If TimerHouseBase Is Nothing Then
                Exit Sub
            End If


            Me.ModulValue_R = Val(TimerHouseBase.ReadText("Output_R", "0"))
            Me.ModulValue_G = Val(TimerHouseBase.ReadText("Output_G", "0"))
            Me.ModulValue_B = Val(TimerHouseBase.ReadText("Output_B", "0"))
            Me.ModulValue_H = Val(TimerHouseBase.ReadText("Value_H", "0"))

            ' Val takes the leading number of the stored text (non-numeric text gives 0), and
            ' CByte requires 0–255. Text such as "300" makes CByte throw, and the outer handler
            ' catches it, restores the timer and skips the rest.
            Dim tmpSet_R As Integer = CByte(Val(TimerHouseBase.ReadText("SetValue_R", "0")))
            Dim tmpSet_G As Integer = CByte(Val(TimerHouseBase.ReadText("SetValue_G", "0")))
            Dim tmpSet_B As Integer = CByte(Val(TimerHouseBase.ReadText("SetValue_B", "0")))
            Dim tmpSet_H As Integer = CByte(Val(TimerHouseBase.ReadText("SetValue_H", "0")))
            Dim tmpSpeed As Integer = CByte(Val(TimerHouseBase.ReadText("Setup_Speed", "0")))

            ' Any non-empty ValueMaxCountToZero replaces the stored brightness with 0 and the
            ' displayed speed with 255.
            If TimerHouseBase.ReadText("ValueMaxCountToZero", "") <> "" Then
                tmpSet_H = 0
                tmpSpeed = 255

            End If

            ActionLog.Log(errpointer.DisplayName, ActionLog.ActionType.eDebug, Title.Text & " read values :H- " & ModulValue_H & " S-  " & tmpSet_H & " P-  " & tmpSpeed & "", "")

            Try

                ' Or evaluates every comparison. The update runs when any stored output or the
                ' brightness differs from its set value, or while InitSuccesfully is True.
                If ((ModulValue_R <> tmpSet_R) Or (ModulValue_G <> tmpSet_G) Or (ModulValue_B <> tmpSet_B) Or (ModulValue_H <> tmpSet_H) Or Me.InitSuccesfully) Then
                    Me.TmpSetVal_R = tmpSet_R
                    Me.TmpSetVal_G = tmpSet_G
                    Me.TmpSetVal_B = tmpSet_B

                    TxSetVal_R.Value = tmpSet_R
                    TxSetVal_G.Value = tmpSet_G
                    TxSetVal_B.Value = tmpSet_B
                    TxSetVal_H.Value = tmpSet_H

                    ' WriteModulValue reads the TxSetVal controls, so they must be filled before
                    ' this call.
                    WriteModulValue()
                    TimerHouseBase.WriteText("SetValue_R", tmpSet_R)
                    TimerHouseBase.WriteText("SetValue_G", tmpSet_G)
                    TimerHouseBase.WriteText("SetValue_B", tmpSet_B)
                    TimerHouseBase.WriteText("SetValue_H", tmpSet_H)
                    TimerHouseBase.WriteText("ChangeTime", Now)
                End If

                Dim cScript As String = ""

                cScript = TimerHouseBase.ReadText("CallScript", "")
                If cScript <> "" Then
                    ' Static keeps one ScriptRunner alive across calls on this instance instead of
                    ' creating one per script.
                    Static sr As ScriptRunner = New ScriptRunner
                    ' An empty ScriptParameter gives Val a value of 0.
                    sr.Value = Val(TimerHouseBase.ReadText("ScriptParameter", ""))
                    sr.RunScript(cScript)
                End If

            Catch ex As Exception
                ' This inner handler reports update or script failures but still lets the display
                ' refresh below run.
                errpointer.RaiseError("ReadModulValue", Err.Number, ex.ToString, ex.Source & " in " & TimerHouseBase.EntryName & "  Script:" & TimerHouseBase.EntryName)
            End Try


            ' The store is read again after the update and the script, so the display shows what
            ' the store holds now.
            ModulValue_R = Val(TimerHouseBase.ReadText("Output_R", "0"))
            ModulValue_G = Val(TimerHouseBase.ReadText("Output_G", "0"))
            ModulValue_B = Val(TimerHouseBase.ReadText("Output_B", "0"))
            ModulValue_H = Val(TimerHouseBase.ReadText("Value_H", "0"))

            If ModulValue_H > 0 Then
                ValuePic.Image = ImageListValue.Images(1)
            Else
                ValuePic.Image = ImageListValue.Images(0)
            End If

            ' FromArgb needs each component in 0–255, so an out-of-range stored output throws into
            ' the outer handler.
            ColorPic.BackColor = Color.FromArgb(255, Int(ModulValue_R), Int(ModulValue_G), Int(ModulValue_B))

            ProgressValue.ProgressValue = ModulValue_H
            ProgressSpeed.ProgressValue = tmpSpeed

            FileSystemWatchTimer.Enabled = TempFSW
            LedDataRead.LEDValue = False

        Catch ex As Exception
            FileSystemWatchTimer.Enabled = TempFSW
            errpointer.RaiseError("ReadModulValue", Err.Number, ex.ToString, ex.Source & " in " & TimerHouseBase.EntryName & "  Script:" & TimerHouseBase.EntryName)
        End Try

    End Sub


#End Region


#Region "CallbackProtocolActivity"

    ''' <summary>
    ''' Always returns True. The addresses map crosswise: WVBlue feeds the R channel and WVRed feeds
    ''' the B channel.
    ''' </summary>
    Public Function RecieveProto(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean 'User function to call if a protocol data intetionally arrive.
        Dim DataChanged As Boolean = False
        Dim CurrentValue_Kanal_R As Integer = Output_R
        Dim CurrentValue_Kanal_G As Integer = Output_G
        Dim CurrentValue_Kanal_B As Integer = Output_B

        LedErr.LEDValue = False

        If Registertype = RenleVexTS_Interface.e_Regtype.Reg_OR And Address = WVBlue Then

            LedIn.LEDValue = True

            ' Only the low byte is kept, so 456 (0x1C8) gives 200.
            CurrentValue_Kanal_R = (Value And 255)
            TxRecValue_R.Text = CurrentValue_Kanal_R.ToString("000")

            If Output_R <> CurrentValue_Kanal_R Then
                DataChanged = True

            End If
            LedIn.LEDValue = False
        End If

        If Registertype = RenleVexTS_Interface.e_Regtype.Reg_OR And Address = WVGreen Then
            LedIn.LEDValue = True
            CurrentValue_Kanal_G = (Value And 255)
            TxRecValue_G.Text = CurrentValue_Kanal_G.ToString("000")


            If Output_G <> CurrentValue_Kanal_G Then
                DataChanged = True
            End If
            LedIn.LEDValue = False
        End If

        If Registertype = RenleVexTS_Interface.e_Regtype.Reg_OR And Address = WVRed Then
            LedIn.LEDValue = True
            CurrentValue_Kanal_B = (Value And 255)
            TxRecValue_B.Text = CurrentValue_Kanal_B.ToString("000")


            If Output_B <> CurrentValue_Kanal_B Then
                DataChanged = True
            End If
            LedIn.LEDValue = False
        End If
        If DataChanged Then

            Dim tmpMax As Integer

            ' Picks the largest channel. On ties, a later test overwrites tmpMax with the same
            ' value.
            If CurrentValue_Kanal_R >= CurrentValue_Kanal_G And CurrentValue_Kanal_R >= CurrentValue_Kanal_B Then
                tmpMax = CurrentValue_Kanal_R
            End If
            If CurrentValue_Kanal_G >= CurrentValue_Kanal_R And CurrentValue_Kanal_G >= CurrentValue_Kanal_B Then
                tmpMax = CurrentValue_Kanal_G
            End If
            If CurrentValue_Kanal_B >= CurrentValue_Kanal_G And CurrentValue_Kanal_B >= CurrentValue_Kanal_R Then
                tmpMax = CurrentValue_Kanal_B
            End If

            ' A maximum of 0 is raised to 1 so that the scaling below does not divide by zero.
            Dim tmpDivisor As Object = tmpMax
            If tmpDivisor < 1 Then
                tmpDivisor = 1
            End If

            ' Scales so the largest channel becomes 255. For R=100, G=50, B=0 the factor is 2.55,
            ' giving 255, 127.5 rounded to the even 128, and 0.
            CurrentValue_Kanal_R = CurrentValue_Kanal_R * (255 / tmpDivisor)
            CurrentValue_Kanal_G = CurrentValue_Kanal_G * (255 / tmpDivisor)
            CurrentValue_Kanal_B = CurrentValue_Kanal_B * (255 / tmpDivisor)

            Label12.Text = tmpMax


        End If
        Return True
    End Function

#End Region

#Region "CallbackDataWrite"

    Private Sub WriteModulValue()
        LedOut.LEDValue = True
        ' Each set value is scaled by H/255 and truncated. A set value of 200 with H=128 gives
        ' Int(100.39) = 100, and H=255 passes the value unchanged.
        Output_R = Int(TxSetVal_R.Value * (TxSetVal_H.Value / 255))
        Output_G = Int(TxSetVal_G.Value * (TxSetVal_H.Value / 255))
        Output_B = Int(TxSetVal_B.Value * (TxSetVal_H.Value / 255))


        DMXValue_R.Text = Output_R.ToString("000")
        DMXValue_G.Text = Output_G.ToString("000")
        DMXValue_B.Text = Output_B.ToString("000")


        ' Adding 256 sets bit 8 above the 0–255 value, so 100 is sent as 356. The mask 65535
        ' covers all 16 bits.
        PV_ComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, WVBlueAB, Output_R + 256, 65535)
        PV_ComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, WVGreenAB, Output_G + 256, 65535)
        PV_ComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, WVRedAB, Output_B + 256, 65535)

        ' After the three values are sent, the same three registers are written with 0, in the
        ' same order.
        PV_ComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, WVBlueAB, 0, 65535)
        PV_ComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, WVGreenAB, 0, 65535)
        PV_ComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, WVRedAB, 0, 65535)

        LedOut.LEDValue = False

    End Sub

#End Region

End Class
