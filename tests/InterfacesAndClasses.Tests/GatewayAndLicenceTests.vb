Public Class GatewayAndLicenceTests

    <Fact>
    Public Sub CppsAnswersUnlicensed()
        Assert.False(CPPS.YesOrNo(Nothing))
        Assert.False(CPPS.YesOrNoAdvanced(Nothing))
        Assert.Equal(0, New CPPS().GetSerialNr())
    End Sub

    Private Shared Sub Queue(ByVal InQueue As String, ByVal Name As String, ByVal NodeName As String, ByVal Value As String)
        Dim Command As New HouseBaseAccess(Path.Combine(InQueue, Name))
        Command.WriteText("NodeName", NodeName)
        Command.WriteText("NumValue", Value)
        Command.WriteText("StrValue", Value)
    End Sub

    <Fact>
    Public Sub DirectGatewayHandsOutTheOldestCommandFirstAndStoresTheValuesSent()
        Dim Node As String = Path.Combine(Path.GetTempPath(), "IAC-Gateway-" & Guid.NewGuid().ToString("N"))
        Try
            Dim Gateway As New DirectGateway(New HouseBaseAccess(Node))
            Dim InQueue As String = Gateway.GetInQueuePath()
            Queue(InQueue, "20240101120000001-1", "OR12", "1")
            Queue(InQueue, "20240101120000000-1", "IP3", "2.5")

            Dim First As DirectGateway.C_Command = Gateway.GetOutCommand()
            Gateway.InNumValue(First.NodeName, First.NumValue)
            Dim Second As DirectGateway.C_Command = Gateway.GetOutCommand()

            Assert.Equal("IP3", First.NodeName)
            Assert.Equal(2.5, First.NumValue)
            Assert.Equal("2.5", First.StrValue)
            Assert.Equal("OR12", Second.NodeName)
            Assert.Null(Gateway.GetOutCommand())
            Assert.Empty(Directory.GetDirectories(InQueue))
            Assert.Equal("2.5", New HouseBaseAccess(Path.Combine(Node, "DirectGateway", "Values")).ReadText("IP3", ""))
        Finally
            Directory.Delete(Node, True)
        End Try
    End Sub

    <Fact>
    Public Sub ErrorHandlerCollectsItsOwnErrorsAndThoseOfEveryErrorPointer()
        ErrorHandler.RaiseError("Start", 5, "Port busy", "IAC-Test-Direct")
        Call New ErrorPointer("IAC-Test-Module", "Test").RaiseError("Read", 7, "Timeout", "Sensor")

        Dim Direct As ErrorHandler = CType(ErrorHandler.AllErrorHandlers("IAC-Test-Direct"), ErrorHandler)
        Dim FromPointer As ErrorHandler = CType(ErrorHandler.AllErrorHandlers("IAC-Test-Module"), ErrorHandler)
        Assert.True(Direct.NewError)
        Assert.Equal("Start: Port busy", Direct.ErrorMessage)
        Assert.True(FromPointer.NewError)
        Assert.Equal(7, FromPointer.ErrorNumber)
        Assert.Equal("Read: Timeout", FromPointer.ErrorMessage)
        Assert.Equal("Sensor", FromPointer.ErrorSource)
    End Sub

End Class
