' Receives UDP datagrams in an endless loop and decodes the STX-framed register frames inside them
' one byte at a time, checking each frame's CRC and closing ETX byte before acting on it. For
' frames with command 17, the register block is copied into DataPrev. Every register that changed,
' or is flagged in PendingData, is split into two bytes and queued through AnounceModule, which
' adds the address offset for its register type. WriteProtocol builds outgoing frames in the same
' STX, body, CRC, ETX layout and writes them to NetworkStream, and CRC16Modbus serves both
' directions. UDPClient, Queue, the three register arrays and the CRC lookup table must exist
' before BCCommunication starts.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Partial Public Class RenleVexTS_Interface
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IInterface 'muss implementiert sein

#Region "Declarations"
    ''' <summary>
    ''' Text trace of the last accepted register frame: "Get Reg: " followed by "register: hex
    ''' value" pairs.
    ''' </summary>
    Dim PrevAddress As String
    ''' <summary>
    ''' These offsets are held as Object, so the additions and subtractions that use them in this
    ''' class are late bound.
    ''' </summary>
    Dim IRAddressOffset As Object
    Dim ORAddressOffset As Object
    Dim TRAddressOffset As Object
    Dim GR1AddressOffset As Object
    Dim GR2AddressOffset As Object
    Dim GR3AddressOffset As Object
    Dim GR4AddressOffset As Object
    Dim GR5AddressOffset As Object
    Dim GR6AddressOffset As Object
    Dim IpAddressOffset As Object
    ''' <summary>
    ''' DataPrev, Data and PendingData are parallel arrays indexed by register position relative to
    ''' IpAddressOffset. DataPrev receives each incoming block, Data keeps the last announced value,
    ''' and a True in PendingData forces that register to be announced even when unchanged.
    ''' </summary>
    Dim DataPrev() As UInt16
    Dim Data() As UInt16

    Dim PendingData() As Boolean
    ''' <summary>
    ''' Holds the QueueValues_Class items appended by AnounceModule.
    ''' </summary>
    Dim Queue As ArrayList
    ''' <summary>
    ''' Lookup table for CRC16Modbus, stored as strings and converted with CLng on each use; it is
    ''' indexed by a masked byte, so it needs 256 entries.
    ''' </summary>
    Private CRC16Modbus_Cast() As String
