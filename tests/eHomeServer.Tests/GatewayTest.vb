Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports InterfacesAndClasses

''' <summary>
''' What the gateway tests share: a data root of their own, the errors the gateways raise, a script
''' engine that only records the scripts run, and the gateways' timers stopped when a test ends.
''' </summary>
Public MustInherit Class GatewayTest
    Implements IDisposable

    Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "eHomeServerTest" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Errors As New List(Of String)
    Protected ReadOnly Scripts As New List(Of String)
    Private ReadOnly Gateways As New List(Of Control)
    Private ReadOnly OnError As Action(Of ErrorPointer, String, Integer, String, String) =
        Sub(Pointer, Where, Number, Message, Source) Errors.Add(Pointer.DisplayName & " " & Where & " " & Message)

    Protected Sub New()
        Directory.CreateDirectory(Root)
        GlobalParameters.HousBaseRoot = Root
        GlobalParameters.ScriptRunner = New RecordingRunner(Scripts)
        AddHandler ErrorPointer.ErrorRaised, OnError
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler ErrorPointer.ErrorRaised, OnError
        For Each Gateway In Gateways
            StopTimers(Gateway)
            Gateway.Dispose()
        Next
        ' Without MONO_IOMAP a path the gateways write with backslashes is one folder beside the root.
        For Each Folder In Directory.GetDirectories(Path.GetTempPath(), Path.GetFileName(Root) & "*")
            Directory.Delete(Folder, True)
        Next
    End Sub

    ''' <summary>
    ''' A gateway with its window handle, so that its timers run their handlers on this thread.
    ''' </summary>
    Protected Function Add(Of T As Control)(ByVal Gateway As T) As T
        Gateways.Add(Gateway)
        Dim Handle = Gateway.Handle
        Return Gateway
    End Function

    Protected Shared Function Timer(ByVal Gateway As Control, ByVal Name As String) As Timers.Timer
        Return CType(Gateway.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Gateway), Timers.Timer)
    End Function

    Private Shared Sub StopTimers(ByVal Gateway As Control)
        For Each Field In Gateway.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(f) f.FieldType Is GetType(Timers.Timer))
            CType(Field.GetValue(Gateway), Timers.Timer)?.Stop()
        Next
        For Each Child As Control In Gateway.Controls
            StopTimers(Child)
        Next
    End Sub

    Protected Shared Function Find(ByVal Gateway As Control, ByVal Name As String) As Control
        Return Gateway.Controls.Find(Name, True).Single()
    End Function

    Protected Shared Function FreePort() As Integer
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        FreePort = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Listener.Stop()
    End Function

    Protected Shared Sub PumpUntil(ByVal Done As Func(Of Boolean), ByVal Seconds As Double)
        Dim Until = DateTime.Now.AddSeconds(Seconds)
        While Not Done() AndAlso DateTime.Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Class RecordingRunner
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

End Class
