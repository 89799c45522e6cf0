' Connects registered application objects to a device on a serial bus. Start opens the port and
' starts a polling timer. RegisterSensor stores a handler under an "address;object" key. Request
' and WriteValue turn such a key into a frame through SendProtocol, which only appends the frame
' to Bufferliste. After Start, ProtoInTimer_Tick is the only code that touches the port: it feeds
' incoming bytes through a frame-parsing state machine, and sends the oldest queued frame only on
' ticks with nothing to read. Frames in both directions share one layout, whose header and payload
' each carry a two-byte checksum from ChkSum.
Imports InterfacesAndClasses

Public Class RCC_Interface
    ''' <summary>
    ''' Settings source created in Start; it supplies the port number and the timer rate.
    ''' </summary>
    Dim vp As HouseBaseAccess
    ''' <summary>
    ''' Shared error reporter; each Catch passes it the name of the method that failed.
    ''' </summary>
    Private Shared ErrPointer As ErrorPointer = New ErrorPointer("RCC_Interface", "")
    ''' <summary>
    ''' Maps an address key to the object that receives decoded values. Completed incoming frames
    ''' are looked up here by the key "masterAddress;objectID".
    ''' </summary>
    Dim lstVal As New Hashtable
    ''' <summary>
    ''' Running text log shown in LastOut. Both directions append to it, the timer trims it and
    ''' BtDelLog clears it.
    ''' </summary>
    Dim String_Tmp As String
    ''' <summary>
    ''' FIFO of finished frames: SendProtocol appends at the end and the timer sends and removes
    ''' index 0.
    ''' </summary>
    Dim Bufferliste As New ArrayList


    
    Public Sub Start(ByVal HouseBasePath As String)
        ErrPointer.Start()

        Try
            vp = New HouseBaseAccess(HouseBasePath)

            ' The setting holds only the port number, so a value of "3" gives "COM3".
            SerialPort1.PortName = "COM" & vp.ReadText("General", "RCC_COMPort").Trim
            TxPort.Text = SerialPort1.PortName
            ' The port is set to 38400 baud, 8 data bits, even parity and one stop bit, which the
            ' device must match.
            SerialPort1.BaudRate = 38400
            SerialPort1.StopBits = IO.Ports.StopBits.One
            SerialPort1.Parity = IO.Ports.Parity.Even
            SerialPort1.DataBits = 8
            ' If Open throws, the Catch reports it and the timer below is never started, so
            ' nothing is polled or sent.
            SerialPort1.Open()
            LedOnLine.LEDValue = SerialPort1.IsOpen

            ' The setting is treated as ticks per second and divided with integer division. For
            ' example, 4 gives 250 ms.
            ProtoInTimer.Interval = 1000 \ vp.ReadIntegerText("Timer", 4)
            ' Rates above 100 per second would give under 10 ms, so the interval is clamped to 10.
            If ProtoInTimer.Interval < 10 Then ProtoInTimer.Interval = 10
            ProtoInTimer.Start()

        Catch ex As Exception
            ErrPointer.RaiseError("Start", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Caller is later invoked late-bound through ObjectValueModifikation(RCC_Data), so it must
    ''' expose that method. Keys are compared as exact strings, and incoming keys are decimal with
    ''' no leading zeros, so "12;1005" matches but "12;01005" never does. A duplicate key returns
    ''' False and keeps the first caller.
    ''' </summary>
    Public Function RegisterSensor(ByVal DeviceAds As String, ByVal Caller As Object) As Boolean
        Try
            If Not lstVal.Contains(DeviceAds) Then
                lstVal.Add(DeviceAds, Caller)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrPointer.RaiseError("RegisterSensor", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function

    Public Function Request(ByVal DeviceAds As String) As Boolean
        Try
            Dim TrimmedInput() As String
            Dim ReqType As Integer
            Dim ServiceID As Integer
            Dim ObjType As Integer

            TrimmedInput = Split(DeviceAds, ";")
            ' Padding the array to four elements lets a key without ";" still index element 1.
            ReDim Preserve TrimmedInput(3)
            ObjType = Val(TrimmedInput(1))

            ' The object number's range chooses the object type (ReqType) and property (ServiceID)
            ' values sent in the frame.
            Select Case ObjType

                Case 1000 To 1999 'Sensors
                    ReqType = 2
                    ServiceID = 5

                Case 3000 To 3999 'Units
                    ReqType = 1
                    ServiceID = 1

                Case 5000 To 5999 'Sension Box
                    ReqType = 2
                    ServiceID = 5

                Case 6000 To 6999  'Actuator Box
                    ReqType = 2
                    ServiceID = 5

                Case 7000 To 7999 'Manual Inputs
                    ReqType = 1
                    ServiceID = 1

                Case 10000 To 11999 'Me-Objects Single
                    ReqType = 1
                    ServiceID = 1

                Case Else
                    ReqType = 1
                    ServiceID = 1

            End Select
            ' Arguments are passed by position: destination, service 1, ReqType as object type,
            ' ObjType as object ID, ServiceID as property ID. For example, "12;1005" queues a read
            ' to destination 12 with object type 2, object ID 1005 and property 5.
            SendProtocol(E_ReqType.ReadProperty, Val(TrimmedInput(0)), 1, ReqType, ObjType, ServiceID, New Byte() {})


        Catch ex As Exception
            ErrPointer.RaiseError("Request", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function

    Public Function WriteValue(ByVal DeviceAds As String, ByVal Value As Single, ByVal ValueType As String) As Boolean
        Try
            Dim TrimmedInput() As String
            Dim ReqType As Integer
            Dim ServiceID As Integer
            Dim ObjType As Integer
            Dim Data() As Byte
            TrimmedInput = Split(DeviceAds, ";")
            ReDim Preserve TrimmedInput(3)
            ObjType = Val(TrimmedInput(1))

            ' This Select has no Case Else and no 10000–11999 range, so such objects go out with
            ' object type 0 and property 0.
            Select Case ObjType

                Case 1000 To 1999 'Sensors
                    ReqType = 2
                    ServiceID = 5

                Case 3000 To 3999 'Units
                    ReqType = 1
                    ServiceID = 1

                Case 5000 To 5999 'Sension Box
                    ReqType = 2
                    ServiceID = 5

                Case 6000 To 6999  'Actuator Box
                    ReqType = 2
                    ServiceID = 5

                Case 7000 To 7999 'Manual Inputs
                    ReqType = 1
                    ServiceID = 1
            End Select

            ' The payload bytes depend on ValueType, matched case-insensitively. Any unknown type
            ' is sent as a four-byte float.
            Select Case ValueType.ToUpper
                Case ("Float").ToUpper
                    Data = Float2Byte(Value)
                Case ("Bool").ToUpper
                    ReDim Data(0)
                    ' Any nonzero value is sent as 1.
                    Data(0) = IIf(Value <> 0, 1, 0)
                Case ("Integer").ToUpper
                    ReDim Data(1)
                    ' The value is sent as two bytes, low byte first; 1 * 255 + 1 is 256. For
                    ' example, 300 gives bytes 44 and 1.
                    Data(0) = (Int(Value) And &HFFS) / 1
                    Data(1) = (Int(Value) And &HFF00) / (1 * 255 + 1)
                Case ("Long").ToUpper
                    ' The value is sent as four bytes, least significant first, with the same
                    ' masking and dividing as the Integer case.
                    ReDim Data(3)
                    Data(0) = (Int(Value) And &HFFS) / 1
                    Data(1) = (Int(Value) And &HFF00) / (1 * &H100S)
                    Data(2) = (Int(Value) And &HFF0000) / (1 * &H10000)
                    Data(3) = (Int(Value) And &HFF000000) / (1 * &H1000000)
                Case Else
                    Data = Float2Byte(Value)
            End Select
            ' Service 2 is used here, whereas Request sends service 1.
            SendProtocol(E_ReqType.WriteProperty, Val(TrimmedInput(0)), 2, ReqType, ObjType, ServiceID, Data)
        Catch ex As Exception
            ErrPointer.RaiseError("WriteValue", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function

    Public Enum E_ReqType
        ReadProperty
        WriteProperty
    End Enum

    ''' <summary>
    ''' Builds one complete frame and queues it in Bufferliste. The timer transmits it later, so a
    ''' call returns before anything reaches the port.
    ''' </summary>
    Public Sub SendProtocol(ByVal RequestType As E_ReqType, ByVal DestAdr As ULong, ByVal ServiceID As Byte, ByVal ObjectType As UInteger, ByVal ObjectID As ULong, ByVal PropertyID As UInteger, ByVal Data() As Byte)
        Try
            Dim i As Integer
            LedBusIn.LEDValue = True
            LedRSOut.LEDValue = True

            ' The fixed part is 26 bytes (indices 0–25), and each data byte adds one.
            Dim BufOut(25) As Byte

            If Data.Length > 0 Then
                ReDim BufOut(25 + Data.Length)
            Else
                ReDim BufOut(25)
            End If

            ' The header is laid out as start byte 0xAA, a reserved byte, source address (bytes
            ' 2–5), destination (6–9), length (10–11) and header checksum (12–13).
            BufOut(0) = &HAA
            BufOut(1) = &H0
            ' The source address in bytes 2–5 is always 1, little-endian.
            BufOut(2) = &H1
            BufOut(3) = &H0
            BufOut(4) = &H0S
            BufOut(5) = &H0S
            BufOut(6) = (DestAdr And &HFFS) / 1
            BufOut(7) = (DestAdr And &HFF00) / (1 * &H100S)
            BufOut(8) = (DestAdr And &HFF0000) / (1 * &H10000)
            BufOut(9) = (DestAdr And &HFF000000) / (1 * &H1000000)
            ' The length counts payload bytes from offset 14: ten fixed bytes plus the data. The
            ' high byte is always 0. More than 245 data bytes overflow the Byte assignment, which
            ' lands in the Catch and queues nothing.
            BufOut(10) = 10 + (Data.Length)
            BufOut(11) = 0S
            ' The header checksum covers bytes 1 through 11, so the start byte is excluded.
            BufOut(12) = ChkSum(BufOut, 1, 11).FirstChecksum
            BufOut(13) = ChkSum(BufOut, 1, 11).SecondChecksum
            BufOut(14) = 0S
            ' The payload is laid out as a flags byte (14), service (15), object type (16–17),
            ' object ID (18–21), property ID (22–23), then the data.
            BufOut(15) = ServiceID
            BufOut(16) = (ObjectType And &HFFS) / 1
            BufOut(17) = (ObjectType And &HFF00) / (1 * &H100S)
            BufOut(18) = (ObjectID And &HFFS) / 1
            BufOut(19) = (ObjectID And &HFF00) / (1 * &H100S)
            BufOut(20) = (ObjectID And &HFF0000) / (1 * &H10000)
            BufOut(21) = (ObjectID And &HFF000000) / (1 * &H1000000)
            BufOut(22) = (PropertyID And &HFFS) / 1
            BufOut(23) = (PropertyID And &HFF00) / (1 * &H100S)

            If Data.Length > 0 Then
                For i = 0 To Data.Length - 1
                    BufOut(24 + i) = Data(i)
                Next
            End If

            ' The payload checksum covers offset 14 through the last data byte; with no data that
            ' is 14–23. The checksum is written right after the data.
            BufOut(24 + Data.Length) = ChkSum(BufOut, 14, 23 + Data.Length).FirstChecksum
            BufOut(25 + Data.Length) = ChkSum(BufOut, 14, 23 + Data.Length).SecondChecksum

            ' The frame is only queued here; no bytes are written to the port.
            Bufferliste.Add(BufOut)

        Catch ex As Exception
            ErrPointer.RaiseError("SendProtocol", Err.Number, ex.ToString, ex.Source)
        End Try

        LedBusIn.LEDValue = False
        LedRSOut.LEDValue = False
    End Sub

    Private Sub TxOut(ByVal BufOut() As Byte)
        Try
            Dim i As Integer
            String_Tmp &= "TxOut    "
            For i = 0 To BufOut.Length - 1
                ' Each byte is logged as two hex digits on its own line.
                String_Tmp &= Hex(BufOut(i)).PadLeft(2, "0") & vbCrLf
            Next
            LastOut.Text = String_Tmp
            SerialPort1.Write(BufOut, 0, BufOut.Length)
            LedBusIn.LEDValue = False
            LedRSOut.LEDValue = False
        Catch ex As Exception
            ErrPointer.RaiseError("TxOut", Err.Number, ex.ToString, ex.Source)
            ' The error LED is switched on and off again within this same call.
            LedErr.LEDValue = True
            LedErr.LEDValue = False
        End Try
    End Sub
    Dim ByteCrossing As Integer
    Dim kTempTimeStamp As Date
    Dim ByteArray(255) As Byte
    Dim ChkError As Boolean
    Dim TmpMsgLenght As UInt32
    Dim msgSlaveAdress As ULong
    Dim msgMasterAdress As ULong
    Dim msgService As Byte
    Dim msgReplyRequest As Boolean
    Dim msgRequestSuccess As Boolean
    Dim msgObjType As UInt32
    Dim msgObjID As ULong
    Dim msgPropertyID As UInt32
    Dim msgPropertyValue() As Byte
    ''' <summary>
    ''' Polling receiver and sender. The frame read so far (ByteCrossing, ByteArray and the decoded
    ''' fields) and kTempTimeStamp persist between ticks, so a frame may arrive over several ticks.
    ''' </summary>
    Private Sub ProtoInTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProtoInTimer.Tick
        Dim i As Integer
        Dim arrivead As Byte

        Try
            ' The timer is stopped so that slow work cannot overlap the next tick. The Finally
            ' block restarts it even after an exception.
            ProtoInTimer.Stop()

            TxBuffer.Text = Bufferliste.Count

            If SerialPort1.BytesToRead > 0 Then

                ' A gap of more than 2 s since the last received batch abandons any partial frame.
                If Now.Subtract(kTempTimeStamp).TotalSeconds > 2 Then ByteCrossing = 0

                ' The loop bound is read once, so bytes that arrive during the loop wait for the
                ' next tick.
                For i = 1 To SerialPort1.BytesToRead
                    arrivead = SerialPort1.ReadByte
                    ' Each byte is stored at the current state's index, so ByteArray offsets match
                    ' frame offsets for ChkSum. Checksum bytes land at 90 and 91, outside the
                    ' payload range.
                    ByteArray(ByteCrossing) = arrivead
                    Select Case ByteCrossing
                        Case 0 'Start Byte
                            ' In state 0, any byte other than 0xAA is dropped, which
                            ' resynchronizes the parser on the next start byte.
                            If arrivead = &HAA Then
                                String_Tmp &= "Start Byte" & vbCrLf
                                ByteCrossing = 1
                                ChkError = False
                                msgMasterAdress = 0
                                msgSlaveAdress = 0
                                msgRequestSuccess = False
                                msgReplyRequest = False
                                msgService = 0
                                msgObjType = 0
                                msgObjID = 0
                                msgPropertyID = 0
                                msgPropertyValue = Nothing
                                TmpMsgLenght = 0
                            End If
                        Case 1 'Reserve
                            ByteCrossing = 2
                        ' Bytes 2–5 hold the position where SendProtocol writes its source
                        ' address. They are read little-endian and later used in the delivery key.
                        Case 2 'Master Adress
                            msgMasterAdress = arrivead
                            ByteCrossing = 3
                        Case 3
                            msgMasterAdress += arrivead * 256
                            ByteCrossing = 4
                        Case 4
                            msgMasterAdress += arrivead * 65536
                            ByteCrossing = 5
                        Case 5
                            msgMasterAdress += arrivead * (256 * 256 * 256)
                            ByteCrossing = 6

                        Case 6 'Slave Adress
                            msgSlaveAdress = arrivead
                            ByteCrossing = 7
                        Case 7
                            msgSlaveAdress += arrivead * 256
                            ByteCrossing = 8
                        Case 8
                            msgSlaveAdress += arrivead * 65536
                            ByteCrossing = 9
                        Case 9
                            msgSlaveAdress += arrivead * (256 * 256 * 256)
                            ByteCrossing = 10

                        ' The length is little-endian over bytes 10–11.
                        Case 10 'Message length
                            TmpMsgLenght = arrivead
                            ByteCrossing = 11
                        Case 11
                            TmpMsgLenght += arrivead * 256
                            ByteCrossing = 12
                        Case 12 'Cecksum 1
                            If arrivead <> ChkSum(ByteArray, 1, 11).FirstChecksum Then ChkError = True
                            ByteCrossing = 13
                        Case 13 'Cecksum 2
                            If arrivead <> ChkSum(ByteArray, 1, 11).SecondChecksum Then ChkError = True
                            ' A zero length skips the payload and goes straight to the payload
                            ' checksum.
                            If TmpMsgLenght > 0 Then
                                ByteCrossing = 14
                            Else
                                ByteCrossing = 90
                            End If


                        ' Each payload state compares the length with the number of payload bytes
                        ' read so far, and a short frame jumps to state 90. In the flags byte, bit
                        ' 1 is the reply request and bit 0 is success.
                        Case 14 'StartSendData
                            msgReplyRequest = arrivead And &H2
                            msgRequestSuccess = arrivead And &H1
                            If TmpMsgLenght > 1 Then
                                ByteCrossing = 15
                            Else
                                ByteCrossing = 90
                            End If
                        Case 15
                            msgService = arrivead
                            If TmpMsgLenght > 2 Then
                                ByteCrossing = 16
                            Else
                                ByteCrossing = 90
                            End If

                        Case 16 'Read Objectytype
                            msgObjType = arrivead
                            If TmpMsgLenght > 3 Then
                                ByteCrossing = 17
                            Else
                                ByteCrossing = 90
                            End If

                        Case 17
                            msgObjType += arrivead * (1 * 256)
                            If TmpMsgLenght > 4 Then
                                ByteCrossing = 18
                            Else
                                ByteCrossing = 90
                            End If

                        Case 18 'Read Object ID
                            msgObjID = arrivead
                            If TmpMsgLenght > 5 Then
                                ByteCrossing = 19
                            Else
                                ByteCrossing = 90
                            End If

                        Case 19
                            msgObjID += arrivead * (1 * 256)
                            If TmpMsgLenght > 6 Then
                                ByteCrossing = 20
                            Else
                                ByteCrossing = 90
                            End If

                        Case 20
                            msgObjID += arrivead * (1 * 65536)
                            If TmpMsgLenght > 7 Then
                                ByteCrossing = 21
                            Else
                                ByteCrossing = 90
                            End If
                        Case 21
                            msgObjID += arrivead * 16777216UL
                            If TmpMsgLenght > 8 Then
                                ByteCrossing = 22
                            Else
                                ByteCrossing = 90
                            End If

                        Case 22 'Read Property ID
                            msgPropertyID = arrivead
                            If TmpMsgLenght > 9 Then
                                ByteCrossing = 23
                            Else
                                ByteCrossing = 90
                            End If

                        Case 23
                            msgPropertyID += arrivead * (1 * 256)
                            If TmpMsgLenght > 10 Then
                                ByteCrossing = 24
                            Else
                                ByteCrossing = 90
                            End If
                        ' Data bytes grow msgPropertyValue one at a time. For length 14, states
                        ' 24–27 read four bytes and then 27 moves to 90. A length claiming more
                        ' than 57 data bytes reaches state 81, which matches no Case, so bytes are
                        ' ignored until the 2-second gap resets the parser.
                        Case 24 To 80
                            ReDim Preserve msgPropertyValue(ByteCrossing - 24)
                            msgPropertyValue(ByteCrossing - 24) = arrivead
                            If TmpMsgLenght > ByteCrossing - 23 + 10 Then
                                ByteCrossing += 1
                            Else
                                ByteCrossing = 90
                            End If
                        Case 90
                            ' The end index 23 + (length − 10) is the offset of the last payload
                            ' byte, matching what SendProtocol checksummed.
                            If arrivead <> ChkSum(ByteArray, 14, 23 + (TmpMsgLenght - 10)).FirstChecksum Then ChkError = True
                            ByteCrossing = 91
                        Case 91
                            If arrivead <> ChkSum(ByteArray, 14, 23 + (TmpMsgLenght - 10)).SecondChecksum Then ChkError = True
                            ' The parser is reset before delivery, so the next byte starts a new
                            ' frame even if the code below throws.
                            ByteCrossing = 0
                            Dim RCC_Val As New RCC_Data
                            ' The key is the decimal master address and object ID joined by ";" —
                            ' the form RegisterSensor keys must use.
                            RCC_Val.Address = msgMasterAdress.ToString("0") & ";" & msgObjID.ToString("0")
                            Dim elm As Byte
                            Dim ErrorText As String = ""
                            If ChkError = False Then
                                If msgPropertyValue IsNot Nothing Then
                                    ' Data is decoded by its length. Four bytes fill ValueFloat
                                    ' and ValueLong, one byte fills ValueInteger and ValueBoolean,
                                    ' and two bytes fill ValueInteger. Any other length leaves the
                                    ' defaults.
                                    If msgPropertyValue.Count = 4 Then RCC_Val.ValueFloat = Byte2Float(msgPropertyValue(0), msgPropertyValue(1), msgPropertyValue(2), msgPropertyValue(3)) Else RCC_Val.ValueFloat = 0.0F
                                    If msgPropertyValue.Count = 1 Then RCC_Val.ValueInteger = msgPropertyValue(0)
                                    If msgPropertyValue.Count = 2 Then RCC_Val.ValueInteger = msgPropertyValue(0) + msgPropertyValue(1) * (1 * 256)
                                    If msgPropertyValue.Count = 4 Then RCC_Val.ValueLong = msgPropertyValue(0) + msgPropertyValue(1) * 256UL + msgPropertyValue(2) * 65536UL + msgPropertyValue(3) * 16777216UL
                                    If msgPropertyValue.Count = 1 Then RCC_Val.ValueBoolean = CBool(msgPropertyValue(0))
                                    ' Delivery needs both a good checksum and a registered key.
                                    ' Any other frame is only shown in TxResult.
                                    If lstVal.Contains(RCC_Val.Address.ToString) Then
                                        lstVal(RCC_Val.Address).ObjectValueModifikation(RCC_Val)
                                        ErrorText &= " Object found "
                                    End If
                                Else
                                    ErrorText &= " Not a Object received "
                                End If
                            Else
                                ErrorText &= " Chksum Error "
                            End If

                            ' Decoded values and raw fields are written to TxResult for diagnosis,
                            ' whether or not the frame was delivered.
                            ErrorText &= " Adress: " & RCC_Val.Address & vbCrLf
                            ErrorText &= " Value Float: " & RCC_Val.ValueFloat.ToString & vbCrLf
                            ErrorText &= " Value Integer: " & RCC_Val.ValueInteger.ToString & vbCrLf
                            ErrorText &= " Value Long: " & RCC_Val.ValueLong.ToString & vbCrLf
                            ErrorText &= " Value Bool: " & RCC_Val.ValueBoolean.ToString & vbCrLf
                            ErrorText &= "Interpreted message: " & vbCrLf
                            ErrorText &= " ChkError " & ChkError & ";"
                            ErrorText &= " TmpMsgLenght " & TmpMsgLenght & ";"
                            ErrorText &= " msgSlaveAdress " & msgSlaveAdress & ";"
                            ErrorText &= " msgMasterAdress " & msgMasterAdress & ";"
                            ErrorText &= " msgRequestSuccess " & msgRequestSuccess & ";"
                            ErrorText &= " msgReplyRequest " & msgReplyRequest & ";"
                            ErrorText &= " msgObjID " & msgObjID & ";"
                            ErrorText &= " msgObjType " & msgObjType & ";"
                            ErrorText &= " msgPropertyID " & msgPropertyID & ";"
                            ErrorText &= " msgService " & msgService & ";"
                            ErrorText &= " Data:"
                            If msgPropertyValue IsNot Nothing Then

                                For Each elm In msgPropertyValue
                                    ErrorText &= " " & elm & ";"
                                Next
                            End If

                            TxResult.Text = ErrorText
                    End Select
                    String_Tmp &= Hex(arrivead).PadLeft(2, "0") & " "
                Next
                ' Beyond 10000 characters, Mid (1-based) from 5000 keeps only the newer tail of
                ' the log.
                If String_Tmp.Length > 10000 Then String_Tmp = Mid(String_Tmp, 5000)
                LastOut.Text = String_Tmp
                ' The timestamp is stamped after each batch of received bytes and drives the
                ' 2-second reset above.
                kTempTimeStamp = Now
            Else
                ' Sending happens only on ticks with no pending input, one frame per tick, so
                ' received bytes take priority.
                If Bufferliste.Count > 0 Then
                    TxOut(Bufferliste(0))
                    Bufferliste.RemoveAt(0)
                End If
            End If
        Catch ex As Exception
            ErrPointer.RaiseError("ProtoInTimer_Tick", Err.Number, ex.ToString, ex.Source)
        Finally

            ProtoInTimer.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Computes a Fletcher-style pair over msg(minlen..maxlen) inclusive: sumA starts at 255, and
    ''' each byte adds to sumA, then sumA adds to sumB, both mod 256. For example, bytes 0 then 1
    ''' give A=255, B=255, then A=0, B=255. If maxlen is below minlen, the sum runs to the end of
    ''' the array.
    ''' </summary>
    Private Function ChkSum(ByVal msg() As Byte, ByVal minlen As Integer, ByVal maxlen As Integer) As ChecksumPair
        Dim i, sumA, sumB As Integer
        If maxlen < minlen Then maxlen = msg.Length - 1
        sumA = (1 * 255)
        sumB = 0
        For i = minlen To maxlen Step 1
            sumA = (sumA + msg(i)) Mod 256
            sumB = (sumB + sumA) Mod 256
        Next
        Dim rValue As New ChecksumPair
        rValue.FirstChecksum = sumA
        rValue.SecondChecksum = sumB

        Return rValue
    End Function

    ''' <summary>
    ''' Holds the two checksum bytes so that callers can pick either one.
    ''' </summary>
    Private Class ChecksumPair
        Public FirstChecksum As Byte
        Public SecondChecksum As Byte
    End Class

    ''' <summary>
    ''' Decoded value passed to registered callers. Which value fields are filled depends on the
    ''' received data length.
    ''' </summary>
    Public Class RCC_Data
        Public Address As String
        Public ValueFloat As Single
        Public ValueInteger As Integer
        Public ValueLong As ULong
        Public ValueBoolean As Boolean
    End Class

    ''' <summary>
    ''' Rebuilds an IEEE single from little-endian bytes by hand. The sign is bit 7 of B3, the
    ''' exponent is the low 7 bits of B3 times 2 plus the top bit of B2, minus 127, and the mantissa
    ''' is 1 + 23 bits / 2^23. For example, bytes 00 00 80 3F give exponent 0 and mantissa 1.0, so
    ''' the result is 1.0.
    ''' </summary>
    Public Function Byte2Float(ByVal B0 As Byte, ByVal B1 As Byte, ByVal B2 As Byte, ByVal B3 As Byte) As Double
        Dim F_Sign As Integer = (B3 And &H80S) \ (1 * &H80S)
        Dim F_Exponent As Integer = (B3 And &H7FS) * 2
        F_Exponent += (B2 And &H80S) \ (1 * &H80S)
        F_Exponent += -127
        Dim F_Value As Integer = (B2 And &H7FS) * (1 * &H10000)
        F_Value += B1 * (1 * &H100)
        F_Value += B0
        Dim F_result As Double = F_Value
        F_result /= (&H800000)
        F_result += &H1S
        ' The factor is 1 for sign 0 and −1 for sign 1.
        Return ((-2 * F_Sign) + 1) * F_result * 2 ^ F_Exponent
    End Function

    ''' <summary>
    ''' Inverse of Byte2Float, returning the bytes least significant first. Zero gives four zero
    ''' bytes.
    ''' </summary>
    Public Function Float2Byte(ByVal Value As Single) As Byte()
        Dim F_Exponent As Integer
        Dim F_Value As ULong
        Dim result(3) As Byte
        Dim input As Single = Value
        If input <> 0 Then
            ' The exponent is estimated from log2 and then corrected until |input| / 2^e lies in
            ' [1, 2). For example, 230 gives log2 ≈ 7.85, which rounds to 7, and 230/128 =
            ' 1.796875.
            F_Exponent = Math.Round(Log2(Math.Abs(input)) - 0.5)
            If Math.Abs(input) / (2 ^ F_Exponent) >= 2 Then F_Exponent += 1
            If Math.Abs(input) / (2 ^ F_Exponent) < 1 Then F_Exponent -= 1
            ' The fraction part times 2^23 becomes the mantissa. For 230 that is 0.796875 ×
            ' 8388608 = 0x660000.
            F_Value = ((Math.Abs(input) / (2 ^ F_Exponent)) - 1) * (&H800000)
            F_Exponent += &H7FS
            ' The exponent is biased by 127 and placed at bit 23. For 230 that is 134 × 0x800000 =
            ' 0x43000000, so the result is 0x43660000, giving bytes 00 00 66 43.
            F_Value = F_Value Or (F_Exponent * (&H800000))
            If input < 0 Then F_Value = F_Value Or (&H80000000UL)
        Else
            F_Value = 0
        End If
        result(0) = (F_Value And &HFFS) / (1 * &H1S)
        result(1) = (F_Value And &HFF00) / (1 * &H100S)
        result(2) = (F_Value And &HFF0000) / (1 * &H10000)
        result(3) = (F_Value And &HFF000000) / (1 * &H1000000)
        Float2Byte = result
    End Function

    Private Function Log2(ByVal input As Double) As Double
        ' Computes the base-2 logarithm by change of base.
        Dim result As Double = Math.Log(input) / Math.Log(2)
        Log2 = result
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Send.Click
        ' Queues a frame from the form's fields. Service, object type and property are parsed from
        ' the first three characters of their combo-box text.
        SendProtocol(E_ReqType.ReadProperty, Val(TxDestAds.Text), Val(Mid(CbService.Text, 1, 3)), Val(Mid(CbObjType.Text, 1, 3)), Val(TxObjID.Text), Val(Mid(CbPropID.Text, 1, 3)), New Byte() {})
    End Sub

    Private Sub BtDelLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtDelLog.Click
        ' Clears the shared log shown in LastOut.
        String_Tmp = ""
        LastOut.Text = String_Tmp
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shows the Byte2Float result for four fixed bytes.
        MsgBox(Byte2Float(&H0, &H0, &H66, &H43))
    End Sub

End Class
