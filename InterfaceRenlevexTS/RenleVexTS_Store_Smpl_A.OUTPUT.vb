' Binds a user control to one channel of a fieldbus address, given as a line digit, a group letter
' and a channel number, and derives that channel's register addresses and bit masks from it. Start
' must run first. It opens the house database, parses the address, fills the display labels,
' registers RecieveProto for the OR and TR registers, and starts the file watcher and timers. The
' pulse methods then write to the GR out and GR in registers through the same late-bound
' communication object. They share PulseSent as a latch and UpInput and DownInput as gates.
Partial Public Class RenleVexTS_Store_Smpl_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    '*************************************************************************************************************
    '***** Definitionen für speziellen Protokollteil *************************************************************
    '*
    '* seit 2100(C3) sind die Rasterzeiten in einem feldbusbezogenen Hausdatenbankfeld "WatchDogTime"
    '* als sec*100 abzulegen 
    Private HouseBase As InterfacesAndClasses.HouseBaseAccess
    ''' <summary>
    ''' Held as Object, so every call made on it here is late bound and resolved only at run time.
    ''' </summary>
    Private DBComInterface As Object
    ''' <summary>
    ''' Filled with Val on the database text, so a missing or non-numeric entry gives 0.
    ''' </summary>
    Private WatchDogTime As Integer
    Private Simulation As Boolean
    '* Protokollspezifische Angaben, die unbedingt erforderlich sind *********************************************
    '* Diese Felder sind dynamisch, d.h. sie verändern ihre Werte 
    Private ORAddress As Integer
    Private TRAddress As Integer
    Private GROutAddress As Integer
    Private GRInAddress As Integer
    Private OutMask As System.UInt16
    Private InMask As System.UInt16
    Private ChannelMask As System.UInt16
    Private OutBit As System.UInt16
    Private InBit As System.UInt16
    Private ChannelBit As System.UInt16
    Private AddressCode As String
    Private AddressLine As Integer
    Private AddressGroup As Integer
    Private AddressChannel As Integer
    ''' <summary>
    ''' These gate the pulse methods: PulseOut needs UpInput to be 0 and PulseIn needs DownInput to
    ''' be 0, while PulseActiveInputs sends each side only when its input is above 0.
    ''' </summary>
    Private UpInput As Byte
    Private DownInput As Byte
    ''' <summary>
    ''' Latch shared by all four pulse methods; once it is True, each of them skips its writes.
    ''' </summary>
    Private PulseSent As Boolean
    '*****************************************************************************************************************
    '*****  Definitionen, die generell einer Layer2 Schnittstelle angepaßt sind *************************************
    '*
    Private Shared ErrPointer As New InterfacesAndClasses.ErrorPointer("RenleVexTS_Store_Smpl_A")
#Region "Windows Form Designer generated code "
    Friend WithEvents TxRegister As System.Windows.Forms.Label
    Friend WithEvents LedRegErr As InterfacesAndClasses.LED
    Friend WithEvents Ads1 As System.Windows.Forms.Label
    Friend WithEvents FileSystemWatchTimer As System.Windows.Forms.Timer
#End Region
    '** Start der Schnittstelle *****************************************************************************************************
    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object) Implements InterfacesAndClasses2.ModuleFilter.IModule.Start
        ErrPointer.Start()
        Try
            HouseBase = New InterfacesAndClasses.HouseBaseAccess(HouseBasePath)
            DBComInterface = ComInterface
            DBName.Text = System.IO.Path.GetFileName(HouseBasePath)
            ' Cuts the house base root prefix off, so the label shows the path relative to that
            ' root.
            DBPath.Text = Mid(HouseBasePath, InterfacesAndClasses.GlobalParameters.HousBaseRoot.Length + 1)
            DBAttributes.Text = HouseBase.ListAll()
            Title.Text = HouseBase.ReadText("Title", DBName.Text)
            ' The code has the form line digit, group letter, channel number, as in "1A1", which
            ' is also the fallback.
            AddressCode = HouseBase.ReadText("Address", "1A1")
            Ads1.Text = AddressCode
            ' Val reads only the first character, and a non-digit gives 0, which fails the range
            ' check. Range errors only turn the label red; parsing carries on with the bad value.
            AddressLine = CInt(Val(Mid(AddressCode, 1, 1)))
            If AddressLine > 2 Or AddressLine < 1 Then
                Ads1.BackColor = Color.Red
            End If
            AddressLine = AddressLine - 1
            ' InStr gives the 1-based letter position, A=1 through H=8, or 0 when the letter is
            ' not in the list; ToUpper lets lowercase letters count.
            AddressGroup = InStr("ABCDEFGH", Mid(AddressCode.ToUpper(), 2, 1))
            If AddressGroup < 1 Then
                Ads1.BackColor = Color.Red
            End If
            AddressGroup = AddressGroup - 1
            ' Everything from the third character on is the channel, so "1A12" yields 12 and fails
            ' the check below.
            AddressChannel = CInt(Val(Mid(AddressCode, 3)))
            If AddressChannel > 8 Or AddressChannel < 1 Then
                Ads1.BackColor = Color.Red
            End If
            AddressChannel = AddressChannel - 1
            ORAddress = 257 + 8 * AddressGroup + 64 * AddressLine
            ' TR steps by 56 per line instead of 64 and adds the channel, so each channel gets its
            ' own TR register, while OR, GR out and GR in are shared per group.
            TRAddress = 513 + AddressChannel + 8 * AddressGroup + 56 * AddressLine
            GROutAddress = 6557 + 8 * AddressGroup + 64 * AddressLine
            GRInAddress = 6558 + 8 * AddressGroup + 64 * AddressLine
            ' Each channel owns two adjacent bits: out at 2×channel and in at 2×channel+1, so
            ' channel 3 gives out &H0010 and in &H0020. A channel of 0 makes a negative value and
            ' 9 or more makes a mask above 65535; either conversion throws, and Start ends in the
            ' Catch before any registration.
            OutBit = CUShort(AddressChannel * 2)
            InBit = CUShort(AddressChannel * 2 + 1)
            ChannelBit = CUShort(AddressChannel)
            OutMask = CUShort(1 << OutBit)
            InMask = CUShort(1 << InBit)
            ChannelMask = CUShort(1 << ChannelBit)
            TxRegister.Text = "OR: " & ORAddress & "  TR: " & TRAddress & "  GR out: " & GROutAddress & "  GR in: " & GRInAddress & _
                "  Mask out: &H" & Hex(OutMask).PadLeft(4, "0"c) & "  Mask in: &H" & Hex(InMask).PadLeft(4, "0"c) & _
                "  Bit: &H" & Hex(ChannelMask).PadLeft(4, "0"c)
            ' A False from either registration lights LedRegErr, and the other registration is
            ' still attempted.
            If Not DBComInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_OR, ORAddress, New RecDeleg(AddressOf RecieveProto)) Then
                LedRegErr.LEDValue = True
            End If
            If Not DBComInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_TR, TRAddress, New RecDeleg(AddressOf RecieveProto)) Then
                LedRegErr.LEDValue = True
            End If
            DBComInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_OR, ORAddress)
            DBComInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_TR, TRAddress)
            Simulation = HouseBase.ReadBooleanText("Simulation", "0")
            WatchDogTime = CInt(Val(HouseBase.ReadText("WatchDogTime", "0")))
            FileSystemWatcher.Path = HouseBase.HauseBasePath
            FileSystemWatcher.EnableRaisingEvents = True
            FileSystemWatchTimer.Interval = 2000
            FileSystemWatchTimer.Start()
            ' Int(Rnd()*30) is 0 to 29, so the interval falls between 70000 and 99000 ms.
            BusUpdateTimerUD.Interval = CInt((70.0F + Int(Rnd() * 30.0F)) * 1000.0F)
        Catch ex As Exception
            ' Any failure above lands here, leaving every step after the failing one undone.
            ErrPointer.RaiseError("Start", Err.Number, ex.ToString(), ex.Source)
        End Try
    End Sub
    '*****************************************************************************************************
#Region "IInterface"
#End Region
#Region "IComModul - neu"
    ''' <summary>
    ''' This sends one out pulse when UpInput is 0. The pulse sets the channel bit in GR out,
    ''' then writes 0 under the same mask, so only that bit is cleared again.
    ''' </summary>
    Private Sub PulseOut()
        If UpInput = 0 And PulseSent = False Then
            '    Raus (Out off streight)
            LedOut.LEDValue = True
            ' PulseSent is set before sending and is not cleared in this method. Until something
            ' resets it, the other pulse methods do nothing.
            PulseSent = True
            '******* Send Record *********************************************************************************************
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GROutAddress, 1 << ChannelBit, ChannelMask)
            '*****************************************************************************************************************
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GROutAddress, 0, ChannelMask)
            LedOut.LEDValue = False
        End If
    End Sub
    '*****************************************************************************************************
    Private Sub PulseIn()
        ' This is the same pulse as above, but on GR in and gated by DownInput instead.
        If DownInput = 0 And PulseSent = False Then
            '    Raus (Out off streight)
            LedOut.LEDValue = True
            ' Value and mask are both built from ChannelBit (0 to 7), not from OutBit or InBit, so
            ' each write touches only the channel bit of the GR word.
            PulseSent = True
            '******* Send Record *********************************************************************************************
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GRInAddress, 1 << ChannelBit, ChannelMask)
            '*****************************************************************************************************************
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GRInAddress, 0, ChannelMask)
            LedOut.LEDValue = False
        End If
    End Sub
    ''' <summary>
    ''' Unlike the two methods above, this one ignores UpInput and DownInput. Both bits are set
    ''' before either is cleared, so the out and in bits are high together until the clearing
    ''' writes.
    ''' </summary>
    Private Sub PulseOutAndIn()
        If PulseSent = False Then
            '    Rein + raus ()
            LedOut.LEDValue = True
            PulseSent = True
            '
            '******* Send Record *********************************************************************************************
            '   Raus
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GROutAddress, 1 << ChannelBit, ChannelMask)
            '   Rein
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GRInAddress, 1 << ChannelBit, ChannelMask)
            '*****************************************************************************************************************
            '   Raus
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GROutAddress, 0, ChannelMask)
            '   Rein
            DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GRInAddress, 0, ChannelMask)
            LedOut.LEDValue = False
        End If
    End Sub
    ''' <summary>
    ''' The out pulse is sent only when UpInput &gt; 0, and the in pulse only when DownInput
    ''' &gt; 0. Either, both or neither may go out.
    ''' </summary>
    Private Sub PulseActiveInputs()
        If PulseSent = False Then
            '    2 x Raus (overtake / kein OK)
            If UpInput > 0 Then
                LedOut.LEDValue = True
                ' PulseSent is set only in this branch. When only DownInput is above 0, the in
                ' pulse goes out but the latch stays False, so the next call can pulse again.
                PulseSent = True
                '
                '******* Send Record *********************************************************************************************
                '   Raus
                DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GROutAddress, 1 << ChannelBit, ChannelMask)
                '*****************************************************************************************************************
                '   Raus
                DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GROutAddress, 0, ChannelMask)
                LedOut.LEDValue = False
            End If
            '
            '    Rein + Raus (OK)
            If DownInput > 0 Then
                ' This runs after the out pulse has finished, so when both inputs are above 0 the
                ' two pulses go out one after the other rather than overlapping.
                LedOut.LEDValue = True
                '******* Send Record *********************************************************************************************
                '   Rein
                DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GRInAddress, 1 << ChannelBit, ChannelMask)
                '*****************************************************************************************************************
                '   Rein
                DBComInterface.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GRInAddress, 0, ChannelMask)
                LedOut.LEDValue = False
            End If
        End If
    End Sub
#End Region
End Class
