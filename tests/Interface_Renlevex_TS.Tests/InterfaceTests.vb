Imports Interface_Renlevex_TS
Imports Regtype = Interface_Renlevex_TS.RenleVexTS_Interface.e_Regtype

<Collection("X display")>
Public Class InterfaceTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "RenleVexTS-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Dev As New Device()
    Private ReadOnly Interf As New RenleVexTS_Interface()
    Private ReadOnly Taken As New List(Of UShort)

    Public Sub New()
        Dev.WriteSettings(Root)
        Interf.Start(Root, "TCP/IP")
    End Sub

    Private Function Take(ByVal Registertype As Regtype, ByVal Address As Integer, ByVal Value As UShort) As Boolean
        Taken.Add(Value)
        Return True
    End Function

    <Fact>
    Public Sub AWriteGoesOutAsAFrameWithTheModbusCrcAndTheMaskKeepsTheOtherBits()
        Interf.WriteRegister(Regtype.Reg_GR, 6567, &H1234, 0)
        Interf.WriteRegister(Regtype.Reg_GR, 6567, &HFF, &HF0F)

        Dim First As Byte() = Dev.ReadFrame()
        Dim Second As Byte() = Dev.ReadFrame()

        Assert.Equal(New Byte() {2, 22, 5, 0, &HA7, &H19, 1, &H34, &H12}, First.Take(9).ToArray())
        Assert.Equal(New Byte() {2, 22, 5, 0, &HA7, &H19, 1, &H3F, &H10}, Second.Take(9).ToArray())
        Dim Crc As Integer = Device.Crc16(Second.Skip(1).Take(8).ToArray())
        Assert.Equal(New Byte() {CByte(Crc And 255), CByte(Crc >> 8), 3}, Second.Skip(9).ToArray())
        ' The CRC is the standard one: CRC-16/ARC of "123456789" is &HBB3D.
        Assert.Equal(&HBB3D, Interf.CRC16Modbus(Text.Encoding.ASCII.GetBytes("123456789")))
    End Sub

    <Fact>
    Public Sub ARegisteredRegisterIsRequestedAndItsAnswerHandedToTheModule()
        Assert.True(Interf.RegisterSensor(Regtype.Reg_GR4, 773, New RecDeleg(AddressOf Take)))
        Interf.UpdateRegister(Regtype.Reg_GR4, 773)

        Dim Request As Byte() = Dev.ReadFrame()
        Assert.Equal(New Byte() {2, 22, 3, 0, 5, 3, 1}, Request.Take(7).ToArray())

        Dev.Send(22, 773, {180})
        Assert.True(Device.WaitFor(Function() Taken.Count > 0))
        Assert.Equal({CUShort(180)}, Taken)
    End Sub

    <Fact>
    Public Sub AnAnswerForOneRegisterLeavesTheNextRegisterToItsOwnAnswer()
        ' Two neighbouring registers, as a module registers them (the weather module uses 771..777).
        Interf.RegisterSensor(Regtype.Reg_GR4, 773, New RecDeleg(AddressOf Take))
        Interf.RegisterSensor(Regtype.Reg_GR4, 774, New RecDeleg(AddressOf Take))
        Interf.UpdateRegister(Regtype.Reg_GR4, 773)
        Interf.UpdateRegister(Regtype.Reg_GR4, 774)
        Dev.ReadFrame()
        Dev.ReadFrame()

        Dev.Send(22, 773, {180})
        Assert.True(Device.WaitFor(Function() Taken.Count > 0))
        Threading.Thread.Sleep(200)
        Application.DoEvents()
        ' 774 has not been answered yet, so nothing is handed on for it.
        Assert.Equal({CUShort(180)}, Taken)

        Dev.Send(22, 774, {200})
        Assert.True(Device.WaitFor(Function() Taken.Count > 1))
        Assert.Equal({CUShort(180), CUShort(200)}, Taken)
    End Sub

    <Fact>
    Public Sub AFrameWithAWrongCrcIsDropped()
        Interf.RegisterSensor(Regtype.Reg_OR, 300, New RecDeleg(AddressOf Take))
        Interf.UpdateRegister(Regtype.Reg_OR, 300)
        Dev.ReadFrame()

        Dev.Send(21, 300, {111}, BadCrc:=True)
        Dev.Send(21, 300, {222})
        Assert.True(Device.WaitFor(Function() Taken.Count > 0))
        Threading.Thread.Sleep(200)
        Application.DoEvents()
        Assert.Equal({CUShort(222)}, Taken)
    End Sub

    <Fact>
    Public Sub ACommandQueuedAtTheDirectGatewayIsWrittenToItsRegister()
        Dim Command As String = Path.Combine(Root, "DirectGateway", "InQueue", "0001")
        Directory.CreateDirectory(Command)
        File.WriteAllText(Path.Combine(Command, "NodeName.txt"), "GR6567")
        File.WriteAllText(Path.Combine(Command, "NumValue.txt"), "300")
        File.WriteAllText(Path.Combine(Command, "StrValue.txt"), "300")

        Dim Frame As Byte() = Dev.ReadFrame()

        Assert.Equal(New Byte() {2, 22, 5, 0, &HA7, &H19, 1, &H2C, 1}, Frame.Take(9).ToArray())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Interf.Dispose()
        Dev.Dispose()
        Directory.Delete(Root, True)
    End Sub

End Class
