Imports InterfacesAndClasses

''' <summary>
''' The members the other parts of this class use and that were missing: the register tables and
''' their first register numbers, the send queue, the timers that feed the link and hand received
''' values to the modules, and closing the link.
''' </summary>
Partial Public Class RenleVexTS_Interface
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IInterface

#Region "Link settings and queues"

    ''' <summary>
    ''' The settings of the interface node the receive loop reconnects with; the same ones Start
    ''' connects with.
    ''' </summary>
    Private Const TCPSimIPPN As String = "TCP-IP-Adresse"
    Private Const TCPSimPort As String = "Port Senden"

    ''' <summary>
    ''' Telegrams (SendEntry, without STX, CRC and ETX) the receive loop sends, one per pass.
    ''' </summary>
    Private SendQueue As ArrayList

    Private RxByteCounter As Long
    Private RxCycleCounter As Long

#End Region

#Region "Receive tables"

    ' First (and for GR4 last) register number of each table the receive loop fills. Register
    ' numbers of GR frames pick their table by these bounds, which rise: GR4, GR, GR2, GR3, GR5, GR6.
    Private Const AdrOffset As Integer = 257
    Private Const StartRegTemperaturArray As Integer = 513
    Private Const StartRegInput As Integer = 257
    Private Const StartRegGR4 As Integer = 769
    Private Const EndRegGR4 As Integer = 780
    Private Const StartRegRspArray As Integer = 6557
    Private Const StartRegVentil2 As Integer = 6677
    Private Const StartRegVentil As Integer = 6701
    Private Const StartRegDO As Integer = 6891
    Private Const StartRegMR As Integer = 6900

    ' Per table: the values received, the values last announced to the modules, and the flags
    ' that announce a register once more even when unchanged (set by UpdateRegister).
    Private VentilRueckl, VentilRuecklalt As UShort()
    Private RegCh_VentilRueckl As Boolean()
    Private TemperaturArray, TemperaturArrayalt As UShort()
    Private RegCh_TemperaturArray As Boolean()
    Private InputArray, InputArrayalt As UShort()
    Private RegCh_InputArray As Boolean()
    Private Rsp4Array, Rsp4ArrayAlt As UShort()
    Private RegCh_Rsp4Array As Boolean()
    Private ReglerRspArray, ReglerRspArrayalt As UShort()
    Private RegCh_ReglerRsp As Boolean()
    Private VentilRspArray, VentilRspArrayalt As UShort()
    Private RegCh_VentilRsp As Boolean()
    Private DiscreteOutPut, DiscreteOutPutAlt As UShort()
    Private RegCh_DiscreteOutPut As Boolean()
    Private Antwort, AntwortAlt As UShort()
    Private RegCh_Antwort As Boolean()
    Private MesswerteArray, MesswerteArrayAlt As UShort()
    Private RegCh_MesswerteArray As Boolean()

#End Region

    ''' <summary>
    ''' The constructor's work: the designer's controls, then the tables. Each register range
    ''' declared with its arrays in RenleVexTS_Interface.RegisterArrays.vb serves one block: its first array
    ''' holds the values written (the cache WriteRegister masks against), the second the values
    ''' received, the third the values last announced, and its flags mark the registers to read.
    ''' </summary>
    Private Sub InitializeControlsAndTables()
        InitializeComponent()

        RegisterSesorsList = New Hashtable
        Cmd_FIFO_IN = ArrayList.Synchronized(New ArrayList)
        SendQueue = ArrayList.Synchronized(New ArrayList)
        Queue = ArrayList.Synchronized(New ArrayList)

        ' The table of the CRC-16 with the reflected polynomial &HA001 (the Modbus CRC), one entry
        ' per byte value, kept as text as the field is declared.
        ReDim CRC16Modbus_Cast(255)
        For i As Integer = 0 To 255
            Dim c As Integer = i
            For k As Integer = 1 To 8
                If (c And 1) = 1 Then c = (c >> 1) Xor &HA001 Else c = c >> 1
            Next
            CRC16Modbus_Cast(i) = CStr(c)
        Next

        ' OR 257..496, TR 513..624, IR 257..856
        OR_RegsUnionStartAd = ORStart : OR_RegsUnionValue = ORWritten : IsORRegisterRead = ORReadFlags
        VentilRueckl = ORReceived : VentilRuecklalt = ORAnnounced : RegCh_VentilRueckl = ORReadFlags
        TR_RegsUnionStartAd = TRStart : TR_RegsUnionValue = TRWritten : IsTRRegisterRead = TRReadFlags
        TemperaturArray = TRReceived : TemperaturArrayalt = TRAnnounced : RegCh_TemperaturArray = TRReadFlags
        IR_RegsUnionStartAd = IRStart : IsIRRegisterRead = IRReadFlags
        InputArray = IRReceived : InputArrayalt = IRAnnounced : RegCh_InputArray = IRReadFlags

        ' GR 6557..6676, GR2 4225..4265, GR3 6701..6890, GR4 769..780, GR5 6891..6899, GR6 5120..5200
        GR_RegsUnionStartAd = GRStart : System_RegsUnionValue = GRWritten : IsGRRegisterRead = GRReadFlags
        ReglerRspArray = GRReceived : ReglerRspArrayalt = GRAnnounced : RegCh_ReglerRsp = GRReadFlags
        GR_RegsUnionStartAd2 = GR2Start : System_RegsUnionValue2 = GR2Written : IsGR2RegisterRead = GR2ReadFlags
        GR_RegsUnionStartAd3 = GR3Start : System_RegsUnionValue3 = GR3Written : IsGR3RegisterRead = GR3ReadFlags
        DiscreteOutPut = GR3Received : DiscreteOutPutAlt = GR3Announced : RegCh_DiscreteOutPut = GR3ReadFlags
        GR_RegsUnionStartAd4 = GR4Start : System_RegsUnionValue4 = GR4Written : IsGR4RegisterRead = GR4ReadFlags
        Rsp4Array = GR4Received : Rsp4ArrayAlt = GR4Announced : RegCh_Rsp4Array = GR4ReadFlags
        GR_RegsUnionStartAd5 = GR5Start : System_RegsUnionValue5 = GR5Written : IsGR5RegisterRead = GR5ReadFlags
        Antwort = GR5Received : AntwortAlt = GR5Announced : RegCh_Antwort = GR5ReadFlags
        GR_RegsUnionStartAd6 = GR6Start : System_RegsUnionValue6 = GR6Written : IsGR6RegisterRead = GR6ReadFlags

        ' GR2 and GR6 answers are numbered above GR (6677..6700 and from 6900), not like their writes.
        ReDim VentilRspArray(StartRegVentil - StartRegVentil2 - 1), VentilRspArrayalt(StartRegVentil - StartRegVentil2 - 1), RegCh_VentilRsp(StartRegVentil - StartRegVentil2 - 1)
        ReDim MesswerteArray(80), MesswerteArrayAlt(80), RegCh_MesswerteArray(80)

        ' Broadcast (IP) registers 257..369
        IpAddressOffset = IPStart : DataPrev = IPReceived : Data = IPAnnounced : PendingData = IPPending

        ' A value is announced under its register number: table index plus the table's first number.
        ORAddressOffset = AdrOffset : TRAddressOffset = StartRegTemperaturArray : IRAddressOffset = StartRegInput
        GR1AddressOffset = StartRegRspArray : GR2AddressOffset = StartRegVentil2 : GR3AddressOffset = StartRegVentil
        GR4AddressOffset = StartRegGR4 : GR5AddressOffset = StartRegDO : GR6AddressOffset = StartRegMR
    End Sub

