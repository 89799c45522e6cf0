Imports System.Net
Imports System.Net.Sockets
Imports InterfacesAndClasses

''' <summary>
''' What the tests share: a free loopback port, the UI thread's events pumped until a condition
''' holds, and a script engine that only records the scripts run.
''' </summary>
Friend Module TestHelpers

    Public Function FreePort() As Integer
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        FreePort = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Listener.Stop()
    End Function

    Public Sub PumpUntil(ByVal Done As Func(Of Boolean))
        Dim Until = DateTime.Now.AddSeconds(5)
        While Not Done() AndAlso DateTime.Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Class RecordingRunner
        Implements IScriptRunner

        Private ReadOnly Scripts As List(Of String)

        Public Sub New(ByVal Scripts As List(Of String))
            Me.Scripts = Scripts
        End Sub

        Public Function EvalInternal(HouseBaseRoot As String, Expression As String, Node As HouseBaseData.HBNode, Value As Double, Arg5 As Object, Arg6 As Object, Arg7 As Object, Arg8 As Object, Arg9 As Object, Arg10 As Object, Arg11 As Object, Arg12 As Object, Arg13 As Object) As Boolean Implements IScriptRunner.EvalInternal
            Return False
        End Function

        Public Sub RunScriptInternal(HouseBaseRoot As String, Node As HouseBaseData.HBNode, PropName As String, Script As String, Arg5 As Object, Value As Double, Arg7 As Object, Arg8 As Object, Arg9 As Object, Arg10 As Object, Arg11 As Object, Arg12 As Object, Arg13 As Object, Arg14 As Object, Arg15 As Object) Implements IScriptRunner.RunScriptInternal
            Scripts.Add(Script)
        End Sub
    End Class

    ''' <summary>
    ''' A caller on the stand-ins' line protocol: one line out, one line back.
    ''' </summary>
    Public Class Caller
        Implements IDisposable

        Private ReadOnly Client As New TcpClient
        Private ReadOnly Reader As StreamReader
        Private ReadOnly Writer As StreamWriter

        Public Sub New(ByVal Port As Integer)
            Client.Connect(IPAddress.Loopback, Port)
            Client.ReceiveTimeout = 5000
            Reader = New StreamReader(Client.GetStream())
            Writer = New StreamWriter(Client.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
        End Sub

        Public Function Invite(ByVal Uris As String) As String
            Send("INVITE " & Uris)
            Return ReadLine()
        End Function

        Public Sub Send(ByVal Line As String)
            Writer.WriteLine(Line)
        End Sub

        Public Function ReadLine() As String
            Return Reader.ReadLine()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Client.Close()
        End Sub
    End Class

End Module
