Imports System.IO.Ports
Imports InterfacesAndClasses

''' <summary>
''' The serial line of one HS485 interface (the RS485 bus of the HS485 modules); its DIR-TREE
''' folder names the port in COMPort. The line runs at 19200 baud, 8E1. A frame is the start byte
''' &amp;HFD, the target address (4 bytes, high byte first), the control byte, the sender address
''' (4 bytes, present when control bit 3 is set), the length (data bytes + 2), the data and the
''' CRC16 (polynomial &amp;H1002, start &amp;HFFFF, over the frame from the start byte, high byte
''' first). After the start byte, &amp;HFC, &amp;HFD and &amp;HFE are sent as &amp;HFC and the byte
''' with bit 7 cleared. Acknowledgements (control bit 0) addressed to this interface go to the
''' module registered for their sender address.
''' </summary>
Public Class HS485_Interface

    Public Delegate Sub RecDeleg(ByVal Data() As Byte)

    Private Const StartByte As Byte = &HFD
    Private Const EscapeByte As Byte = &HFC
    ''' <summary>
    ''' This interface's own bus address, the sender of its frames.
    ''' </summary>
    Friend Const OwnAddress As UInteger = 1
    ''' <summary>
    ''' An information frame with the sender's address (bit 3), sent with SYN (bit 7) so each frame
    ''' starts its sequence afresh.
    ''' </summary>
    Private Const IFrameControl As Byte = &H98

    Private Shared ErrPointer As New ErrorPointer("HS485_Interface", "")
    Private ReadOnly Port As New SerialPort
    Private ReadOnly Receivers As New Dictionary(Of UInteger, RecDeleg)
    ''' <summary>
    ''' The unescaped bytes of the frame being read, from its start byte on.
    ''' </summary>
    Private ReadOnly InFrame As New List(Of Byte)
    Private Escaped As Boolean
    ''' <summary>
    ''' Polls the line on the UI thread, so the modules' receivers may touch their controls.
    ''' </summary>
    Private WithEvents ProtoInTimer As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub Start(ByVal HouseBasePath As String)
        ErrPointer.Start()
        Try
            Port.PortName = New HouseBaseAccess(HouseBasePath).ReadText("COMPort", "COM1").Trim
            Port.BaudRate = 19200
            Port.DataBits = 8
            Port.Parity = Parity.Even
            Port.StopBits = StopBits.One
            Port.Open()
            ProtoInTimer.Start()
        Catch ex As Exception
            ErrPointer.RaiseError("Start", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' The module at Address gets the data of the acknowledgements it sends; a second registration
    ''' of the address replaces the first.
    ''' </summary>
    Public Sub Register(ByVal Address As UInteger, ByVal Receiver As RecDeleg)
        Receivers(Address) = Receiver
    End Sub

    ''' <summary>
    ''' Sends Data to the module at Target; frames for a line that is not open are dropped.
    ''' </summary>
    Public Sub Send(ByVal Target As UInteger, ByVal Data() As Byte)
        If Not Port.IsOpen Then Return
        Try
            Dim Wire() As Byte = Frame(Target, IFrameControl, OwnAddress, Data)
            Port.Write(Wire, 0, Wire.Length)
        Catch ex As Exception
            ErrPointer.RaiseError("Send", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' The bytes on the wire for one frame with a sender address.
    ''' </summary>
    Friend Shared Function Frame(ByVal Target As UInteger, ByVal Control As Byte, ByVal Sender As UInteger, ByVal Data() As Byte) As Byte()
        Dim Bytes As New List(Of Byte) From {StartByte}
        Bytes.AddRange(AddressBytes(Target))
        Bytes.Add(Control)
        Bytes.AddRange(AddressBytes(Sender))
        Bytes.Add(CByte(Data.Length + 2))
        Bytes.AddRange(Data)
        Dim Crc As Integer = Crc16(Bytes, Bytes.Count)
        Bytes.Add(CByte(Crc >> 8))
        Bytes.Add(CByte(Crc And &HFF))

        Dim Wire As New List(Of Byte) From {StartByte}
        For Each B As Byte In Bytes.Skip(1)
            If B = EscapeByte OrElse B = StartByte OrElse B = &HFE Then
                Wire.Add(EscapeByte)
                Wire.Add(CByte(B And &H7F))
            Else
                Wire.Add(B)
            End If
        Next
        Return Wire.ToArray()
    End Function

    Private Shared Function AddressBytes(ByVal Address As UInteger) As Byte()
        Return New Byte() {CByte(Address >> 24), CByte((Address >> 16) And &HFF), CByte((Address >> 8) And &HFF), CByte(Address And &HFF)}
    End Function

    ''' <summary>
    ''' The CRC16 of the first Count bytes: each bit is shifted in from the right, high bit first,
    ''' followed by 16 zero bits; a 1 shifted out on the left XORs the polynomial in.
    ''' </summary>
    Private Shared Function Crc16(ByVal Bytes As IList(Of Byte), ByVal Count As Integer) As Integer
        Dim Crc As Integer = &HFFFF
        For i As Integer = 0 To Count + 1
            Dim B As Integer = If(i < Count, Bytes(i), 0)
            For Bit As Integer = 7 To 0 Step -1
                Dim Carry As Boolean = (Crc And &H8000) <> 0
                Crc = ((Crc << 1) Or ((B >> Bit) And 1)) And &HFFFF
                If Carry Then Crc = Crc Xor &H1002
            Next
        Next
        Return Crc
    End Function

    Private Sub ProtoInTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProtoInTimer.Tick
        Do While Port.IsOpen AndAlso Port.BytesToRead > 0
            Recieve(CByte(Port.ReadByte()))
        Loop
    End Sub

    ''' <summary>
    ''' Takes the bytes read from the line; a start byte drops any frame begun before it.
    ''' </summary>
    Friend Sub Recieve(ByVal ParamArray Wire() As Byte)
        For Each B As Byte In Wire
            If B = StartByte Then
                InFrame.Clear()
                InFrame.Add(B)
                Escaped = False
            ElseIf InFrame.Count = 0 Then
                ' Bytes before the first start byte belong to no frame.
            ElseIf B = EscapeByte Then
                Escaped = True
            Else
                InFrame.Add(If(Escaped, CByte(B Or &H80), B))
                Escaped = False
                ' The length byte follows the control byte, or the sender address after it.
                If InFrame.Count > 6 Then
                    Dim Header As Integer = If((InFrame(5) And &H8) <> 0, 11, 7)
                    If InFrame.Count >= Header AndAlso InFrame.Count = Header + InFrame(Header - 1) Then
                        Dim Complete() As Byte = InFrame.ToArray()
                        InFrame.Clear()
                        TakeFrame(Complete, Header)
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub TakeFrame(ByVal Complete() As Byte, ByVal Header As Integer)
        Dim Count As Integer = Complete.Length - 2
        If Crc16(Complete, Count) <> (CInt(Complete(Count)) << 8 Or Complete(Count + 1)) Then
            ErrPointer.RaiseError("CRC", 0, BitConverter.ToString(Complete), "")
            Return
        End If
        ' Only acknowledgements to this interface that name their sender go on.
        If (Complete(5) And &H1) = 0 OrElse Header <> 11 OrElse ReadAddress(Complete, 1) <> OwnAddress Then Return
        Dim Receiver As RecDeleg = Nothing
        If Receivers.TryGetValue(ReadAddress(Complete, 6), Receiver) Then
            Receiver.Invoke(Complete.Skip(Header).Take(Count - Header).ToArray())
        End If
    End Sub

    Private Shared Function ReadAddress(ByVal Bytes() As Byte, ByVal At As Integer) As UInteger
        Return CUInt(Bytes(At)) << 24 Or CUInt(Bytes(At + 1)) << 16 Or CUInt(Bytes(At + 2)) << 8 Or Bytes(At + 3)
    End Function

End Class
