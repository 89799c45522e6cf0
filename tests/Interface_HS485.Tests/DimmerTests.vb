Imports Interface_HS485
Imports InterfacesAndClasses

''' <summary>
''' A dimmer module on an HS485 interface whose port is not to be had: what it sends (the steps of
''' a new value) and what it takes from the frames the line reads (acknowledgements).
''' </summary>
<Collection("X display")>
Public Class DimmerTests
    Implements IDisposable

    Private Const Dimmer As String = "Actors/Dimmer/Hall"
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "Interface_HS485.Tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Errors As New List(Of String)
    Private ReadOnly OnError As Action(Of ErrorPointer, String, Integer, String, String) = Sub(P, Where, N, M, S) Errors.Add(P.DisplayName & "." & Where)
    Private ReadOnly Interf As New HS485_Interface()
    Private ReadOnly Modul As New HS485Modul_DimmerA()

    Public Sub New()
        GlobalParameters.HousBaseRoot = Root
        AddHandler ErrorPointer.ErrorRaised, OnError
        Write("DIR-TREE/HS485", "COMPort", Path.Combine(Root, "no-port"))
        Interf.Start(Path.Combine(Root, "DIR-TREE", "HS485"))
        Errors.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The watcher is no component of the module's, so disposing the module leaves it running.
        Modul.FileSystemWatcher.EnableRaisingEvents = False
        Modul.Dispose()
        RemoveHandler ErrorPointer.ErrorRaised, OnError
        Directory.Delete(Root, True)
    End Sub

    Private Sub Write(ByVal Node As String, ByVal Name As String, ByVal Value As String)
        Directory.CreateDirectory(Path.Combine(Root, Node))
        File.WriteAllText(Path.Combine(Root, Node, Name & ".txt"), Value)
    End Sub

    Private Function Read(ByVal Name As String) As String
        Return File.ReadAllText(Path.Combine(Root, Dimmer, Name & ".txt"))
    End Function

    Private Sub StartModule(ByVal Address As String, Optional ByVal Channel As String = "1")
        Write(Dimmer, "Address", Address)
        Write(Dimmer, "Address_Channel", Channel)
        Write(Dimmer, "ActValue", "0")
        Write(Dimmer, "ProcValue", "0")
        Modul.Start(Path.Combine(Root, Dimmer), Interf)
    End Sub

    ''' <summary>
    ''' An acknowledgement (control bit 0, with sender) from the module at Sender to this interface.
    ''' </summary>
    Private Shared Function Ack(ByVal Sender As UInteger, ByVal ParamArray Data As Byte()) As Byte()
        Return HS485_Interface.Frame(HS485_Interface.OwnAddress, &H19, Sender, Data)
    End Function

    <Fact>
    Public Sub AValueFromTheMenuGoesToTheModuleInStepsAndTheAcknowledgementWritesIt()
        StartModule("00001A2B")
        Dim Sent As New List(Of String)
        AddHandler Modul.TxSendValue.TextChanged, Sub(S, E) Sent.Add(Modul.TxSendValue.Text)
        Dim Handle As IntPtr = Modul.Handle

        Modul.MCOnOff_50.PerformClick()
        Dim Until As Date = Now.AddSeconds(10)
        Do While Modul.LedDimPerSec.LEDValue AndAlso Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop

        Assert.Equal("127", Read("ProcValue"))
        Assert.Equal({"16", "32", "48", "64", "80", "96", "112", "127"}, Sent)
        Assert.True(Modul.LEDNoAck.LEDValue)
        Assert.Equal("0", Read("ActValue"))

        Interf.Recieve(Ack(&H1A2B))
        Assert.False(Modul.LEDNoAck.LEDValue)
        Assert.Equal("127", Read("ActValue"))
        Assert.Equal("127", Modul.Value.Text)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub TheAnswerToTheStateQueryWritesTheModulesLevel()
        StartModule("00001A2B")
        Interf.Recieve(Ack(&H1A2B, 200))
        Assert.Equal("200", Read("ActValue"))
        Assert.Equal(200, Modul.ModulValue)
    End Sub

    <Theory>
    <InlineData(&H1A2CUI, &H19, 1UI)>
    <InlineData(&H1A2BUI, &H19, 2UI)>
    <InlineData(&H1A2BUI, &H98, 1UI)>
    Public Sub OnlyAcknowledgementsFromTheModuleToThisInterfaceReachIt(ByVal Sender As UInteger, ByVal Control As Byte, ByVal Target As UInteger)
        StartModule("00001A2B")
        Interf.Recieve(HS485_Interface.Frame(Target, Control, Sender, New Byte() {200}))
        Assert.Equal("0", Read("ActValue"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AFrameWithABadCrcIsDroppedAndReported()
        StartModule("00001A2B")
        Dim Wire() As Byte = Ack(&H1A2B, 200)
        ' The data byte follows the start byte, the two addresses, the control and the length.
        Wire(11) = 201
        Interf.Recieve(Wire)
        Assert.Equal("0", Read("ActValue"))
        Assert.Equal({"HS485_Interface.CRC"}, Errors)
    End Sub

    <Fact>
    Public Sub FrameBytesInAnAddressOrTheDataAreEscapedAndReadBack()
        StartModule("FCFDFE00")
        Dim Wire() As Byte = Ack(&HFCFDFE00UI, &HFD)
        ' The sender's three frame bytes and the data byte each take an escape byte.
        Assert.Equal({CByte(&HFC), CByte(&H7C), CByte(&HFC), CByte(&H7D), CByte(&HFC), CByte(&H7E), CByte(0)}, Wire.Skip(6).Take(7).ToArray())
        Assert.Equal({CByte(&HFC), CByte(&H7D)}, Wire.Skip(14).Take(2).ToArray())
        Assert.Equal(1, Wire.Count(Function(B) B = &HFD))

        ' Bytes before the start byte belong to no frame.
        Interf.Recieve(New Byte() {&H12, &HFC}.Concat(Wire).ToArray())
        Assert.Equal("253", Read("ActValue"))
    End Sub

    <Fact>
    Public Sub AnAddressThatIsNotANumberOrAnActorOutsideAByteIsShownRed()
        StartModule("1A2G", "256")
        Assert.Equal(Color.Red, Modul.Ads1.BackColor)
        Assert.Equal(Color.Red, Modul.Ads2.BackColor)
    End Sub

End Class
