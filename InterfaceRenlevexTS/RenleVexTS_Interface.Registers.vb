' Keeps a local copy of a module's register banks and turns register writes into byte command
' frames that are queued for sending. Each bank (GR to GR6, OR, TR, IR) is addressed by
' subtracting its start address from the register address, which gives the index into that bank's
' parallel arrays of cached values and read flags. WriteRegister merges the masked value into the
' cache, builds an eight-byte frame and appends it to Cmd_FIFO_IN. UpdateRegister only sets a
' bank's read flag, and RegisterSensor files callback delegates under a text key for each bank and
' address. Each method also prepends a line to TempString, so the newest entry comes first, and
' the arrays, start addresses and hashtable must exist before any of them is called.
Partial Public Class RenleVexTS_Interface
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IInterface

#Region " Class members "

    '-----------
    ' Registers
    '-----------
    Dim TempString As String
    ''' <summary>
    ''' Maps a key made of a bank prefix and the decimal address, such as "OR40", to an ArrayList of
    ''' the delegates registered for that register; RegisterSensor fills it.
    ''' </summary>
    Dim RegisterSesorsList As System.Collections.Hashtable
    ''' <summary>
    ''' Start addresses are typed As Object, so each subtraction of a start address from an address
    ''' is resolved late-bound at run time. The result is the array index: for example, address
    ''' 0x105 with start 0x100 gives index 5.
    ''' </summary>
    Dim IR_RegsUnionStartAd As Object
    Dim IsIRRegisterRead() As Boolean 'For "read once" strategy
    Dim OR_RegsUnionStartAd As Object
    ''' <summary>
    ''' Holds the last written value of each OR register, indexed like IsORRegisterRead;
    ''' WriteRegister reads it to merge masked bits and stores the result back.
    ''' </summary>
    Dim OR_RegsUnionValue() As UInt16
    Dim IsORRegisterRead() As Boolean 'For "read once" strategy
    Dim TR_RegsUnionStartAd As Object
    Dim TR_RegsUnionValue() As UInt16
    Dim IsTRRegisterRead() As Boolean 'For "read once" strategy
    Dim GR_RegsUnionStartAd As Object
    Dim System_RegsUnionValue() As UInt16
    Dim IsGRRegisterRead() As Boolean 'For "read once" strategy
    Dim GR_RegsUnionStartAd2 As Object
    Dim System_RegsUnionValue2() As UInt16
    Dim IsGR2RegisterRead() As Boolean 'For "read once" strategy
    Dim GR_RegsUnionStartAd3 As Object
    Dim System_RegsUnionValue3() As UInt16
    Dim IsGR3RegisterRead() As Boolean 'For "read once" strategy
    Dim GR_RegsUnionStartAd4 As Object
    Dim System_RegsUnionValue4() As UInt16
    Dim IsGR4RegisterRead() As Boolean 'For "read once" strategy
    Dim GR_RegsUnionStartAd5 As Object
    Dim System_RegsUnionValue5() As UInt16
    Dim IsGR5RegisterRead() As Boolean 'For "read once" strategy
    Dim GR_RegsUnionStartAd6 As Object
    Dim System_RegsUnionValue6() As UInt16
    Dim IsGR6RegisterRead() As Boolean 'For "read once" strategy

    ''' <summary>
    ''' Queue of outgoing command frames; WriteRegister appends one StructFifo per successful call,
    ''' in call order.
    ''' </summary>
    Dim Cmd_FIFO_IN As System.Collections.ArrayList

#End Region

#Region " Dialog "

#End Region

#Region " IInterface "

#Region "Call a function of the module"

    ''' <summary>
    ''' Produces the code of a register write instruction
    ''' </summary>
    ''' <param name="Registertype">Type of register</param>
    ''' <param name="address">Address of the register</param>
    ''' <param name="Value">Value to apply</param>
    ''' <param name="Mask">Mask of the value</param>
    Public Sub WriteRegister(ByVal Registertype As e_Regtype, ByVal address As Integer, ByVal Value As UInt16, ByVal Mask As UInt16)
        Dim LocalStringTable(7) As Byte
        Dim CmdCode As Byte
        Dim LocalValue As UInt16
        Try
            LedBusIn.LEDValue = True

            ' A zero mask is treated as all 16 bits, so callers can pass 0 to overwrite the whole
            ' register.
            If Mask = 0 Then
                Mask = 65535
            End If

            ' Each case picks the bank's command code (22 for every GR bank, 21 for OR, 25 for
            ' TR), and the hex prefix in the log text matches that code.
            Select Case Registertype
                Case e_Regtype.Reg_GR

                    CmdCode = 22
                    ' An address below the bank's start or past its array end raises
                    ' IndexOutOfRangeException; the Catch reports it and nothing is queued.
                    LocalValue = System_RegsUnionValue((address - GR_RegsUnionStartAd))
                    ' Keeps the cached bits outside the mask and takes the masked bits from Value.
                    ' The two parts share no bits, so the addition acts as a bitwise Or: cache
                    ' 0x1234, Mask 0x00FF and Value 0xABCD give 0x1200 + 0x00CD = 0x12CD.
                    LocalValue = ((LocalValue And (65535 Xor Mask)) + (Value And Mask))
                    ' The merged value goes back into the cache, so the next masked write to this
                    ' register builds on it.
                    System_RegsUnionValue((address - GR_RegsUnionStartAd)) = LocalValue
                    ' Each log entry goes in front of the earlier text; the value part uses
                    ' default decimal formatting.
                    TempString = "0x16 0x" & address.ToString("X2") & " 0x" & LocalValue & " | " & TempString

                Case e_Regtype.Reg_GR2

                    CmdCode = 22
                    LocalValue = System_RegsUnionValue2((address - GR_RegsUnionStartAd2))
                    LocalValue = ((LocalValue And (65535 Xor Mask)) + (Value And Mask))
                    System_RegsUnionValue2((address - GR_RegsUnionStartAd2)) = LocalValue
                    TempString = "0x16 0x" & address.ToString("X2") & " 0x" & LocalValue & " | " & TempString

                Case e_Regtype.Reg_GR3

                    CmdCode = 22
                    LocalValue = System_RegsUnionValue3((address - GR_RegsUnionStartAd3))
                    LocalValue = ((LocalValue And (65535 Xor Mask)) + (Value And Mask))
                    System_RegsUnionValue3((address - GR_RegsUnionStartAd3)) = LocalValue
                    TempString = "0x16 0x" & address.ToString("X2") & " 0x" & LocalValue & " | " & TempString

                Case e_Regtype.Reg_GR4

                    CmdCode = 22
                    LocalValue = System_RegsUnionValue4((address - GR_RegsUnionStartAd4))
                    LocalValue = ((LocalValue And (65535 Xor Mask)) + (Value And Mask))
                    System_RegsUnionValue4((address - GR_RegsUnionStartAd4)) = LocalValue
                    TempString = "0x16 0x" & address.ToString("X2") & " 0x" & LocalValue & " | " & TempString

                Case e_Regtype.Reg_GR5

                    CmdCode = 22
                    LocalValue = System_RegsUnionValue5((address - GR_RegsUnionStartAd5))
                    LocalValue = ((LocalValue And (65535 Xor Mask)) + (Value And Mask))
                    System_RegsUnionValue5((address - GR_RegsUnionStartAd5)) = LocalValue
                    TempString = "0x16 0x" & address.ToString("X2") & " 0x" & LocalValue & " | " & TempString

                Case e_Regtype.Reg_GR6

                    CmdCode = 22
                    LocalValue = System_RegsUnionValue6((address - GR_RegsUnionStartAd6))
                    LocalValue = ((LocalValue And (65535 Xor Mask)) + (Value And Mask))
                    System_RegsUnionValue6((address - GR_RegsUnionStartAd6)) = LocalValue
                    TempString = "0x16 0x" & address.ToString("X2") & " 0x" & LocalValue & " | " & TempString

                Case e_Regtype.Reg_OR

                    CmdCode = 21
                    LocalValue = OR_RegsUnionValue((address - OR_RegsUnionStartAd))
                    LocalValue = ((LocalValue And (65535 Xor Mask)) + (Value And Mask))
                    OR_RegsUnionValue((address - OR_RegsUnionStartAd)) = LocalValue
                    TempString = "0x15 0x" & address.ToString("X2") & " 0x" & LocalValue & " | " & TempString

                Case e_Regtype.Reg_TR

                    CmdCode = 25
                    LocalValue = TR_RegsUnionValue((address - TR_RegsUnionStartAd))
                    LocalValue = ((LocalValue And (65535 Xor Mask)) + (Value And Mask))
                    TR_RegsUnionValue((address - TR_RegsUnionStartAd)) = LocalValue
                    TempString = "0x19 0x" & address.ToString("X2") & " 0x" & LocalValue & " | " & TempString
            End Select

            ' Frame layout: byte 0 is the command code, bytes 1 and 2 are fixed at 5 and 0, bytes
            ' 3 and 4 hold the address low byte first, byte 5 is fixed at 1, and bytes 6 and 7
            ' hold the value low byte first.
            LocalStringTable(0) = CmdCode
            LocalStringTable(1) = 5
            LocalStringTable(2) = 0
            ' Address 300 gives a low byte of 44 and a high byte of 1. An address above 65535
            ' makes CByte overflow; the Catch reports it and no frame is queued.
            LocalStringTable(3) = CByte(address Mod 256)
            LocalStringTable(4) = CByte(address \ 256)
            LocalStringTable(5) = 1
            ' For the value 0x12CD, byte 6 is 0xCD and byte 7 is 0x12.
            LocalStringTable(6) = CByte(LocalValue Mod 256)
            LocalStringTable(7) = CByte(LocalValue \ 256)
            ' Clone hands the queued frame a copy of the buffer rather than the local array
            ' itself.
            Cmd_FIFO_IN.Add(New StructFifo(LocalStringTable.Clone))

            LedBusIn.LEDValue = False
        Catch ex As Exception
            ' Errors are reported through ErrPointer and not rethrown, so the caller sees no
            ' exception.
            ErrPointer.RaiseError("WriteRegister", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

#End Region

#Region "Registers"
    ''' <summary>
    ''' Mark a register as read
    ''' </summary>
    ''' <param name="Registertype">Type of register</param>
    ''' <param name="address">Address of register</param>
    Public Sub UpdateRegister(ByVal Registertype As e_Regtype, ByVal address As Integer)
        ' Only the bank's read flag is set here: no frame is queued and no callback is invoked.
        ' Unlike WriteRegister, this method handles the IR bank.
        Try
            'If this register is in the table, it must be read from the module and the callers must be informed (if the caller list is not empty)
            Select Case Registertype
                Case e_Regtype.Reg_GR
                    ' The index rule is the same as in WriteRegister, and an out-of-range address
                    ' ends up in the Catch.
                    IsGRRegisterRead(address - GR_RegsUnionStartAd) = True
                    TempString = "Update register " & address & " | " & TempString
                Case e_Regtype.Reg_GR2
                    IsGR2RegisterRead(address - GR_RegsUnionStartAd2) = True
                    TempString = "Update register " & address & " | " & TempString
                Case e_Regtype.Reg_GR3
                    IsGR3RegisterRead(address - GR_RegsUnionStartAd3) = True
                    TempString = "Update register " & address & " | " & TempString
                Case e_Regtype.Reg_GR4
                    IsGR4RegisterRead(address - GR_RegsUnionStartAd4) = True
                    TempString = "Update register " & address & " | " & TempString
                Case e_Regtype.Reg_GR5
                    IsGR5RegisterRead(address - GR_RegsUnionStartAd5) = True
                    TempString = "Update register " & address & " | " & TempString
                Case e_Regtype.Reg_GR6
                    IsGR6RegisterRead(address - GR_RegsUnionStartAd6) = True
                    TempString = "Update register " & address & " | " & TempString
                Case e_Regtype.Reg_OR
                    IsORRegisterRead(address - OR_RegsUnionStartAd) = True
                    TempString = "Update register " & address & " | " & TempString
                Case e_Regtype.Reg_TR
                    IsTRRegisterRead(address - TR_RegsUnionStartAd) = True
                    TempString = "Update register " & address & " | " & TempString
                Case e_Regtype.Reg_IR
                    IsIRRegisterRead(address - IR_RegsUnionStartAd) = True
                    TempString = "Update register " & address & " | " & TempString
            End Select
        Catch ex As Exception
            ErrPointer.RaiseError("UpdateRegister", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Add a register (sensor) to the list
    ''' </summary>
    ''' <param name="Registertype">Type of register</param>
    ''' <param name="Address">Address of the register</param>
    ''' <param name="Caller">Pointer to the caller function (which will handle the read value), must be of the form: Sub NameOfTheFunction(byval new_register_value as integer) </param>
    Public Function RegisterSensor(ByVal Registertype As e_Regtype, ByVal Address As Integer, ByVal Caller As System.Delegate) As Boolean
        Try
            ' The key is the bank prefix followed by the decimal address; for example, Reg_TR at
            ' address 12 gives "TR12".
            Dim KeyToAdd As String = ""
            Select Case Registertype
                Case e_Regtype.Reg_GR
                    KeyToAdd = "GR" & CStr(Address)
                Case e_Regtype.Reg_GR2
                    KeyToAdd = "GR2" & CStr(Address)
                Case e_Regtype.Reg_GR3
                    KeyToAdd = "GR3" & CStr(Address)
                Case e_Regtype.Reg_GR4
                    KeyToAdd = "GR4" & CStr(Address)
                Case e_Regtype.Reg_GR5
                    KeyToAdd = "GR5" & CStr(Address)
                Case e_Regtype.Reg_GR6
                    KeyToAdd = "GR6" & CStr(Address)
                Case e_Regtype.Reg_OR
                    KeyToAdd = "OR" & CStr(Address)
                Case e_Regtype.Reg_TR
                    KeyToAdd = "TR" & CStr(Address)
                Case e_Regtype.Reg_IR
                    KeyToAdd = "IR" & CStr(Address)
            End Select
            Dim MyArrayList As ArrayList
            ' Several callers may watch one register, so each new delegate is appended to the
            ' existing list. The same delegate passed twice is stored twice.
            If RegisterSesorsList.Contains(KeyToAdd) Then
                'this sensor is registered
                MyArrayList = RegisterSesorsList.Item(KeyToAdd)
                MyArrayList.Add(Caller)
                RegisterSesorsList.Item(KeyToAdd) = MyArrayList
                RegisterSensor = True
                Exit Function
            Else
                'if it is not registered, create the item in the table and put the caller in the list
                MyArrayList = New ArrayList
                MyArrayList.Add(Caller)
                ' The first caller for a key creates its list in the hashtable.
                RegisterSesorsList.Add(KeyToAdd, MyArrayList)
                RegisterSensor = True
            End If
        Catch ex As Exception
            ErrPointer.RaiseError("RegisterSensor", Err.Number, ex.ToString, ex.Source)
            ' The method returns False only after a caught exception; every other path returns
            ' True.
            RegisterSensor = False
        End Try
    End Function
#End Region

#Region " Error management"

#End Region

#End Region

End Class
