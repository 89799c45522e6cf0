' Handles the door phone control's UI events and drives the SIP agent from them. Volume,
' sensitivity, echo cancellation and AGC changes are each applied to axSipAgent and stored through
' MyHacc.WriteText. Key presses in the number box are sent as DTMF, loading the control starts
' registration, and destroying its handle closes the line. The fields tie the handlers together:
' the microphone slider sets _baseMicVolume and the sensitivity slider sets _retryCount, and
' OnAutoGainTick reads both on each tick to lower the microphone while the speaker is loud.
Imports System.IO
Imports InterfacesAndClasses

Partial Public Class Device_DoorPhone
    Inherits UserControl

    ''' <summary>
    ''' Fraction from 0 to 1 by which the microphone is lowered, kept between timer ticks so it can
    ''' hold a peak and then decay.
    ''' </summary>
    Private _gainLevel As Single

    ''' <summary>
    ''' Reads the agent's last error code and logs its message prefixed with txt. Codes 10 to 36
    ''' each log one message, 37 shows a message box instead, and any other code does nothing.
    ''' </summary>
    Private Sub LogStatusCode(ByVal txt As String)
        Try
            Dim code As Object = Me.axSipAgent.GetZalvinorObjectError
            If (code = 10) Then
                log(txt & "Command error. The wrong command has been executed or the correct command has been executed but under wrong circumstances.")
            End If
            If (code = 11) Then
                log(txt & "The size specified is too small.")
            End If
            If (code = 12) Then
                log(txt & "Port number has already been used.")
            End If
            If (code = 13) Then
                log(txt & "Port binding error. Please check if there is another program using the same port.")
            End If
            If (code = 14) Then
                log(txt & "Invalid account index.")
            End If
            If (code = 15) Then
                log(txt & "The URI specified is not acceptable.")
            End If
            If (code = 16) Then
                log(txt & "The account has already been registered and is currently active.")
            End If
            If (code = 17) Then
                log(txt & "Method not allowed. The server does not allow this request.")
            End If
            If (code = 18) Then
                log(txt & "Proxy authentication failure. Please double check login and password.")
            End If
            If (code = 19) Then
                log(txt & "Request timed out.")
            End If
            If (code = 20) Then
                log(txt & "The account has already been unregistered.")
            End If
            If (code = 21) Then
                log(txt & "Internal server error.")
            End If
            If (code = 22) Then
                log(txt & "The gateway is currently busy.")
            End If
            If (code = 23) Then
                log(txt & "The account has already been used.")
            End If
            If (code = 24) Then
                log(txt & "Address not found. Please double check all requirements.")
            End If
            If (code = 25) Then
                log(txt & "Remote end cannot be reached at this moment.")
            End If
            If (code = 26) Then
                log(txt & "The call has been terminated.")
            End If
            If (code = 27) Then
                log(txt & "The remote end has rejected your call. Please make sure the remote end is not busy and is accepting incoming calls.")
            End If
            If (code = 28) Then
                log(txt & "No codec matched.")
            End If
            If (code = 29) Then
                log(txt & "Not enough bandwidth. Make sure the remote end supports the current codec in use. If not, changing to a more common codec should help.")
            End If
            If (code = 30) Then
                log(txt & "License error. Please obtain a valid license key in order to gain access to the full version.")
            End If
            If (code = 31) Then
                log(txt & "Internet connection error. Please go to Internet Options and adjust your dial in settings.")
            End If
            If (code = 32) Then
                log(txt & "Internet connection down.")
            End If
            If (code = 33) Then
                log(txt & "No connection established. Please check with your ISP.")
            End If
            If (code = 34) Then
                log(txt & "You do not have access right to such device. Please check your operating system's privacy setting.")
            End If
            If (code = 35) Then
                log(txt & "Too many audio devices have been installed.")
            End If
            If (code = 36) Then
                log(txt & "No driver installed.")
            End If
            If (code = 37) Then
                ' This is the only code that uses MsgBox, so it blocks until the user dismisses it
                ' rather than writing to the log.
                MsgBox(txt & "No other error information can be provided at this time. GetErrorJ.GetLastError should return 0.")
            End If
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.OCX_OnZalvinorError", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Sets _baseMicVolume as well as the device volume. While tmrDelay runs, the next tick
    ''' replaces this volume with the ducked value computed from _baseMicVolume.
    ''' </summary>
    Private Sub OnMicVolumeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkIr.Scroll
        Try
            Me.axSipAgent.SetMicVolume(Me.trkIr.Value)
            MyHacc.WriteText("microphone", CType(Me.trkIr.Value, String))
            Me._baseMicVolume = Me.trkIr.Value
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.uASliderMic_Scroll", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' The speaker volume is applied and stored but kept in no field, so the timer never changes
    ''' it.
    ''' </summary>
    Private Sub OnSpeakerVolumeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkVolume.Scroll
        Try
            Me.axSipAgent.SetSpkVolume(Me.trkVolume.Value)
            MyHacc.WriteText("speaker", CType(Me.trkVolume.Value, String))
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.uASliderSpk_Scroll", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnSensitivityChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkIrLed.Scroll
        Try
            ' Stored under the key LoadAudioSettings restores the sensitivity from.
            MyHacc.WriteText("Prev_PreviewVol", CType(Me.trkIrLed.Value, String))
            ' _retryCount holds the sensitivity that OnAutoGainTick divides by, and a value of 0
            ' switches ducking off.
            Me._retryCount = Me.trkIrLed.Value
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.UASliderAGC_Scroll", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub OnNumberKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhone.KeyPress
        Try

            Dim DTMF As Char
            DTMF = e.KeyChar

            ' InStr returns a 1-based position, or 0 when the character is absent. Only the digits
            ' and A to D are sent, so * and # are not. The key press is not cancelled, so the
            ' character still appears in the box.
            If (InStr("1234567890ABCD", DTMF) > 0) Then
                sendDTMF(CStr(DTMF))
            End If
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.OCX_OnZalvinorDTMFKeypadChar", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

