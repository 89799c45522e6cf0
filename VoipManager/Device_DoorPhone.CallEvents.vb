' Drives the door phone control from its own buttons and from the SIP agent's call events, turning
' each event into LED states and a log line. A call goes through OnCallConnecting, which lights
' ledArmingSp. It then ends in either OnCallConnected, which resets the duration, reloads audio
' settings from MyHacc, runs an optional OnConnect script and starts tmrStatus, or
' OnCallConnectFailed. OnCallDisconnected stops tmrStatus and runs an optional OnDisConnect
' script. Each method catches its own exceptions and passes them to _errorHandler.RaiseError with
' a tag string that no other method here uses.
Partial Class Device_DoorPhone
    Inherits System.Windows.Forms.UserControl

#Region " Device Specific Code: Device_DoorPhone "


    ''' <summary>
    ''' Runs on a click of ledDoorOpen, not at load. It lights the door LED, clears ledSipReg,
    ''' starts tmrPoll and passes a DTMF wave path to LogStatusCode.
    ''' </summary>
    Private Sub OnStartup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ledDoorOpen.Click
        Try
            ledDoorOpen.LEDValue = True
            ledSipReg.LEDValue = False
            tmrPoll.Start()
            log("Door opener released!")
            LogStatusCode("dtmf/dtmf16.wav")

        Catch ex As Exception
            _errorHandler.RaiseError("wIJaYw3q6V", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Press-and-hold on btnCall lights ledArmingSp here, but OnIdle on release does not clear it.
    ''' It stays lit until the connect, failed-connect or disconnect handler sets it False.
    ''' </summary>
    Private Sub OnStandby(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCall.MouseDown
        Try
            ledSipReg.LEDValue = False
            ledArmingSp.LEDValue = True
            log("House Ringing Start!")
        Catch ex As Exception
            _errorHandler.RaiseError("RdPavMtSGu", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnIdle(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCall.MouseUp
        Try

            ledSipReg.LEDValue = False
            log("House Ringing Stop")
        Catch ex As Exception
            _errorHandler.RaiseError("N7dadRNQjz", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnIncomingRingingStarted(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent) Handles axSipAgent.OnIncomingCallRingingStart
        Try
            ' ledIrRx shows incoming ringing; ringing stop, a successful connect and a disconnect
            ' each clear it.
            ledIrRx.LEDValue = True
            log("Incoming Call Ringing Start!")
        Catch ex As Exception
            _errorHandler.RaiseError("vGdKwo8DHP", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnIncomingRingingStopped(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent) Handles axSipAgent.OnIncomingCallRingingStop
        Try
            ledIrRx.LEDValue = False
            log("Incoming Call Ringing Stop!")
            ' Each time ringing stops, _lineText is emptied.
            _lineText = ""
        Catch ex As Exception
            _errorHandler.RaiseError("TfLAGVCaOa", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnCallConnected(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent) Handles axSipAgent.OnSuccessToConnect
        Try
            ledIrRx.LEDValue = False
            log("Success To Connect!")
            ' Reset before tmrStatus starts below, so each call counts from zero.
            _callDuration = 0
            LoadAudioSettings()
            Dim callParams As New CallParameter


            ' Static, so one ScriptRunner is created on the first connect and reused by every
            ' later connect. The disconnect handler keeps its own separate instance.
            Static _answerScript As New InterfacesAndClasses.ScriptRunner
            ' With the empty default, no script runs unless an OnConnect entry holds non-empty
            ' text.
            Dim myOpenDoor As String = MyHacc.ReadText("OnConnect", "")
            If myOpenDoor <> "" Then
                log("OnConnect action!")
                _answerScript.RunScript(myOpenDoor)
            End If


            ' The timer starts only after the audio settings and the script succeed. An exception
            ' in either skips the timer, the _dtmfIndex setup and the LED changes below.
            tmrStatus.Start()

            ' Val turns a missing, non-numeric or zero Timeout into 0, which selects the fixed
            ' 86400. Any other value is used as is, so Timeout "30" gives 30.
            If Val(MyHacc.ReadText("Timeout", "0")) = 0 Then _dtmfIndex = 86400 Else _dtmfIndex = Val(MyHacc.ReadText("Timeout", "0"))

            ledAlive.LEDValue = True
            ledArmingSp.LEDValue = False

        Catch ex As Exception
            _errorHandler.RaiseError("QxaefdfrCr", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub
    Private Sub OnCallConnectFailed(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent) Handles axSipAgent.OnFailToConnect
        Try
            ' Unlike OnCallDisconnected, this path runs no script and leaves ledIrRx as it is.
            tmrStatus.Stop()

            ledAlive.LEDValue = False
            ledArmingSp.LEDValue = False

            log("Forced call termination due to failure to Connect!")
        Catch ex As Exception
            _errorHandler.RaiseError("g5KmE3UHts", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnCallConnecting(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent) Handles axSipAgent.OnConnecting

        Try
            ledAlive.LEDValue = False
            ledArmingSp.LEDValue = True
            log("OnConnecting!")
        Catch ex As Exception
            _errorHandler.RaiseError("LLlFP5Tu6c", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnCallDisconnected(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent) Handles axSipAgent.OnDisconnectCall
        Try


            ' The timer and LEDs are reset before the script runs, so a failing OnDisConnect
            ' script still leaves them stopped and cleared.
            tmrStatus.Stop()

            ledAlive.LEDValue = False
            ledArmingSp.LEDValue = False

            log("OnDisconnectCall --> Connection Terminated!")

            Dim callParams As New CallParameter

            Static _disconnectScriptRunner As New InterfacesAndClasses.ScriptRunner

            ledIrRx.LEDValue = False


            Dim myOnDisConnect As String = MyHacc.ReadText("OnDisConnect", "")
            If myOnDisConnect <> "" Then
                log("OnDisConnect action!")
                _disconnectScriptRunner.RunScript(myOnDisConnect)

            End If


        Catch ex As Exception
            _errorHandler.RaiseError("LCMe8HBOyx", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub





    Private Sub OnProvisionalResponse(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEvent) Handles axSipAgent.OnProvisionalResponse
        Try
            log("Provisional Response: " & e.reasonPhrase)
            log("Success To Connect!")
        Catch ex As Exception
            _errorHandler.RaiseError("vgDkWao8HP", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnRedirectionResponse(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEvent) Handles axSipAgent.OnRedirectionResponse
        Try
            log("Line number: " & Str(e.lineNo + 1) & "Redirection Response: " & e.reasonPhrase)
            log("Success To Connect!")
        Catch ex As Exception
            _errorHandler.RaiseError("p5maeb80EG", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub


    Private Sub OnRequestFailureResponse(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent) Handles axSipAgent.OnRequestFailureResponse
        Try
            log("Line number: " & Str(e.lineNo + 1) & "OnRequestFailureResponse: " & e.reasonPhrase)
            log("Success To Connect!")

            ' The failure responses hand LogStatusCode an empty string, where the door-open click
            ' passes a wave file path.
            LogStatusCode("")

        Catch ex As Exception
            _errorHandler.RaiseError("VGDKWAQO81HP", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnServerFailureResponse(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEvent) Handles axSipAgent.OnServerFailureResponse
        Try
            log("Line number: " & Str(e.lineNo + 1) & "OnServerFailureResponse: " & e.reasonPhrase)
            log("Success To Connect!")


            LogStatusCode("")

        Catch ex As Exception
            _errorHandler.RaiseError("ENRPAz91Dg", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Called from OnCallConnected on every connect, so edited MyHacc entries take effect on the
    ''' next call. Each setting is read as text with a default string and converted with Val, so
    ''' non-numeric text becomes 0.
    ''' </summary>
    Private Sub LoadAudioSettings()

        Try


            ' Unmuting comes first on every connect, so each call starts with speaker and mic live
            ' whatever state the agent was left in.
            axSipAgent.MuteSpk(False)
            axSipAgent.MuteMic(False)


            '------------------------------------
            'SPEAKER VOLUME
            '-----------------------------------
            axSipAgent.SetSpkVolume(Val(MyHacc.ReadText("SpeakerVol", "50")))

            '------------------------------------
            'MICROPHONE VOLUME
            '------------------------------------
            _callState = Val(MyHacc.ReadText("MicroPhoneVol", "39"))




            ' If a control rejects a stored value, the Catch skips every later step, including
            ' echo cancellation and AGC.
            trkIr.Value = Val(MyHacc.ReadText("PreviewVol", "50"))
            axSipAgent.SetMicVolume(Val(MyHacc.ReadText("MicVol", "50")))

            '------------------------------------
            'OPERATING MODE
            '-----------------------------------
            _baseMicVolume = Val(MyHacc.ReadText("OperatingMode", "2"))

            '-----------------------------------
            'VAD_LEVEL
            '------------------------------------
            trkIrLed.Value = Val(MyHacc.ReadText("VAD_Level", "1"))

            _retryCount = Val(MyHacc.ReadText("Prev_PreviewVol", "50"))
            ' trkVolume takes the same VAD_Level key as trkIrLed, not a volume key.
            trkVolume.Value = Val(MyHacc.ReadText("VAD_Level", "1"))


            '-----------------------------------
            'NOISE REDUCTION/ECHO CANCELLATION
            '-----------------------------------

            If MyHacc.ReadBooleanText("EchoCancellation", "1") = True Then
                ' The default "1" turns cancellation on when the key is missing.
                axSipAgent.EnableEchoNoiseCancellation()
                ' The flag and the checkbox mirror the choice just made on the agent.
                _echoCancellationEnabled = True
                chkAutoTelegroido.Checked = True
            Else
                axSipAgent.DisableEchoNoiseCancellation()
                _echoCancellationEnabled = False
                chkAutoTelegroido.Checked = False
            End If


            '-----------------------------------
            'MIC BOOST
            '-----------------------------------
            axSipAgent.EnableMicBoost()

            ' Any AGC_Status above 0 enables AGC at AGC_Volume; 0, negative or non-numeric text
            ' disables it and zeroes _agcLevel. For example, AGC_Status "1" with AGC_Volume
            ' "12000" gives EnableAGC(12000), and txtClientType shows "12000".
            If Val(MyHacc.ReadText("AGC_Status", "1")) > 0 Then
                _agcLevel = Val(MyHacc.ReadText("AGC_Volume", "9000"))
                axSipAgent.EnableAGC(_agcLevel)
                txtClientType.Text = _agcLevel
            Else
                _agcLevel = 0
                axSipAgent.DisableAGC()
                txtClientType.Text = 0
            End If

        Catch ex As Exception
            _errorHandler.RaiseError("Q3n0lcfw4a", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

#End Region

End Class
