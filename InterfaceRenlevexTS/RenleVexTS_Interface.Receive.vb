' Runs a background loop that keeps a TCP connection to a simulation open, sends queued telegrams
' and decodes the byte stream coming back. Each received byte moves a state machine through one
' frame: start byte 2, command, 16-bit length, 16-bit start register, register count,
' little-endian register words, a 16-bit CRC and an end byte. A frame with a matching CRC and end
' byte 3 is copied into the class's register arrays, chosen by command and start register. Each
' changed element is then announced and its "alt" snapshot updated. RegBlockFits guards every
' copy, and the LED fields only flash briefly as activity indicators.
Imports InterfacesAndClasses
Imports InterfacesAndClasses2
Imports Rappo.CRC
Imports System.Net.Sockets
Imports System.Threading
Partial Public Class RenleVexTS_Interface
    Inherits UserControl
    Implements ModuleFilter.IInterface


    ''' <summary>
    ''' Loops until its outer handler is reached. Each pass reconnects if needed, sends at most one
    ''' queued telegram, parses the bytes available at that moment, then sleeps. Parser state lives
    ''' in locals, so a partial frame carries over between passes.
    ''' </summary>
    Private Sub GetDataFromSimulation()
        ' FrameLength holds the frame's length field. It counts the bytes after that field:
        ' register number (2), count (1) and data.
        Dim i, FrameLength, ByteCount, RegCount, ComputedCrc As Integer
        ' A one-byte buffer, because the stream is read and parsed a byte at a time.
        Dim RxData(0) As Byte
        ' Holds the frame from the command byte through the data bytes, without start byte, CRC or
        ' end byte. It is exactly the input to the CRC check.
        Dim u8Message() As Byte
        ' Decoded 16-bit register values, sized from the count byte in state 6.
        Dim RegVal() As UShort
        ' Time of the last received byte, used by the five-second timeout that drops a partial
        ' frame.
        Dim LastRxTime As Date = Now
        ' 0 waits for the start byte, 1 takes the command, 2 and 3 the length, 4 and 5 the
        ' register number, 6 the count, 7 to FrameLength + 3 the data, FrameLength + 4 and + 5 the
        ' CRC, and FrameLength + 6 the end byte.
        Dim RxState As Integer
        Dim regtype As e_Regtype
        Dim RegNum As Integer
        ' Set for command 163, whose frame carries only the command and a CRC before the end byte.
        Dim ReducedModus As Boolean
        Dim ReceivedCrc As Integer
        Dim iChecknew As Integer
        Try
            While True
                Try
                    ' Replaces a dropped client with a new one, using the stored address and port
                    ' settings; Val turns the port text into a number. If Connect throws, the
                    ' inner handler reports it and the next pass tries again.
                    If TcpClient.Connected = False Then
                        TcpClient.Close()
                        TcpClient = New TcpClient
                        TcpClient.Connect(HouseBaseAccess.ReadText(TCPSimIPPN, ""), Val(HouseBaseAccess.ReadText(TCPSimPort, "")))
                        NetworkStream = TcpClient.GetStream
                        LedErr.LEDValue = False
                    End If
                    ' Sends the oldest entry first. It is removed only after WriteProtocol
                    ' returns, so an entry whose write throws stays queued and is sent again on
                    ' the next pass.
                    If SendQueue.Count > 0 Then
                        LedRSOut.LEDValue = True
                        WriteProtocol(CType(SendQueue.Item(0), SendEntry).Telegram)
                        SendQueue.RemoveAt(0)
                        LedRSOut.LEDValue = False
                    End If
                    ' A gap of more than five seconds since the last byte discards any half-read
                    ' frame, so the next byte is checked as a start byte.
                    If Now.Subtract(LastRxTime).TotalSeconds > 5 Then
                        RxState = 0
                    End If
                    ' The upper bound is read once when the loop starts, so bytes arriving during
                    ' parsing wait for the next pass.
                    For i = 0 To TcpClient.Available - 1
                        LedRSIn.LEDValue = True
                        RxByteCounter = RxByteCounter + 1
                        NetworkStream.Read(RxData, 0, 1)
                        LastRxTime = Now
                        Select Case RxState
                            Case 0
                                FrameLength = 0
                                ' Any byte other than 2 is skipped here. ByteCount is also reset
                                ' here, so it starts at zero for each frame.
                                If RxData(0) = 2 Then RxState = 1
                                ByteCount = 0
                            Case 1
                                ' Commands other than the four register commands and 163 give
                                ' NoReg. Such a frame is still parsed and checked but stores
                                ' nothing.
                                regtype = e_Regtype.NoReg
                                ReducedModus = 0
                                If RxData(0) = 22 Then regtype = e_Regtype.Reg_GR
                                If RxData(0) = 21 Then regtype = e_Regtype.Reg_OR
                                If RxData(0) = 25 Then regtype = e_Regtype.Reg_TR
                                If RxData(0) = 20 Then regtype = e_Regtype.Reg_IR
                                ' Command 163 has no length or register fields. FrameLength stays
                                ' 0, so state 4 equals FrameLength + 4 and the next two bytes are
                                ' taken as the CRC.
                                If RxData(0) = 163 Then
                                    ReducedModus = 1
                                    RxState = 4
                                Else
                                    RxState = 2
                                End If
                                ' Six bytes cover the reduced frame. A normal frame resizes this
                                ' in state 3, and Preserve keeps the command byte and the low
                                ' length byte.
                                ReDim u8Message(5)
                                u8Message(0) = RxData(0)
                            Case 2
                                ' The length arrives low byte first.
                                FrameLength = RxData(0)
                                u8Message(1) = RxData(0)
                                RxState = 3
                            ' These guards use the Boolean as a bit mask. With ReducedModus False,
                            ' Not gives -1 and the value is unchanged (3 And -1 = 3). With it
                            ' True, the value becomes 0, so states 3 to 6 and the data state are
                            ' skipped and a reduced frame moves straight to the CRC cases.
                            Case 3 And Not ReducedModus
                                FrameLength = FrameLength + RxData(0) * 256
                                ' The buffer becomes FrameLength + 3 bytes: command, two length
                                ' bytes, then the counted bytes. Example: two registers give 4
                                ' data bytes, so FrameLength = 7 and indices 0 to 9.
                                ReDim Preserve u8Message(FrameLength + 2)
                                u8Message(2) = RxData(0)
                                ' A length below 3 cannot hold the register number and count, so
                                ' the frame is dropped and the search for a start byte resumes.
                                RxState = If(FrameLength < 3, 0, 4)
                            Case 4 And Not ReducedModus
                                RegNum = RxData(0)
                                ' Header bytes go to index RxState - 1: state 4 writes index 3,
                                ' state 5 index 4, state 6 index 5, right after the length bytes.
                                u8Message(RxState - 1) = RxData(0)
                                RxState = 5
                            Case 5 And Not ReducedModus
                                RegNum = RegNum + RxData(0) * 256
                                u8Message(RxState - 1) = RxData(0)
                                RxState = 6
                            Case 6 And Not ReducedModus
                                RegCount = RxData(0)
                                ' A count of 0 gives ReDim RegVal(-1), an empty array, so no data
                                ' byte is decoded and the later copy moves nothing.
                                ReDim RegVal(RegCount - 1)
                                u8Message(RxState - 1) = RxData(0)
                                RxState = 7
                            ' States 7 to FrameLength + 3 are data. Each byte is also written to
                            ' u8Message at RxState - 1 so the CRC covers it.
                            Case Is < (FrameLength + 4) And Not ReducedModus
                                u8Message(RxState - 1) = RxData(0)
                                ' Words are assembled low byte first: bytes 0x34 then 0x12 give
                                ' 0x34 + 0x12 * 256 = 0x1234. Bytes beyond 2 * RegCount are kept
                                ' in u8Message for the CRC but not decoded.
                                If RegVal.Length * 2 > ByteCount Then
                                    If ByteCount Mod 2 = 0 Then
                                        RegVal(ByteCount \ 2) = RxData(0)
                                    Else
                                        RegVal(ByteCount \ 2) = RegVal(ByteCount \ 2) + RxData(0) * 256
                                    End If
                                End If
                                ByteCount += 1
                                RxState += 1
                            Case FrameLength + 4 'CRC
                                ' The CRC arrives low byte first. For a reduced frame, FrameLength
                                ' is 0, so this is state 4.
                                ReceivedCrc = RxData(0)
                                RxState += 1
                            Case FrameLength + 5 'CRC
                                ReceivedCrc = ReceivedCrc + RxData(0) * 256
                                ' Computed over the whole u8Message buffer, which starts at the
                                ' command byte and excludes the start byte 2.
                                ComputedCrc = CRC16Modbus(u8Message)
                                RxState += 1
                            Case FrameLength + 6
                                If ReducedModus = False Then
                                    ' Data is used only when the end byte is 3 and both CRCs
                                    ' agree; otherwise the error LED is flashed.
                                    If RxData(0) = 3 And ReceivedCrc = ComputedCrc Then
                                        LedInOK.LEDValue = True
                                        If regtype = e_Regtype.Reg_OR Then
                                            ' Command 21 writes to VentilRueckl, with the register
                                            ' number shifted by AdrOffset. A block that would
                                            ' overrun the array is rejected as a whole.
                                            If Not RegBlockFits(VentilRueckl, RegNum - AdrOffset, RegVal.Length) Then
                                                LedErr.LEDValue = True
                                            Else
                                                Array.Copy(RegVal, 0, VentilRueckl, RegNum - AdrOffset, RegVal.Length)
                                                ' An element is announced if its value differs from
                                                ' the last announced snapshot, or if its RegCh flag
                                                ' is set. Its flag is then cleared and the snapshot
                                                ' updated. Each snapshot and flag array is indexed
                                                ' like its target, so it must be at least as long.
                                                For iChecknew = (RegNum - AdrOffset) To Math.Min((RegNum - AdrOffset) + RegVal.Length - 1, VentilRueckl.Length - 1)
                                                    If (VentilRueckl(iChecknew) <> VentilRuecklalt(iChecknew)) Or (RegCh_VentilRueckl(iChecknew)) Then
                                                        RegCh_VentilRueckl(iChecknew) = False
                                                        LedChng.LEDValue = True
                                                        AnounceModule(regtype, iChecknew, VentilRueckl(iChecknew))
                                                        VentilRuecklalt(iChecknew) = VentilRueckl(iChecknew)
                                                    End If
                                                Next
                                            End If
                                        End If
                                        If regtype = e_Regtype.Reg_GR Then
                                            ' The first matching case wins, so these limits are
                                            ' expected to rise in this order. Only the start
                                            ' register picks the target, so a block crossing a
                                            ' limit is copied whole into one array if it fits.
                                            Select Case RegNum
                                                Case Is <= EndRegGR4
                                                    ' regtype is narrowed to a sub-type here, and that
                                                    ' sub-type is what AnounceModule receives for this
                                                    ' range.
                                                    regtype = e_Regtype.Reg_GR4
                                                    If Not RegBlockFits(Rsp4Array, RegNum - StartRegGR4, RegVal.Length) Then
                                                        LedErr.LEDValue = True
                                                    Else
                                                        Array.Copy(RegVal, 0, Rsp4Array, RegNum - StartRegGR4, RegVal.Length)
                                                        For iChecknew = (RegNum - StartRegGR4) To Math.Min((RegNum - StartRegGR4) + RegVal.Length - 1, Rsp4Array.Length - 1)
                                                            If (Rsp4Array(iChecknew) <> Rsp4ArrayAlt(iChecknew)) Or (RegCh_Rsp4Array(iChecknew)) Then
                                                                RegCh_Rsp4Array(iChecknew) = False
                                                                LedChng.LEDValue = True
                                                                AnounceModule(regtype, iChecknew, Rsp4Array(iChecknew))
                                                                Rsp4ArrayAlt(iChecknew) = Rsp4Array(iChecknew)
                                                            End If
                                                        Next
                                                    End If
                                                ' Each range uses its own base constant as the
                                                ' offset into its array. For example, VentilRspArray
                                                ' is indexed from StartRegVentil2 and DiscreteOutPut
                                                ' from StartRegVentil.
                                                Case Is < StartRegVentil2
                                                    regtype = e_Regtype.Reg_GR
                                                    If Not RegBlockFits(ReglerRspArray, RegNum - StartRegRspArray, RegVal.Length) Then
                                                        LedErr.LEDValue = True
                                                    Else
                                                        Array.Copy(RegVal, 0, ReglerRspArray, RegNum - StartRegRspArray, RegVal.Length)
                                                        For iChecknew = (RegNum - StartRegRspArray) To Math.Min((RegNum - StartRegRspArray) + RegVal.Length - 1, ReglerRspArray.Length - 1)
                                                            If (ReglerRspArray(iChecknew) <> ReglerRspArrayalt(iChecknew)) Or (RegCh_ReglerRsp(iChecknew)) Then
                                                                RegCh_ReglerRsp(iChecknew) = False
                                                                LedChng.LEDValue = True
                                                                AnounceModule(regtype, iChecknew, ReglerRspArray(iChecknew))
                                                                ReglerRspArrayalt(iChecknew) = ReglerRspArray(iChecknew)
                                                            End If
                                                        Next
                                                    End If
                                                Case Is < StartRegVentil
                                                    regtype = e_Regtype.Reg_GR2
                                                    If Not RegBlockFits(VentilRspArray, RegNum - StartRegVentil2, RegVal.Length) Then
                                                        LedErr.LEDValue = True
                                                    Else
                                                        Array.Copy(RegVal, 0, VentilRspArray, RegNum - StartRegVentil2, RegVal.Length)
                                                        For iChecknew = (RegNum - StartRegVentil2) To Math.Min((RegNum - StartRegVentil2) + RegVal.Length - 1, VentilRspArray.Length - 1)
                                                            If (VentilRspArray(iChecknew) <> VentilRspArrayalt(iChecknew)) Or (RegCh_VentilRsp(iChecknew)) Then
                                                                RegCh_VentilRsp(iChecknew) = False
                                                                LedChng.LEDValue = True
                                                                AnounceModule(regtype, iChecknew, VentilRspArray(iChecknew))
                                                                VentilRspArrayalt(iChecknew) = VentilRspArray(iChecknew)
                                                            End If
                                                        Next
                                                    End If
                                                Case Is < StartRegDO
                                                    regtype = e_Regtype.Reg_GR3
                                                    If Not RegBlockFits(DiscreteOutPut, RegNum - StartRegVentil, RegVal.Length) Then
                                                        LedErr.LEDValue = True
                                                    Else
                                                        Array.Copy(RegVal, 0, DiscreteOutPut, RegNum - StartRegVentil, RegVal.Length)
                                                        For iChecknew = (RegNum - StartRegVentil) To Math.Min((RegNum - StartRegVentil) + RegVal.Length - 1, DiscreteOutPut.Length - 1)
                                                            If (DiscreteOutPut(iChecknew) <> DiscreteOutPutAlt(iChecknew)) Or (RegCh_DiscreteOutPut(iChecknew)) Then
                                                                RegCh_DiscreteOutPut(iChecknew) = False
                                                                LedChng.LEDValue = True
                                                                AnounceModule(regtype, iChecknew, DiscreteOutPut(iChecknew))
                                                                DiscreteOutPutAlt(iChecknew) = DiscreteOutPut(iChecknew)
                                                            End If
                                                        Next
                                                    End If
                                                Case Is < StartRegMR
                                                    regtype = e_Regtype.Reg_GR5
                                                    If Not RegBlockFits(Antwort, RegNum - StartRegDO, RegVal.Length) Then
                                                        LedErr.LEDValue = True
                                                    Else
                                                        Array.Copy(RegVal, 0, Antwort, RegNum - StartRegDO, RegVal.Length)
                                                        For iChecknew = (RegNum - StartRegDO) To Math.Min((RegNum - StartRegDO) + RegVal.Length - 1, Antwort.Length - 1)
                                                            If (Antwort(iChecknew) <> AntwortAlt(iChecknew)) Or (RegCh_Antwort(iChecknew)) Then
                                                                RegCh_Antwort(iChecknew) = False
                                                                LedChng.LEDValue = True
                                                                AnounceModule(regtype, iChecknew, Antwort(iChecknew))
                                                                AntwortAlt(iChecknew) = Antwort(iChecknew)
                                                            End If
                                                        Next
                                                    End If
                                                ' Covers every remaining register number, so every
                                                ' GR frame reaches one of the six arrays.
                                                Case Is >= StartRegMR
                                                    regtype = e_Regtype.Reg_GR6
                                                    If Not RegBlockFits(MesswerteArray, RegNum - StartRegMR, RegVal.Length) Then
                                                        LedErr.LEDValue = True
                                                    Else
                                                        Array.Copy(RegVal, 0, MesswerteArray, RegNum - StartRegMR, RegVal.Length)
                                                        For iChecknew = (RegNum - StartRegMR) To Math.Min((RegNum - StartRegMR) + RegVal.Length - 1, MesswerteArray.Length - 1)
                                                            If (MesswerteArray(iChecknew) <> MesswerteArrayAlt(iChecknew)) Or (RegCh_MesswerteArray(iChecknew)) Then
                                                                RegCh_MesswerteArray(iChecknew) = False
                                                                LedChng.LEDValue = True
                                                                AnounceModule(regtype, iChecknew, MesswerteArray(iChecknew))
                                                                MesswerteArrayAlt(iChecknew) = MesswerteArray(iChecknew)
                                                            End If
                                                        Next
                                                    End If
                                            End Select
                                        End If
                                        ' Command 25 writes to TemperaturArray, indexed from
                                        ' StartRegTemperaturArray.
                                        If regtype = e_Regtype.Reg_TR Then
                                            If Not RegBlockFits(TemperaturArray, RegNum - StartRegTemperaturArray, RegVal.Length) Then
                                                LedErr.LEDValue = True
                                            Else
                                                Array.Copy(RegVal, 0, TemperaturArray, RegNum - StartRegTemperaturArray, RegVal.Length)
                                                For iChecknew = (RegNum - StartRegTemperaturArray) To Math.Min((RegNum - StartRegTemperaturArray) + RegVal.Length - 1, TemperaturArray.Length - 1)
                                                    If (TemperaturArray(iChecknew) <> TemperaturArrayalt(iChecknew)) Or (RegCh_TemperaturArray(iChecknew)) Then
                                                        RegCh_TemperaturArray(iChecknew) = False
                                                        LedChng.LEDValue = True
                                                        AnounceModule(regtype, iChecknew, TemperaturArray(iChecknew))
                                                        TemperaturArrayalt(iChecknew) = TemperaturArray(iChecknew)
                                                    End If
                                                Next
                                            End If
                                        End If
                                        ' Command 20 writes to InputArray, indexed from
                                        ' StartRegInput.
                                        If regtype = e_Regtype.Reg_IR Then
                                            If Not RegBlockFits(InputArray, RegNum - StartRegInput, RegVal.Length) Then
                                                LedErr.LEDValue = True
                                            Else
                                                Array.Copy(RegVal, 0, InputArray, RegNum - StartRegInput, RegVal.Length)
                                                For iChecknew = (RegNum - StartRegInput) To Math.Min((RegNum - StartRegInput) + RegVal.Length - 1, InputArray.Length - 1)
                                                    If (InputArray(iChecknew) <> InputArrayalt(iChecknew)) Or (RegCh_InputArray(iChecknew)) Then
                                                        RegCh_InputArray(iChecknew) = False
                                                        LedChng.LEDValue = True
                                                        AnounceModule(regtype, iChecknew, InputArray(iChecknew))
                                                        InputArrayalt(iChecknew) = InputArray(iChecknew)
                                                    End If
                                                Next
                                            End If
                                        End If
                                        ' The change LED is cleared after all announcements, so it
                                        ' is lit only while a frame is being handled.
                                        LedChng.LEDValue = False
                                    Else : LedErr.LEDValue = True
                                    End If
                                Else
                                    ' A reduced frame only flashes the ACK LED. Its CRC and end
                                    ' byte are read but not used for any decision.
                                    LedACK.LEDValue = True
                                End If
                                ' All status LEDs are cleared right after the frame is handled, so
                                ' each shows only a short pulse.
                                LedInOK.LEDValue = False
                                LedErr.LEDValue = False
                                LedACK.LEDValue = False

                                ' Any byte counts as the end byte at this state, so the parser
                                ' always returns to searching for a start byte.
                                RxState = 0
                        End Select
                    Next
                    LedRSIn.LEDValue = False
                    RxCycleCounter = RxCycleCounter + 1
                    ' Pauses for the setting's value plus 15 milliseconds, parsed by Val; a value
                    ' of 30 gives a 45 ms pause each pass.
                    System.Threading.Thread.Sleep(Val(HouseBaseAccess.ReadText("9929", "30")) + 15)
                Catch ex As Exception
                    ' Resets the parser so the next byte is checked as a start byte, reports the
                    ' error and stays in the loop. The next pass reconnects if the connection was
                    ' lost.
                    RxState = 0
                    LedErr.LEDValue = True
                    ErrorHandler.RaiseError("GetDataFromSimulation", Err.Number, ex.ToString, ex.Source)
                End Try
            End While
        Catch ex As Exception
            ' Reached only if the inner handler itself throws. This ends the loop, and nothing is
            ' received again until the method is started anew.
            LedErr.LEDValue = True
            ErrorHandler.RaiseError("GetDataFromSimulation", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Checks that a block of count elements starting at offset fits inside target. The subtraction
    ''' form avoids computing offset + count.
    ''' </summary>
    Private Function RegBlockFits(ByVal target As Array, ByVal offset As Integer, ByVal count As Integer) As Boolean
        ' For a 10-element target, offset 8 with count 2 passes because 8 <= 8, and count 3 fails.
        ' A negative offset, negative count or missing array also fails.
        Return target IsNot Nothing AndAlso offset >= 0 AndAlso count >= 0 AndAlso offset <= target.Length - count
    End Function
End Class
