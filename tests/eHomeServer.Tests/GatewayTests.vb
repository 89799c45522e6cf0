Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks
Imports eHomeServer
Imports InterfacesAndClasses

''' <summary>
''' The local and the mail gateway working off their queues in the data root.
''' </summary>
<Collection("X display")>
Public Class GatewayTests
    Inherits GatewayTest

    ''' <summary>
    ''' Plays an SMTP server for one mail and gives the lines the client sent.
    ''' </summary>
    Private Shared Function PlaySmtp(ByVal Server As TcpListener) As String
        Dim Lines As New Text.StringBuilder
        Using Client = Server.AcceptTcpClient(), Reader As New StreamReader(Client.GetStream()), Writer As New StreamWriter(Client.GetStream())
            Writer.AutoFlush = True
            Writer.Write("220 localhost" & vbCrLf)
            Dim InData = False
            Do
                Dim Line = Reader.ReadLine()
                If Line Is Nothing Then Exit Do
                Lines.AppendLine(Line)
                If InData Then
                    If Line = "." Then InData = False : Writer.Write("250 OK" & vbCrLf)
                ElseIf Line.StartsWith("DATA") Then
                    InData = True : Writer.Write("354 Go on" & vbCrLf)
                ElseIf Line.StartsWith("QUIT") Then
                    Writer.Write("221 Bye" & vbCrLf) : Exit Do
                Else
                    Writer.Write("250 OK" & vbCrLf)
                End If
            Loop
        End Using
        Server.Stop()
        Return Lines.ToString()
    End Function

    <Fact>
    Public Sub AQueuedMailIsSentThroughTheServerOfTheSettings()
        Dim Server As New TcpListener(IPAddress.Loopback, 0)
        Server.Start()
        Dim Received = Task.Run(Function() PlaySmtp(Server))
        Dim Settings As New HouseBaseAccess(Root & "\eHomeServer_Control\GSM_Settings")
        Settings.WriteText("SMTP_Server", "127.0.0.1")
        Settings.WriteText("Port", CType(Server.LocalEndpoint, IPEndPoint).Port.ToString())
        Settings.WriteText("user", "house@example.org")
        ' Address and text, apart by "µ".
        Dim Queue As New HouseBaseAccess(Root & "\Mail_Out")
        Queue.WriteText("Alarm", "owner@example.org" & "µ" & "Window open")
        Dim Gateway = Add(New MailGateway_Std_SMTP_POP)
        Gateway.Start()

        Timer(Gateway, "SenderTimer").Interval = 100
        PumpUntil(Function() Received.IsCompleted AndAlso Find(Gateway, "TxLog").Text.EndsWith("Message sent."), 10)

        Assert.Contains("RCPT TO:<owner@example.org>", Received.Result)
        Assert.Contains("Subject: Window open", Received.Result)
        Assert.False(Queue.ExistsText("Alarm"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AMessageForTheHostIsHandedToTheScriptOfItsGateway()
        Call New HouseBaseAccess(Root & "\Sync").WriteText("PCNNHandel", "Log ""in""")
        ' Address and text, apart by a space.
        Dim Host As New HouseBaseAccess(Root & "\Host")
        Host.WriteText("In1", "pcnn Hello")
        Dim Gateway = Add(New LocalGateway)
        Gateway.Start()

        Timer(Gateway, "SenderTimer").Interval = 100
        PumpUntil(Function() Scripts.Count > 0, 10)

        Assert.Equal({"Log ""in"""}, Scripts)
        Assert.False(Host.ExistsText("In1"))
        Assert.StartsWith("eMail: pcnn" & vbCrLf & "Hello", Find(Gateway, "TxLastIn").Text)
    End Sub

End Class