#End Region

    ''' <summary>
    ''' Receive blocks, so this loop holds the calling thread until UDPClient is disposed. Frame
    ''' layout: STX 2, command, length low, length high, start register low and high, register
    ''' count, data bytes low first, CRC low and high, ETX 3. RxState persists across datagrams, so
    ''' one frame may arrive split over several of them.
    ''' </summary>
    Private Sub BCCommunication()
        Dim ReducedModus As Boolean
        Dim ComputedCrc As Integer
        Dim RxData(0) As Byte
        Dim DataCount As Integer
        Dim ProtocolData() As Byte
        Dim RegisterData() As UInt16
        Dim ReceivedCrc As Integer

        ' Time of the last byte seen, used to drop partial frames that stall.
        Dim Aufzeichnungszeit As Date = Now
        Dim RxState As Integer
        Dim RegNum As Integer
        Dim FrameLength As Integer
        Dim Registertype As e_Regtype

        Try
            Dim endPoint As New System.Net.IPEndPoint(IPAddress.Any, 0)
            Dim ReceivedData() As Byte

            Do
                Try
                    ' Receive blocks until a datagram arrives. The inner Catch reports a failure
                    ' and the loop goes on after the same pause; a closed client ends the loop.
                    ReceivedData = UDPClient.Receive(endPoint)


                    '________________________UDP Empfang_______________________________________
                    If ReceivedData.Length > 0 Then
                        LedBC.LEDValue = True

                        ' After more than 5 seconds without bytes, a half-read frame is abandoned
                        ' and parsing restarts with the STX search.
                        If Now.Subtract(Aufzeichnungszeit).TotalSeconds > 5 Then
                            RxState = 0
                        End If

                        For i As Integer = 0 To ReceivedData.Length - 1
                            ' Counts every byte, including bytes skipped while searching for STX.
                            BytesRead += 1

                            RxData(0) = ReceivedData(i)
                            Aufzeichnungszeit = Now


                            Select Case RxState
                                Case 0
                                    FrameLength = 0
                                    If RxData(0) = 2 Then
                                        RxState = 1
                                    End If

                                    DataCount = 0
                                Case 1
                                    ' Only command 17 gets a register type; other commands are
                                    ' still parsed and CRC-checked but change nothing because the
                                    ' type stays 0.
                                    Registertype = 0
                                    ReducedModus = False
                                    Select Case RxData(0)
                                        Case 17
                                            Registertype = e_Regtype.Reg_IP

                                    End Select

                                    If RxData(0) = &HA3 Then
                                        ReducedModus = True
                                        RxState = 4 'jump to CRC low
                                    Else

                                        RxState = 2 'jump to length low

                                    End If
                                    ' Six elements hold the command and fixed header fields until
                                    ' case 3 grows the array. In reduced mode only element 0 is
                                    ' set, so the CRC is computed over A3 followed by five zero
                                    ' bytes.
                                    ReDim ProtocolData(5)
                                    ProtocolData(0) = RxData(0)

                                Case 2
                                    FrameLength = RxData(0)
                                    ProtocolData(1) = RxData(0)

                                    RxState = 3  'jump to length high
                                ' When ReducedModus is True, 3 And (Not ReducedModus) evaluates to
                                ' 0, so steps 3 to 6 skip these cases. The &HA3 frame then falls
                                ' through to the CRC cases, which sit at 4, 5 and 6 because
                                ' FrameLength stayed 0.
                                ' That frame is STX, A3, CRC low, CRC high, ETX.
                                Case 3 And (Not ReducedModus)
                                    ' Example: length bytes 07 00 give FrameLength 7, which is
                                    ' register low, register high, count and four data bytes, so
                                    ' ProtocolData grows to 10 elements.
                                    FrameLength = FrameLength + RxData(0) * 256
                                    ' A length below 3 cannot hold the register number and count,
                                    ' so the frame is dropped.
                                    If FrameLength < 3 Then
                                        LedErr.LEDValue = True
                                        RxState = 0
                                        Exit Select
                                    End If
                                    ' The length field counts the start register, the count byte
                                    ' and the data bytes. The array holds the
                                    ' command, the two length bytes and that many payload bytes,
                                    ' which is the exact range the CRC covers.
                                    ReDim Preserve ProtocolData(FrameLength + 2)
                                    ProtocolData(2) = RxData(0)
                                    RxState = 4
                                Case 4 And (Not ReducedModus)
                                    RegNum = RxData(0)
                                    ' RxState - 1 maps states 4, 5 and 6 to ProtocolData indexes
                                    ' 3, 4 and 5, and each later data state to the next index.
                                    ProtocolData(RxState - 1) = RxData(0)
                                    RxState = 5
                                Case 5 And (Not ReducedModus)
                                    RegNum = RegNum + RxData(0) * 256
                                    ProtocolData(RxState - 1) = RxData(0)
                                    RxState = 6
                                Case 6 And (Not ReducedModus)
                                    Dim AnzahlDaten As Integer = RxData(0)
                                    ' A count of 0 gives an empty array: the data bytes still
                                    ' enter the CRC, but none are decoded.
                                    ReDim RegisterData(AnzahlDaten - 1)
                                    ProtocolData(RxState - 1) = RxData(0)
                                    RxState = 7
                                ' Covers states 7 through FrameLength + 3. Example: count 2 with
                                ' bytes 34 12 78 56 gives registers 1234 and 5678 hex. Bytes
                                ' beyond count times 2 are kept for the CRC only.
                                Case Is < (FrameLength + 4) And (Not ReducedModus)
                                    'read Data
                                    ProtocolData(RxState - 1) = RxData(0)
                                    If RegisterData.Length * 2 > DataCount Then
                                        If DataCount Mod 2 = 0 Then
                                            RegisterData(DataCount \ 2) = RxData(0)
                                        Else
                                            RegisterData(DataCount \ 2) += RxData(0) * &H100
                                        End If
                                    End If
                                    DataCount += 1
                                    RxState = RxState + 1

                                ' In normal mode this is the state after the last data byte; in
                                ' reduced mode FrameLength is 0, so it is state 4.
                                Case Is = (FrameLength + 4)
                                    ' first byte CRC
                                    ReceivedCrc = RxData(0)
                                    RxState = RxState + 1
                                Case Is = (FrameLength + 5)
                                    ReceivedCrc = ReceivedCrc + RxData(0) * 256
                                    ' The CRC covers everything between STX and the CRC bytes, the
                                    ' same range WriteProtocol covers when sending.
                                    ComputedCrc = CRC16Modbus(ProtocolData)
                                    RxState = RxState + 1
                                Case Is = (FrameLength + 6)

                                    ' Reduced frames end here with no action and no error,
                                    ' whatever their CRC or end byte.
                                    If ReducedModus = False Then

                                        ' The end byte must be ETX (3) and both CRCs must match;
                                        ' otherwise the frame is discarded with the error LED set.
                                        If RxData(0) = 3 And ReceivedCrc = ComputedCrc Then
                                            PrevAddress = "Get Reg: "
                                            If Registertype = e_Regtype.Reg_IP Then
                                                ' RegNum is the first register number. The copy
                                                ' happens only if the whole block fits into
                                                ' DataPrev, Data and PendingData.
                                                Dim StartIndex As Integer = RegNum - IpAddressOffset
                                                ' Example: RegNum 105 with IpAddressOffset 100 and
                                                ' two registers gives StartIndex 5 and EndIndex 7,
                                                ' so indexes 5 and 6 are updated.
                                                Dim EndIndex As Integer = StartIndex + RegisterData.Length
                                                If StartIndex < 0 OrElse EndIndex > DataPrev.Length OrElse EndIndex > Data.Length OrElse EndIndex > PendingData.Length Then
                                                    LedErr.LEDValue = True
                                                Else
                                                    Array.Copy(RegisterData, 0, DataPrev, StartIndex, RegisterData.Length)

                                                    For q As Integer = StartIndex To EndIndex - 1
                                                        PrevAddress = PrevAddress & CStr(RegNum + q - StartIndex) & ": " & Hex(DataPrev(q)) & " "
                                                        ' Or evaluates both sides; either a changed value or
                                                        ' a pending flag triggers the announcement.
                                                        If DataPrev(q) <> Data(q) Or PendingData(q) Then
                                                            PendingData(q) = False
                                                            ' Register index 5 goes out as its low byte at
                                                            ' address 10 and its high byte at address 11, before
                                                            ' AnounceModule adds IpAddressOffset.
                                                            AnounceModule(Registertype, q * 2, DataPrev(q) And &HFFUS)
                                                            AnounceModule(Registertype, q * 2 + 1, DataPrev(q) >> 8)
                                                            Data(q) = DataPrev(q)
                                                        End If
                                                    Next
                                                    PrevAddress = PrevAddress & " "
                                                End If

                                            End If


                                        Else
                                            LedErr.LEDValue = True

                                        End If
                                    End If

                                    ' Reset after the end byte whatever the outcome, so the next
                                    ' byte starts a new STX search.
                                    RxState = 0
                            End Select

                        Next
                        ' LedBC is lit only while one datagram is being parsed.
                        LedBC.LEDValue = False
                    End If
                Catch ex As ObjectDisposedException
                    Exit Do
                Catch ex As System.Exception
                    LedErr.LEDValue = True
                    ErrPointer.RaiseError("UDP_COM", Err.Number, ex.ToString, ex.Source)


                End Try
                System.Threading.Thread.Sleep(300)
            Loop

        Catch ex As System.Exception
            ' Only exceptions outside the inner Try reach here; they are reported as "UDP_Init",
            ' and the method returns.
            LedErr.LEDValue = True
            ErrPointer.RaiseError("UDP_Init", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub


#Region "UDP-Carta Communication"

    ''' <summary>
    ''' Adds the offset for the register type to Address and appends one queue entry. Example:
    ''' Reg_GR with Address 4 and GR1AddressOffset 10 gives Address 14 and Source "GR14"; Reg_GR2
    ''' with the same numbers gives "GR214", because the sum is appended to the type text.
    ''' </summary>
    Public Sub AnounceModule(ByVal Registertype As e_Regtype, ByVal Address As Integer, ByVal value As UInt16)

        Dim Source As String = ""
        Try
            LedBusOut.LEDValue = True


            Select Case Registertype

                Case e_Regtype.Reg_GR
                    Source = "GR" & Address + GR1AddressOffset
                    Address = Address + GR1AddressOffset

                Case e_Regtype.Reg_GR2
                    Source = "GR2" & Address + GR2AddressOffset
                    Address = Address + GR2AddressOffset

                Case e_Regtype.Reg_GR3
                    Source = "GR3" & Address + GR3AddressOffset
                    Address = Address + GR3AddressOffset

                Case e_Regtype.Reg_GR4
                    Source = "GR4" & Address + GR4AddressOffset
                    Address = Address + GR4AddressOffset

                Case e_Regtype.Reg_GR5
                    Source = "GR5" & Address + GR5AddressOffset
                    Address = Address + GR5AddressOffset

                Case e_Regtype.Reg_GR6
                    Source = "GR6" & Address + GR6AddressOffset
                    Address = Address + GR6AddressOffset

                Case e_Regtype.Reg_OR
                    Source = "OR" & Address + ORAddressOffset
                    Address = Address + ORAddressOffset

                Case e_Regtype.Reg_TR
                    Source = "TR" & Address + TRAddressOffset
                    Address = Address + TRAddressOffset


                Case e_Regtype.Reg_IR
                    Source = "IR" & Address + IRAddressOffset
                    Address = Address + IRAddressOffset

                ' Reg_IP leaves Source empty; a type not listed keeps both Source and Address
                ' unchanged.
                Case e_Regtype.Reg_IP
                    Address = Address + IpAddressOffset


            End Select


            Queue.Add(New QueueValues_Class(Source, Registertype, Address, value))

            LedBusOut.LEDValue = False
        Catch ex As System.Exception

            ErrPointer.RaiseError("AnounceModule", Err.Number, ex.ToString, ex.Source)

        End Try
    End Sub

    ''' <summary>
    ''' Wraps the body as STX, body, CRC low, CRC high, ETX. Example: a 3-byte body gives 7 bytes:
    ''' STX at 0, data at 1 to 3, CRC at 4 and 5, ETX at 6.
    ''' </summary>
    Public Sub WriteProtocol(ByVal DataWhitoutStxCrcEtx() As Byte)
        Try

            Dim CRC As Int64
            Dim NewSendbytes(DataWhitoutStxCrcEtx.Length + 2 + 1) As Byte
            Array.Copy(DataWhitoutStxCrcEtx, 0, NewSendbytes, 1, DataWhitoutStxCrcEtx.Length)
            CRC = CRC16Modbus(DataWhitoutStxCrcEtx)
            NewSendbytes(0) = &H2
            ' Low byte first, the order in which BCCommunication reads CRCs.
            NewSendbytes(NewSendbytes.Length - 3) = CRC And &HFF
            NewSendbytes(NewSendbytes.Length - 2) = CRC \ 256
            NewSendbytes(NewSendbytes.Length - 1) = &H3
            BytesWritten = BytesWritten + NewSendbytes.Length

            Try
                NetworkStream.Write(NewSendbytes, 0, NewSendbytes.Length)


            Catch ex As Exception
                ErrPointer.RaiseError("ProtocolWrite", Err.Number, ex.ToString, ex.Source)
                ' A failed write is reported and the connection is closed through CloseCOM; other
                ' failures, such as a null body, reach the outer Catch.
                CloseCOM()

            End Try


        Catch ex As System.Exception
            ErrPointer.RaiseError("ProtocolWrite_V2", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub
    ''' <summary>
    ''' Table-driven CRC starting from 0: each byte is XORed into the running value, the low 8 bits
    ''' index the table, and the value shifted right by 8 is XORed in. An empty array returns 0, and
    ''' after a reported exception the function returns the default 0.
    ''' </summary>
    Public Function CRC16Modbus(ByVal OutputString() As Byte) As Int64
        Try


            Dim WORData As Int64
            WORData = 0
            For i As Integer = 0 To OutputString.Length - 1
                Dim temp As Int64
                temp = WORData Xor OutputString(i)
                WORData = CLng(CRC16Modbus_Cast(CInt(temp And &HFF))) Xor (WORData >> 8)
            Next
            Return WORData
        Catch ex As System.Exception
            ErrPointer.RaiseError("CRC16Modbus", Err.Number, ex.ToString, ex.Source)
        End Try
    End Function

#End Region

End Class
