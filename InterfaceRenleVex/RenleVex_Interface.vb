Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports InterfacesAndClasses

''' <summary>
''' The link to the RenleVex bus: over TCP/IP ("TCP-IP-Adresse", "Port Senden") or a serial port
''' ("COMPort", 9600 baud 8N1) as the link type says ("TCP/IP" or "RS232", the interface's DEVICE
''' entry). The bus sends one text line per telegram: the name its receivers are registered under,
''' then the values, all separated by ";" (e.g. "Wetter;12;1;100;123;98;77;50"). The n-th value
''' goes to the n-th receiver registered under that name, on the UI thread.
''' </summary>
Public Class RenleVex_Interface
    Implements InterfacesAndClasses2.ModuleFilter.IInterface

    Private Shared ErrPointer As New ErrorPointer("RenleVex Interface", "RenleVex_Interface.vb")

    Private HB As HouseBaseAccess

    ''' <summary>
    ''' The receivers (RecDeleg) in registration order, by name upper-cased.
    ''' </summary>
    Private ReadOnly Receivers As New Hashtable

    ''' <summary>
    ''' Telegrams the read loop received and InQueueTimer has not yet handed on.
    ''' </summary>
    Private ReadOnly Queue As ArrayList = ArrayList.Synchronized(New ArrayList)

    Private TcpClient As TcpClient
    Private SerialPort As IO.Ports.SerialPort
    Private Link As Stream
    Private ReadThread As Thread

    ''' <summary>
    ''' Set when the control closes the link, so the read loop's end is not reported as a fault.
    ''' </summary>
    Private Closing As Boolean

    ''' <summary>
    ''' Opens the link the link type names and starts reading. A failed connect or open is
    ''' reported through ErrPointer, not rethrown, and leaves the link off line.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByVal InterfaceType As String) Implements InterfacesAndClasses2.ModuleFilter.IInterface.Start
        Try
            ErrPointer.Start()
            HB = New HouseBaseAccess(HouseBasePath)
            InQueueTimer.Start()

            Select Case InterfaceType.ToUpper.Trim
                Case "TCP/IP"
                    TxPort.Text = HB.ReadText("TCP-IP-Adresse", "") & "  " & Val(HB.ReadText("Port Senden", ""))
                    TcpClient = New TcpClient
                    TcpClient.Connect(HB.ReadText("TCP-IP-Adresse", ""), CInt(Val(HB.ReadText("Port Senden", ""))))
                    Link = TcpClient.GetStream
                Case "RS232"
                    SerialPort = New IO.Ports.SerialPort(HB.ReadText("COMPort", "").Trim)
                    TxPort.Text = SerialPort.PortName
                    SerialPort.Open()
                    Link = SerialPort.BaseStream
                Case Else
                    Exit Sub
            End Select

            LedOnLine.LEDValue = True
            ReadThread = New Thread(AddressOf ReadTelegrams)
            ReadThread.IsBackground = True
            ReadThread.Start()
        Catch ex As Exception
            ErrPointer.RaiseError("RenleVex_Interface.Start", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Registers a module's receiver under the name; several receivers may share a name.
    ''' </summary>
    Public Function RegisterWr(ByVal Name As String, ByVal Caller As RecDeleg) As Boolean
        Try
            Dim Key As String = Name.Trim.ToUpper
            If Not Receivers.Contains(Key) Then Receivers.Add(Key, New ArrayList)
            CType(Receivers(Key), ArrayList).Add(Caller)
            Return True
        Catch ex As Exception
            ErrPointer.RaiseError("RenleVex_Interface.RegisterWr", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads telegram lines until the link closes.
    ''' </summary>
    Private Sub ReadTelegrams()
        Try
            Dim Reader As New StreamReader(Link, System.Text.Encoding.ASCII)
            Do
                Dim Line As String = Reader.ReadLine()
                If Line Is Nothing Then Exit Do
                If Line.Trim <> "" Then Queue.Add(Line.Trim)
            Loop
        Catch ex As Exception
            If Not Closing Then ErrPointer.RaiseError("RenleVex_Interface.ReadTelegrams", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Hands each received telegram's values to the receivers of its name, oldest telegram first.
    ''' A telegram with more values than receivers leaves the rest unused.
    ''' </summary>
    Private Sub InQueueTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles InQueueTimer.Tick
        LedOnLine.LEDValue = Link IsNot Nothing AndAlso ReadThread.IsAlive
        While Queue.Count > 0
            Dim Telegram As String = CStr(Queue(0))
            Queue.RemoveAt(0)
            TxLastIn.Text = Telegram
            Try
                Dim Parts As String() = Telegram.Split(";"c)
                Dim Callers As ArrayList = CType(Receivers(Parts(0).Trim.ToUpper), ArrayList)
                If Callers Is Nothing Then Continue While
                For i As Integer = 1 To Math.Min(Parts.Length - 1, Callers.Count)
                    CType(Callers(i - 1), RecDeleg).Invoke(CInt(Val(Parts(i))))
                Next
            Catch ex As Exception
                ErrPointer.RaiseError("RenleVex_Interface " & Telegram, Err.Number, ex.ToString, ex.Source)
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Closes the link, which ends the read loop.
    ''' </summary>
    Private Sub CloseLink()
        Closing = True
        If TcpClient IsNot Nothing Then TcpClient.Close()
        If SerialPort IsNot Nothing Then SerialPort.Close()
    End Sub

End Class