#Region "Registration"


    ''' <summary>
    ''' Registration starts as soon as the control loads, with no user action.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            log("Register Button Click")
            Me.Register()
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.btnRegister_Click", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

#End Region

    Private Sub OnAutoGainTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDelay.Tick
        Try
            ' Sets the divisor for the speaker level, so a higher sensitivity ducks more.
            ' Sensitivity 0 gives 512, 128 gives 256 and 255 gives 2. With sensitivity 128, a
            ' speaker level of 128 gives sl = 0.5.
            Dim MicLevel As Single = CSng((256 - Me._retryCount) * 2)
            Dim sl As Single = Me.axSipAgent.GetSpkSoundLevel / MicLevel
            ' The gain rises at once to a louder reading but falls only linearly. It loses
            ' tmrDelay.Interval / 1000 per tick, so a 100 ms interval takes it from 1 to 0 in
            ' ten ticks, about one second.
            If (sl > Me._gainLevel) Then
                Me._gainLevel = sl
            Else
                ' Interval / 1000 uses VB's floating "/" operator, so a 100 ms interval subtracts
                ' 0.1 rather than 0.
                Me._gainLevel = Me._gainLevel - tmrDelay.Interval / 1000
            End If
            ' The clamp keeps the gain between 0 and 1, so the mic factor below never goes
            ' negative or above the base volume.
            If (Me._gainLevel < 0) Then
                Me._gainLevel = 0.0F
            End If
            If (Me._gainLevel > 1.0F) Then
                Me._gainLevel = 1.0F
            End If

            ' With sensitivity 0, ducking is forced off and the microphone stays at its full base
            ' volume.
            If (Me._retryCount = 0) Then
                Me._gainLevel = 0.0F
            End If

            ' Example: with a base volume of 80 and a gain of 0.25, the microphone is set to 60.
            ' The bar shows 255 − 63.75 = 191.25, so it is full when nothing is ducked and empties
            ' as ducking grows.
            Me.axSipAgent.SetMicVolume(Me._baseMicVolume * (1.0F - Me._gainLevel))
            Me.prgIrLed.Value = 255.0F - (Me._gainLevel * 255.0F)
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.btn_silence", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub


#Region "Exit"

    Private Sub OnClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        Try
            Me.axSipAgent.CloseLine(0)
            Me.axSipAgent.UnInitialize()
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.btnQuit_Click", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The checkbox state is applied to the agent, stored, and mirrored in
    ''' _echoCancellationEnabled.
    ''' </summary>
    Private Sub OnEchoCancelCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAutoTelegroido.CheckedChanged
        Try
            If (Me.chkAutoTelegroido.Checked) Then
                axSipAgent.EnableEchoNoiseCancellation()
                MyHacc.WriteText("enableechonoisecancellation", "true")
                Me._echoCancellationEnabled = True
            Else
                axSipAgent.DisableEchoNoiseCancellation()
                MyHacc.WriteText("enableechonoisecancellation", "false")
                Me._echoCancellationEnabled = False
            End If
        Catch ex As Exception
            _errorHandler.RaiseError("DoorPhone.EnableEchoNoiseCancellation_CheckedChanged", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private Sub PlaySpokenText(ByVal Msg As Object)
        Dim sf As String
        Dim tv As SpeechLib.SpVoice = New SpeechLib.SpVoice()
        Dim fs As SpeechLib.SpFileStream = New SpeechLib.SpFileStream()
        ' The GUID gives each call its own file name, so successive messages never overwrite each
        ' other.
        sf = Path.GetTempPath & "TTS" & Guid.NewGuid.ToString & ".wav"
        fs.Format.Type = SpeechLib.SpeechAudioFormatType.SAFT22kHz8BitStereo
        fs.Open(sf, SpeechLib.SpeechStreamFileMode.SSFMCreateForWrite)
        tv.AudioOutputStream = fs
        tv.Speak(Msg)
        ' Waits up to 20000 ms for speech to finish before the stream is closed. The file is
        ' closed before PlayWaveOpen so the agent opens the finished file.
        tv.WaitUntilDone(20000)
        fs.Close()

        Me.axSipAgent.PlayWaveOpen(0, sf)
        Me.axSipAgent.PlayWaveStart(0, False)
    End Sub

    ''' <summary>
    ''' Val reads the leading number in the text, so "12x" gives 12 and "abc" gives 0. A positive
    ''' value turns AGC on at that level and rewrites the box as "12". Zero or a negative value
    ''' turns AGC off and stores 0.
    ''' </summary>
    Private Sub OnAgcLevelChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClientType.Click
        If (Val(txtClientType.Text) > 0) Then
            Me._agcLevel = Val(txtClientType.Text)
            MyHacc.WriteText("AGC_Volume", CType(Me._agcLevel, String))
            Me.axSipAgent.EnableAGC(Me._agcLevel)
            Me.txtClientType.Text = CStr(Me._agcLevel)
        Else
            Me._agcLevel = 0
            MyHacc.WriteText("AGC_Volume", CStr(0))
            Me.axSipAgent.DisableAGC()
            Me.txtClientType.Text = CStr(0)
        End If
    End Sub

    ''' <summary>
    ''' Plain holder for one call's URI, address, number and time. It has only public fields and no
    ''' behaviour.
    ''' </summary>
    Public Class CallParameter
        Public URI As String
        Public Address As String
        Public Number As String
        Public InTime As Date

    End Class

End Class
