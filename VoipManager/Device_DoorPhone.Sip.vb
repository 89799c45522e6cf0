Partial Class Device_DoorPhone

    ''' <summary>
    ''' Adds a line with its time at the top of the log box, as the line panels do; the oldest
    ''' entries go beyond 64000 characters.
    ''' </summary>
    Private Sub log(ByVal Text As String)
        txtLog.Text = Now.ToString + Now.Millisecond.ToString + ": " + Text + vbNewLine + txtLog.Text
        txtLog.Text = Mid(txtLog.Text, 1, 64000)
    End Sub

    ''' <summary>
    ''' Starts the SIP control on the door phone's settings (UserName, Password, Proxy and the
    ''' listening Port), opens line 0 and registers with the proxy; a failure is logged with the
    ''' control's error. Then the auto-gain timer runs.
    ''' </summary>
    Private Sub Register()
        _userText = MyHacc.ReadText("UserName", "")
        _proxyText = MyHacc.ReadText("Proxy", "")
        _portNumber = Val(MyHacc.ReadText("Port", "5060"))
        Dim MyIP As String = axSipAgent.GetMyIP
        txtEthernetIp.Text = MyIP
        txtPort.Text = CStr(_portNumber)
        txtSip.Text = "sip:" & _userText & "@" & _proxyText
        If Not axSipAgent.Initialize(False, MyIP, _portNumber, txtSip.Text, "", _proxyText, _userText, MyHacc.ReadText("Password", ""), True, 1) _
            OrElse Not axSipAgent.OpenLine(0, False, MyIP, 1995) Then
            LogStatusCode("Register: ")
            Return
        End If
        ledSipReg.LEDValue = axSipAgent.RegisterToProxy(3600)
        If Not ledSipReg.LEDValue Then LogStatusCode("Register: ")
        tmrDelay.Start()
    End Sub

    ''' <summary>
    ''' Sends a DTMF digit into the call by playing its tone file dtmf/dtmf&lt;digit&gt;.wav.
    ''' </summary>
    Private Sub sendDTMF(ByVal Digit As String)
        Dim WaveFile As String = "dtmf/dtmf" & Digit & ".wav"
        If Not (axSipAgent.PlayWaveOpen(0, WaveFile) AndAlso axSipAgent.PlayWaveStart(0, False)) Then LogStatusCode(WaveFile)
    End Sub

End Class
