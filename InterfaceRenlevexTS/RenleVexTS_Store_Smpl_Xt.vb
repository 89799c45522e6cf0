' Configures one relay channel of a bus module from its house-base settings and drives that relay
' through a communication object. Start must run first. It opens the settings store, decodes the
' ADS1 code into register addresses and bit masks, registers two sensors for callbacks, and reads
' the timing values. The button routines then set the channel's bit in one of three control
' registers and start ReleaseButtonTimer. The timer's tick writes zero to all three registers.
' Send9511Rel, Timer9511 and ButSate decide which of these writes are made.
Imports InterfacesAndClasses
Imports InterfacesAndClasses2.ModuleFilter


Partial Public Class RenleVexTS_Store_Smpl_Xt
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    Dim DBa As HouseBaseAccess
    ''' <summary>
    ''' Late-bound, so each RegisterSensor, UpdateRegister and WriteRegister call on it is resolved
    ''' only at run time.
    ''' </summary>
    Dim DBComInterface As Object
    Dim RelPushTime As Integer
    Dim DoFWRel As Boolean
    Dim BusBlockAdr As Integer
    Dim ADD_9511 As Integer
    Dim StBlockAdr As Integer
    Dim EnaRegGr9511relay As Integer
    Dim RelayEnaOut As Integer
    Dim RelOutCh As UInt16
    Dim Rel4LedCh As UInt16
    Dim EnaRegGrCh9511relay As UInt16
    Dim RelOutBitPos As UInt16
    Dim Rel4LedBitPos As UInt16
    Dim Rel4LedOut As UInt16
    Dim BCIPushInterval As Integer
    Dim BCIHOldtime As Integer
    Dim AdsCode As String
    Dim Moduleconnection As Integer
    Dim ChConnection As Integer
    Dim ModuleRegister As Integer
    ''' <summary>
    ''' Timer9511, ButSate and Send9511Rel are the guards read by the push routines and ButOnsendSt.
    ''' </summary>
    Dim Timer9511 As Byte
    Dim ButSate As Byte
    Dim Send9511Rel As Boolean
    ''' <summary>
    ''' Shared, so every instance of this control reports through the same ErrorPointer.
    ''' </summary>
    Private Shared Err As New ErrorPointer("RenleVexTS_Store_Smpl_Xt")

    Friend WithEvents TxRegister As System.Windows.Forms.Label
    Friend WithEvents LedRegErr As InterfacesAndClasses.LED
    Friend WithEvents Ads1 As System.Windows.Forms.Label
    Friend WithEvents FileSystemWatchTimer As System.Windows.Forms.Timer
    Friend WithEvents ReleaseButtonTimer As System.Windows.Forms.Timer
    Friend WithEvents LedWFR As InterfacesAndClasses.LED
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents LedOut As InterfacesAndClasses.LED
    Friend WithEvents DBName As System.Windows.Forms.Label
    Friend WithEvents DBPath As System.Windows.Forms.Label
    Friend WithEvents DBAttributes As System.Windows.Forms.Label

    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object) Implements IModule.Start
        Err.Start()
        Try
            DBa = New HouseBaseAccess(HouseBasePath)
            DBComInterface = ComInterface
            DBName.Text = IO.Path.GetFileName(HouseBasePath)
            ' Drops the leading GlobalParameters.HousBaseRoot characters, so the label shows the
            ' path relative to that root.
            DBPath.Text = Mid$(HouseBasePath, GlobalParameters.HousBaseRoot.Length + 1)
            DBAttributes.Text = DBa.ListAll
            Title.Text = DBa.ReadText("ComponentName", DBName.Text)
            ' ADS1 defaults to "1A1": module connection 1, channel A, register 1.
            AdsCode = DBa.ReadText("ADS1", "1A1")
            Ads1.Text = AdsCode
            ' Val of a non-digit gives 0, which turns the label red. Decoding still goes on with
            ' the out-of-range value.
            Moduleconnection = Val(Mid$(AdsCode, 1, 1))
            If Moduleconnection > 2 Or Moduleconnection < 1 Then Ads1.BackColor = Drawing.Color.Red
            Moduleconnection -= 1

            ' InStr gives 0 when the letter is outside A to E. The red flag is the only reaction,
            ' and ChConnection becomes -1.
            ChConnection = InStr("ABCDE", Mid$(AdsCode.ToUpper, 2, 1))
            If ChConnection < 1 Then Ads1.BackColor = Drawing.Color.Red
            ChConnection -= 1
            ' Everything after the second character is the register number, 1 to 8.
            ModuleRegister = Val(Mid$(AdsCode, 3))
            If ModuleRegister > 8 Or ModuleRegister < 1 Then Ads1.BackColor = Drawing.Color.Red
            ModuleRegister -= 1
            '' Here the registers addresses are calculated
            '' They are different for each module connection posittion
            StBlockAdr = 257 + ChConnection * 8 + 64 * Moduleconnection
            BusBlockAdr = 513 + ModuleRegister + ChConnection * 8 + 56 * Moduleconnection
            ADD_9511 = 6557 + ChConnection * 8 + 64 * Moduleconnection
            EnaRegGr9511relay = 6558 + ChConnection * 8 + 64 * Moduleconnection
            RelayEnaOut = 6559 + ChConnection * 8 + 64 * Moduleconnection
            ' Each register owns two adjacent bits. For register index 2 these are bits 4 and 5,
            ' so RelOutCh = &H0010 and Rel4LedCh = &H0020. EnaRegGrCh9511relay = 1 << 2 = 4.
            RelOutBitPos = CUShort(ModuleRegister * 2)
            Rel4LedBitPos = CUShort(ModuleRegister * 2 + 1)
            Rel4LedOut = CUShort(ModuleRegister)
            RelOutCh = CUShort(1 << RelOutBitPos)
            Rel4LedCh = CUShort(1 << Rel4LedBitPos)
            EnaRegGrCh9511relay = CUShort(1 << Rel4LedOut)

            ' The hex masks are padded to four digits, so "1A1" shows 0001, 0002 and 0001.
            TxRegister.Text = "RelayGroupsBase: " & StBlockAdr & " - BUSBase: " & BusBlockAdr & _
              " - ADD9511: " & ADD_9511 & " - EnaRegGr9511rele: " & EnaRegGr9511relay & _
               " - RelayEnaOut: " & RelayEnaOut & _
              "  RelOutBitPos: " & Hex$(RelOutCh).PadLeft(4, "0") & _
              " - Rel4LedCh: " & Hex$(Rel4LedCh).PadLeft(4, "0") & _
              " - RelayOutadr: " & Hex$(EnaRegGrCh9511relay).PadLeft(4, "0")

            ' Both registrations route incoming data to RecieveProto. A False result from either
            ' only lights LedRegErr, and startup goes on.
            If Not DBComInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_OR, StBlockAdr, New RecDeleg(AddressOf RecieveProto)) Then LedRegErr.LEDValue = True
            If Not DBComInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_TR, BusBlockAdr, New RecDeleg(AddressOf RecieveProto)) Then LedRegErr.LEDValue = True
            ' Asks for the current values of the two registered registers right after registering
            ' them.
            DBComInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_OR, StBlockAdr)
            DBComInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_TR, BusBlockAdr)
            DoFWRel = DBa.ReadBooleanText("BCISupportProto", "")
            RelPushTime = Val(DBa.ReadText("OutPushTime", "700"))
            FileSystemWatcher.Path = DBa.HauseBasePath
            FileSystemWatcher.EnableRaisingEvents = True
            FileSystemWatchTimer.Interval = 2000
            FileSystemWatchTimer.Start()
            BCIPushInterval = Val(DBa.ReadText("OutPushInterval", "300"))
            ' Floors the push interval at 50 ms, the ReleaseButtonTimer interval that ButClick and
            ' ButClick1 use.
            If BCIPushInterval < 50 Then BCIPushInterval = 50
            BCIHOldtime = Val(DBa.ReadText("BCIPulseTime", "300"))
            ' Floors the hold time at 300 ms, the interval the push routines use.
            If BCIHOldtime < 300 Then BCIHOldtime = 300
            ' Int(Rnd()*30) is 0 to 29, so the interval falls between 70000 and 99000 ms.
            BusUpdateTimerUD.Interval = (70 + Int(Rnd() * 30)) * 1000
        Catch ex As Exception : Err.RaiseError("New", Information.Err.Number, ex.ToString, ex.Source)
        End Try


    End Sub

    ''' <summary>
    ''' Sets this channel's bit (1 &lt;&lt; Rel4LedOut, equal to EnaRegGrCh9511relay) in ADD_9511,
    ''' then starts ReleaseButtonTimer so the tick clears it BCIPushInterval ms later. LedOut blinks
    ''' only for the duration of this call, while LedWFR stays lit until the tick.
    ''' </summary>
    Private Sub ButClick()
        LedOut.LEDValue = True
        DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, ADD_9511, 1 << Rel4LedOut, EnaRegGrCh9511relay)
        ReleaseButtonTimer.Interval = BCIPushInterval
        ReleaseButtonTimer.Start()
        LedWFR.LEDValue = True
        LedOut.LEDValue = False
    End Sub
    ''' <summary>
    ''' Same pulse as ButClick, but on the EnaRegGr9511relay register.
    ''' </summary>
    Private Sub ButClick1()
        LedOut.LEDValue = True
        DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, EnaRegGr9511relay, 1 << Rel4LedOut, EnaRegGrCh9511relay)
        ReleaseButtonTimer.Interval = BCIPushInterval
        ReleaseButtonTimer.Start()
        LedWFR.LEDValue = True
        LedOut.LEDValue = False
    End Sub
    Private Sub ButPushTo()
        ' Acts only while Timer9511 is 0 and no command is pending. It sets Send9511Rel, which
        ' blocks every push routine and ButOnsendSt afterward.
        If Timer9511 = 0 And Not Send9511Rel Then
            LedOut.LEDValue = True
            Send9511Rel = True '' here sends the first timer command 
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, ADD_9511, 1 << Rel4LedOut, EnaRegGrCh9511relay)
            ReleaseButtonTimer.Interval = BCIHOldtime
            ReleaseButtonTimer.Start()
            LedWFR.LEDValue = True
            LedOut.LEDValue = False
        End If
    End Sub

    ''' <summary>
    ''' Same as ButPushTo, but writes EnaRegGr9511relay and is gated by ButSate instead of
    ''' Timer9511.
    ''' </summary>
    Private Sub ButPushTo1()
        If ButSate = 0 And Not Send9511Rel Then
            LedOut.LEDValue = True
            Send9511Rel = True '' here sends the first timer command 
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, EnaRegGr9511relay, 1 << Rel4LedOut, EnaRegGrCh9511relay)
            ReleaseButtonTimer.Interval = BCIHOldtime
            ReleaseButtonTimer.Start()
            LedWFR.LEDValue = True
            LedOut.LEDValue = False
        End If
    End Sub
    ''' <summary>
    ''' Writes the bit to RelayEnaOut under the same ButSate and Send9511Rel gate, leaving the clear
    ''' to the timer tick.
    ''' </summary>
    Private Sub ButPushTo2()
        If ButSate = 0 And Not Send9511Rel Then
            LedOut.LEDValue = True
            Send9511Rel = True '' here sends the first timer command 
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, RelayEnaOut, 1 << Rel4LedOut, EnaRegGrCh9511relay)
            ' Starts with the configured hold time as the interval.
            ReleaseButtonTimer.Interval = BCIHOldtime
            ReleaseButtonTimer.Start()
            LedOut.LEDValue = False
        End If
    End Sub

    ''' <summary>
    ''' Sends immediate set-then-zero pulses with no timer. The ADD_9511 pulse also sets
    ''' Send9511Rel, while the EnaRegGr9511relay pulse leaves it unchanged. Both pulses run when
    ''' Timer9511 and ButSate are both above zero.
    ''' </summary>
    Private Sub ButOnsendSt()
        If Not Send9511Rel Then
            If Timer9511 > 0 Then
                LedOut.LEDValue = True
                Send9511Rel = True
                DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, ADD_9511, 1 << Rel4LedOut, EnaRegGrCh9511relay)
                DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, ADD_9511, 0, EnaRegGrCh9511relay)
                LedOut.LEDValue = False
            End If
            If ButSate > 0 Then
                LedOut.LEDValue = True
                DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, EnaRegGr9511relay, 1 << Rel4LedOut, EnaRegGrCh9511relay)
                DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, EnaRegGr9511relay, 0, EnaRegGrCh9511relay)
                LedOut.LEDValue = False
            End If
        End If
    End Sub

    Private Sub ReleaseButtonTimerTick(ByVal o As Object, ByVal s As System.EventArgs) Handles ReleaseButtonTimer.Tick
        ' Stops first so the timer fires once per start.
        ReleaseButtonTimer.Stop()
        ' Zeroes all three control registers whichever one was set, so a single tick serves every
        ' button routine.
        DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, EnaRegGr9511relay, 0, EnaRegGrCh9511relay)
        DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, ADD_9511, 0, EnaRegGrCh9511relay)
        DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, RelayEnaOut, 0, EnaRegGrCh9511relay)
        LedWFR.LEDValue = False

    End Sub

End Class
