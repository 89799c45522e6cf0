Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The RenleVex bus the tests talk to: a TCP listener on a free loopback port that takes the
''' interface's connection and sends it telegram lines. While waiting it runs the Windows Forms
''' timers of the test thread.
''' </summary>
Public NotInheritable Class Bus
    Implements IDisposable

    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)
    Private Client As TcpClient

    Public Sub New()
        Listener.Start()
    End Sub

    ''' <summary>
    ''' An interface node whose TCP settings point at this bus.
    ''' </summary>
    Public Sub WriteSettings(ByVal Node As String)
        Directory.CreateDirectory(Node)
        File.WriteAllText(Path.Combine(Node, "DEVICE.txt"), "TCP/IP")
        File.WriteAllText(Path.Combine(Node, "TCP-IP-Adresse.txt"), "127.0.0.1")
        File.WriteAllText(Path.Combine(Node, "Port Senden.txt"), CStr(CType(Listener.LocalEndpoint, IPEndPoint).Port))
    End Sub

    Public Sub Send(ByVal Telegram As String)
        If Client Is Nothing Then Client = Listener.AcceptTcpClient()
        Dim Data As Byte() = Text.Encoding.ASCII.GetBytes(Telegram & vbCrLf)
        Client.GetStream().Write(Data, 0, Data.Length)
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

    Public Sub Dispose() Implements IDisposable.Dispose
        If Client IsNot Nothing Then Client.Close()
        Listener.Stop()
    End Sub

End Class
