Imports Interface_RenleVex
Imports InterfacesAndClasses

<Collection("X display")>
Public Class InterfaceTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "RenleVex-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Link As New Bus()
    Private ReadOnly Interf As New RenleVex_Interface()
    Private ReadOnly First As New List(Of Integer)
    Private ReadOnly Second As New List(Of Integer)

    Private Function TakeFirst(ByVal Value As Integer) As Boolean
        First.Add(Value)
        Return True
    End Function

    Private Function TakeSecond(ByVal Value As Integer) As Boolean
        Second.Add(Value)
        Return True
    End Function

    <Fact>
    Public Sub EachValueOfATelegramGoesToTheReceiverRegisteredInItsPlaceUnderItsName()
        Link.WriteSettings(Root)
        Interf.Start(Root, "TCP/IP")
        Assert.True(Interf.RegisterWr("Wetter", New RecDeleg(AddressOf TakeFirst)))
        Assert.True(Interf.RegisterWr("WETTER", New RecDeleg(AddressOf TakeSecond)))

        Link.Send("Velux;7;8")
        Link.Send("wetter;12;-3;99")

        Assert.True(Bus.WaitFor(Function() Second.Count > 0))
        Assert.Equal({12}, First)
        Assert.Equal({-3}, Second)
    End Sub

    <Fact>
    Public Sub ALinkThatCannotBeOpenedIsReported()
        Dim Errors As New List(Of String)
        Dim Handler As Action(Of ErrorPointer, String, Integer, String, String) = Sub(P, Where, Number, Message, Source) Errors.Add(Where)
        AddHandler ErrorPointer.ErrorRaised, Handler
        Try
            Directory.CreateDirectory(Root)
            File.WriteAllText(Path.Combine(Root, "COMPort.txt"), "/dev/renlevex-missing")

            Interf.Start(Root, "RS232")

            Assert.Contains("RenleVex_Interface.Start", Errors)
        Finally
            RemoveHandler ErrorPointer.ErrorRaised, Handler
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Interf.Dispose()
        Link.Dispose()
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
    End Sub

End Class