#Region "Timers"

    ''' <summary>
    ''' Feeds the send queue: the write commands first, in call order; then, while nothing else
    ''' waits, one read request (command, length 3, register, count 1) for each register a module
    ''' asked to be read. The request stays due until the answer has been announced.
    ''' </summary>
    Private Sub RequestTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RequestTimer.Tick
        Try
            While Cmd_FIFO_IN.Count > 0
                SendQueue.Add(New SendEntry(CType(Cmd_FIFO_IN(0), StructFifo).Data))
                Cmd_FIFO_IN.RemoveAt(0)
            End While
            If SendQueue.Count = 0 Then
                QueueRequests(21, IsORRegisterRead, OR_RegsUnionStartAd)
                QueueRequests(25, IsTRRegisterRead, TR_RegsUnionStartAd)
                QueueRequests(20, IsIRRegisterRead, IR_RegsUnionStartAd)
                QueueRequests(22, IsGRRegisterRead, GR_RegsUnionStartAd)
                QueueRequests(22, IsGR2RegisterRead, GR_RegsUnionStartAd2)
                QueueRequests(22, IsGR3RegisterRead, GR_RegsUnionStartAd3)
                QueueRequests(22, IsGR4RegisterRead, GR_RegsUnionStartAd4)
                QueueRequests(22, IsGR5RegisterRead, GR_RegsUnionStartAd5)
                QueueRequests(22, IsGR6RegisterRead, GR_RegsUnionStartAd6)
            End If
        Catch ex As Exception
            ErrPointer.RaiseError("RequestTimer", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub QueueRequests(ByVal CmdCode As Byte, ByVal Flags As Boolean(), ByVal StartAd As Integer)
        For i As Integer = 0 To Flags.Length - 1
            If Flags(i) Then
                SendQueue.Add(New SendEntry(New Byte() {CmdCode, 3, 0, CByte((StartAd + i) Mod 256), CByte((StartAd + i) \ 256), 1}))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hands each value the receive loops announced to every module that registered its register,
    ''' on the UI thread, oldest first.
    ''' </summary>
    Private Sub InQueueTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles InQueueTimer.Tick
        While Queue.Count > 0
            Dim Entry As QueueValues_Class = CType(Queue(0), QueueValues_Class)
            Queue.RemoveAt(0)
            Try
                If RegisterSesorsList.Contains(Entry.Source) Then
                    For Each Caller As System.Delegate In CType(RegisterSesorsList(Entry.Source), ArrayList)
                        Caller.DynamicInvoke(Entry.Registertype, Entry.Address, Entry.Value)
                    Next
                End If
            Catch ex As Exception
                ErrPointer.RaiseError("InQueueTimer " & Entry.Source, Err.Number, ex.ToString, ex.Source)
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Shows the counters, the send queue length and the last commands.
    ''' </summary>
    Private Sub DisplayTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DisplayTimer.Tick
        TxByteWrite.Text = CStr(BytesWritten)
        TxByteRead.Text = CStr(BytesRead + RxByteCounter)
        TxCycles.Text = CStr(RxCycleCounter)
        TXQueueLength.Text = CStr(SendQueue.Count)
        TxOutConsole.Text = TempString
        LedOnLine.LEDValue = TcpClient IsNot Nothing AndAlso TcpClient.Connected
    End Sub

#End Region

    ''' <summary>
    ''' Closes the TCP link after a failed write; the receive loop finds it closed and connects
    ''' again.
    ''' </summary>
    Private Sub CloseCOM()
        TcpClient.Client.Close()
    End Sub

End Class
