Imports System.Net
Imports System.Net.Sockets
Imports AxMiriTra
Imports InterfacesAndClasses

''' <summary>
''' The door phone as the main window holds it: on a settings node of its own, shown in a window (so
''' that Load registers it), with the SIP control's stand-in on a free loopback port. Calls come
''' from a plain TCP caller.
''' </summary>
<Collection("X display")>
Public Class DoorPhoneTests
    Implements IDisposable

    Private ReadOnly Node As String = Path.Combine(Path.GetTempPath(), "VoipManagerTest" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Port As Integer = FreePort()
    Private ReadOnly Scripts As New List(Of String)
    Private ReadOnly Window As New Form
    Private ReadOnly Phone As New VoipManager.Device_DoorPhone

    Public Sub New()
        Directory.CreateDirectory(Node)
        File.WriteAllText(Path.Combine(Node, "Port.txt"), CStr(Port))
        GlobalParameters.ScriptRunner = New RecordingRunner(Scripts)
        Phone.MyHacc = New HouseBaseAccess(Node)
        Window.Controls.Add(Phone)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
        Directory.Delete(Node, True)
    End Sub

    Private Sub Start()
        Window.Show()
        PumpUntil(Function() LogText.Contains("Register Button Click"))
    End Sub

    Private Function Find(ByVal Name As String) As Control
        Return Phone.Controls.Find(Name, True).Single()
    End Function

    Private Function Led(ByVal Name As String) As Boolean
        Return CType(Find(Name), LED).LEDValue
    End Function

    Private ReadOnly Property LogText As String
        Get
            Return Find("txtLog").Text
        End Get
    End Property

    <Fact>
    Public Sub AnIncomingCallRingsUntilTheCallerHangsUp()
        Start()
        Using Visitor As New Caller(Port)
            Assert.Equal("180 Ringing", Visitor.Invite("sip:door@127.0.0.1 sip:visitor@127.0.0.1"))
            PumpUntil(Function() LogText.Contains("Incoming Call Ringing Start!"))
            Assert.True(Led("ledIrRx"))
            Visitor.Send("BYE")
            PumpUntil(Function() LogText.Contains("Incoming Call Ringing Stop!"))
            Assert.False(Led("ledIrRx"))
        End Using
    End Sub

    <Fact>
    Public Sub AnAnsweredCallRunsTheConnectScriptAndTheDisconnectScriptWhenHungUp()
        File.WriteAllText(Path.Combine(Node, "OnConnect.txt"), "open door")
        File.WriteAllText(Path.Combine(Node, "OnDisConnect.txt"), "close door")
        Start()
        Dim Agent = CType(Find("axSipAgent"), AxZalvinorSIPUserAgentOCX)
        Dim CallId As String = Nothing
        AddHandler Agent.OnIncomingCall, Sub(s, e) CallId = e.callId
        Using Visitor As New Caller(Port)
            Visitor.Invite("sip:door@127.0.0.1 sip:visitor@127.0.0.1")
            PumpUntil(Function() CallId IsNot Nothing)
            Assert.True(Agent.AcceptCall(0, CallId, 0, 0))
            Assert.Equal("200 OK", Visitor.ReadLine())
            PumpUntil(Function() Led("ledAlive"))
            Assert.False(Led("ledIrRx"))
            Assert.Equal({"open door"}, Scripts)
            ' Echo cancellation is on while no setting says otherwise.
            Assert.True(CType(Find("chkAutoTelegroido"), CheckBox).Checked)
            Visitor.Send("BYE")
            PumpUntil(Function() Not Led("ledAlive"))
            Assert.Equal({"open door", "close door"}, Scripts)
        End Using
    End Sub

    <Fact>
    Public Sub APortInUseIsLoggedWithTheControlsError()
        Dim Other As New TcpListener(IPAddress.Loopback, Port)
        Other.Start()
        Try
            Start()
            Assert.Contains("Register: Port binding error.", LogText)
        Finally
            Other.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TheAgcEntryCountsByItsLeadingNumberAndOtherwiseTurnsAgcOff()
        Start()
        Find("txtClientType").Text = "12abc"
        CType(Find("btnClientType"), Button).PerformClick()
        Assert.Equal("12", Find("txtClientType").Text)
        Assert.Equal("12", Phone.MyHacc.ReadText("AGC_Volume"))
        Find("txtClientType").Text = "high"
        CType(Find("btnClientType"), Button).PerformClick()
        Assert.Equal("0", Find("txtClientType").Text)
        Assert.Equal("0", Phone.MyHacc.ReadText("AGC_Volume"))
    End Sub

    <Fact>
    Public Sub TheAgcLevelAndTheSensitivityAreEachRestoredAtTheNextConnect()
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Start()
        Find("txtClientType").Text = "12"
        CType(Find("btnClientType"), Button).PerformClick()
        CType(Find("trkIrLed"), TrackBar).Value = 100
        GetType(TrackBar).GetMethod("OnScroll", Flags).Invoke(Find("trkIrLed"), {EventArgs.Empty})
        Find("txtClientType").Text = ""

        GetType(VoipManager.Device_DoorPhone).GetMethod("LoadAudioSettings", Flags).Invoke(Phone, Nothing)
        Assert.Equal("12", Find("txtClientType").Text)
        Assert.Equal(100, CInt(GetType(VoipManager.Device_DoorPhone).GetField("_retryCount", Flags).GetValue(Phone)))
    End Sub

    <Fact>
    Public Sub TheSpeakerSliderLeavesTheMicrophoneVolumeTheAutoGainStartsFrom()
        Start()
        Dim Scroll = GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        CType(Find("trkIr"), TrackBar).Value = 200
        Scroll.Invoke(Find("trkIr"), {EventArgs.Empty})
        CType(Find("trkVolume"), TrackBar).Value = 50
        Scroll.Invoke(Find("trkVolume"), {EventArgs.Empty})

        Assert.Equal("50", Phone.MyHacc.ReadText("speaker"))
        Dim BaseMicVolume = GetType(VoipManager.Device_DoorPhone).GetField("_baseMicVolume", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.Equal(200, CInt(BaseMicVolume.GetValue(Phone)))
    End Sub

End Class
