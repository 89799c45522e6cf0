''' <summary>
''' The SIP line server of the main window on the GTAPIASM stand-in at a free loopback port: each
''' line's events go to that line's log panel.
''' </summary>
<Collection("X display")>
Public Class LineServerTests

    <Fact>
    Public Sub ACallIsLoggedOnItsLineFromOfferToIdle()
        Dim Port As Integer = FreePort()
        Environment.SetEnvironmentVariable("GTAPIASM_ListenPort", CStr(Port))
        Dim Server As New VoipManager.Alt_SIPPhoneServer
        Server.Linecontrollers(1) = New VoipManager.Alt_LineController
        Dim Log = Server.Linecontrollers(1).Controls("TxLog")
        Server.Start()
        Try
            Using Visitor As New Caller(Port)
                Assert.Equal("180 Ringing", Visitor.Invite("sip:door@127.0.0.1 sip:visitor@127.0.0.1"))
                PumpUntil(Function() Log.Text.Contains("RINGING"))
                Visitor.Send("BYE")
                PumpUntil(Function() Log.Text.Contains("IDLE"))
            End Using
            Assert.Contains("INCOMING CALL FROM visitor to door destadd sip:door@127.0.0.1", Log.Text)
            Assert.Matches("IDLE\s+\S+ \S+: RINGING\s+\S+ \S+: INCOMING CALL", Log.Text)
        Finally
            Server.Stop()
        End Try
    End Sub

End Class
