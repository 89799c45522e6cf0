Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The RenleVex TS device the tests talk to: a TCP listener on a free loopback port that takes
''' the interface's connection, reads its frames (STX, command, length, payload, CRC, ETX) and
''' sends frames back. While waiting it runs the Windows Forms timers of the test thread.
''' </summary>
Public NotInheritable Class Device
    Implements IDisposable

    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)
    Private Client As TcpClient
    Private ReadOnly Received As New List(Of Byte)

    Public Sub New()
        Listener.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ''' <summary>
    ''' An interface node whose TCP settings point at this device.
    ''' </summary>
    Public Sub WriteSettings(ByVal Node As String)
        Directory.CreateDirectory(Node)
        File.WriteAllText(Path.Combine(Node, "TCP-IP-Adresse.txt"), "127.0.0.1")
        File.WriteAllText(Path.Combine(Node, "Port Senden.txt"), CStr(Port))
        File.WriteAllText(Path.Combine(Node, "Port Empfangen.txt"), "0")
    End Sub

    ''' <summary>
    ''' Runs the UI timers until the condition holds; False after 10 seconds.
    ''' </summary>
    Public Shared Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        While Not Condition()
            If Watch.Elapsed.TotalSeconds > 10 Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>
    ''' The next whole frame the interface sent.
    ''' </summary>
    Public Function ReadFrame() As Byte()
        Dim Frame As Byte() = Nothing
        Assert.True(WaitFor(Function() TryTakeFrame(Frame)), "no frame from the interface")
        Return Frame
    End Function

    Private Function TryTakeFrame(ByRef Frame As Byte()) As Boolean
        If Client Is Nothing Then
            If Not Listener.Pending() Then Return False
            Client = Listener.AcceptTcpClient()
        End If
        While Client.Available > 0
            Dim Buffer(Client.Available - 1) As Byte
            Client.GetStream().Read(Buffer, 0, Buffer.Length)
            Received.AddRange(Buffer)
        End While
        If Received.Count < 4 Then Return False
        Dim Length As Integer = 1 + 3 + Received(2) + Received(3) * 256 + 3
        If Received.Count < Length Then Return False
        Frame = Received.Take(Length).ToArray()
        Received.RemoveRange(0, Length)
        Return True
    End Function

    ''' <summary>
    ''' Sends an answer frame: command, length, register, count, the values low byte first,
    ''' CRC (or the given wrong one) and ETX.
    ''' </summary>
    Public Sub Send(ByVal Command As Byte, ByVal Register As Integer, ByVal Values As UShort(), Optional ByVal BadCrc As Boolean = False)
        Dim Payload As New List(Of Byte) From {Command, CByte(3 + 2 * Values.Length), 0, CByte(Register Mod 256), CByte(Register \ 256), CByte(Values.Length)}
        For Each Value As UShort In Values
            Payload.Add(CByte(Value Mod 256))
            Payload.Add(CByte(Value \ 256))
        Next
        Dim Crc As Integer = Crc16(Payload.ToArray()) Xor If(BadCrc, 1, 0)
        Dim Frame As New List(Of Byte) From {2}
        Frame.AddRange(Payload)
        Frame.AddRange({CByte(Crc And 255), CByte(Crc >> 8), CByte(3)})
        Client.GetStream().Write(Frame.ToArray(), 0, Frame.Count)
    End Sub

    ''' <summary>
    ''' CRC-16 with the reflected polynomial &amp;HA001 and start value 0, bit by bit.
    ''' </summary>
    Public Shared Function Crc16(ByVal Data As Byte()) As Integer
        Dim Crc As Integer = 0
        For Each B As Byte In Data
            Crc = Crc Xor B
            For i As Integer = 1 To 8
                If (Crc And 1) = 1 Then Crc = (Crc >> 1) Xor &HA001 Else Crc >>= 1
            Next
        Next
        Return Crc
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Client IsNot Nothing Then Client.Close()
        Listener.Stop()
    End Sub

End Class
