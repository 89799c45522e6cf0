''' <summary>
''' A user control that connects a phone's short messages to file stores. Received messages are
''' logged and handed to a script, and queued files are sent as SMS. Start must run first: it
''' creates the three HouseBaseAccess stores, then Start_Port opens the device link and sets
''' IsOnline, and the connect timer and the reconnect link call Start_Port again. The sender timer
''' drains the out-queue directory through SendSms, or only displays each entry when the simulation
''' box is checked. Incoming messages come through the adapter's MessageReceived event, pass to
''' ReceiveSms, and are then deleted through SmsMemory.
''' </summary>
Public Class eHomeServer_HandyGateway_Nokia
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shared by every instance of the control. Each catch block reports through it, and Start
    ''' calls its Start before anything else.
    ''' </summary>
    Private Shared ErrorHandler As InterfacesAndClasses.ErrorPointer = _
    New InterfacesAndClasses.ErrorPointer(Localization.StringTable.GetString(1090), _
                                          Localization.StringTable.GetString(1140))

    Private Const SpacingSmall As Integer = 8, SpacingNone As Integer = 0, OnlineLedTop As Integer = 160, _
                  ScanLedTabIndex As Integer = 70, AlternateTop As Integer = 153, ReconLinkTabIndex As Integer = 67

    ''' <summary>
    ''' Holds the submit built by the latest SendSms call, so its MessageReference can be read after
    ''' sending.
    ''' </summary>
    Private SubmitMessage As LanriBex.IGSMSubmit

    Private ShortMessage As LanriBex.ShortMessageItem

    Private WithEvents pSMSAdapter As LanriBex.ShortMsgAdapter

    ''' <summary>
    ''' The same adapter object seen as IMemory. It is used to read the GSM parameters and to delete
    ''' received messages.
    ''' </summary>
    Private SmsMemory As LanriBex.IMemory

    Private SuiteAdapter As SMS3ASuiteLib.SMS_SuiteAdapter

    ''' <summary>
    ''' Set only by Start_Port. It keeps its previous value when the device status is neither
    ''' ATTACHED nor UNKNOWN.
    ''' </summary>
    Private IsOnline As Boolean

    Private WithEvents PhoneInfoEventsSuite As STTNGS3A_SLib.PhoneInfo_Suite3

    ''' <summary>
    ''' All three stores are Nothing until Start creates them, so Start must run before the timers,
    ''' buttons or message events use them.
    ''' </summary>
    Private ConfigBase As InterfacesAndClasses.HouseBaseAccess
    Private OutQueueBase As InterfacesAndClasses.HouseBaseAccess
    Private InBase As InterfacesAndClasses.HouseBaseAccess


    Public Sub New()

        MyBase.New()

        Me.pSMSAdapter = New LanriBex.ShortMsgAdapterClass()
        ' Set here too (not only in SendSms), so a message received before the first send can be deleted.
        Me.SmsMemory = Me.pSMSAdapter
        Me.SuiteAdapter = New SMS3ASuiteLib.SMS_SuiteAdapterClass()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Creates the suite only once, so repeated calls from the connect timer and the reconnect link
    ''' reuse the same object.
    ''' </summary>
    Private Sub Start_Port()

        Try
			'' Port generieren
			If (PhoneInfoEventsSuite Is Nothing) Then
                PhoneInfoEventsSuite = New STTNGS3A_SLib.PhoneInfo_Suite3Class
			End If

			''Öffnen
			Dim Status As STTNGS3A_SLib.DevNotifyOpt
			' get_DeviceStatus fills Status through its argument. Listening starts only for an
			' attached device.
			PhoneInfoEventsSuite.get_DeviceStatus(Status)
			If Status = STTNGS3A_SLib.DevNotifyOpt.ATTACHED Then PhoneInfoEventsSuite.StartListeningPhoneInfoEvents()

			'' Port offen
			PhoneInfoEventsSuite.get_DeviceStatus(Status)
			' Status is read a second time so that the LED and IsOnline reflect the state after
			' the start attempt.
			If Status = STTNGS3A_SLib.DevNotifyOpt.ATTACHED Then
				IsOnline = True
				OnlineLed.LEDValue = True
			End If

			''Port Fehler
			If Status = STTNGS3A_SLib.DevNotifyOpt.UNKNOWN Then
				IsOnline = False
				OnlineLed.LEDValue = False
			End If

			' Runs on every pass, whatever status was read.
			pSMSAdapter.EnableNotifications()

        Catch ex As Exception
            ErrorHandler.RaiseError(Localization.StringTable.GetString(2676), _
                          Err.Number, ex.ToString, _
                          ex.Source & Localization.StringTable.GetString(2762) & ConfigBase.EntryName & Localization.StringTable.GetString(2772) & ConfigBase.EntryName)
        End Try
    End Sub
	'' SMS versenden
	Private Sub SendSms(ByVal PhoneNumber As String, ByVal message As String)

		' On failure the reset of TxLed at the end is skipped, so the LED stays lit.
		Try

			TxLed.LEDValue = True

			SmsMemory = pSMSAdapter

			Dim GsmParameters As LanriBex.IGSMParameters
			' The service center address of GSM parameter set 1 is copied into every submit.
			GsmParameters = SmsMemory.GetParameters(LanriBex.ParametersType.PARAMETERS_TYPE_GSM, 1)

			Dim Item As New LanriBex.ShortMessageItem
			Item.Type = LanriBex.ShortMessageType.SHORTMESSAGE_TYPE_GSM_SUBMIT

			SubmitMessage = Item.TypeProperties

			' One localized string is replaced by another in the text before it is sent.
			Dim tmpMessage As Object = Replace(message, Localization.StringTable.GetString(2782), Localization.StringTable.GetString(2798))

			SubmitMessage.Message = tmpMessage
			'' Empfängernummer
			SubmitMessage.DestinationAddress = PhoneNumber
			SubmitMessage.ServiceCenterAddress = GsmParameters.ServiceCenterAddress
			SubmitMessage.ProtocolID = 0
			SubmitMessage.DataCodingScheme = 0
			SubmitMessage.ValidityPeriodRelative = &HFF

			pSMSAdapter.SendSMS(LanriBex.ShortMessageRouteType.SHORTMESSAGE_ROUTE_TYPE_ANY, SubmitMessage)

			' The newest entry goes in front of the old label text, so the label keeps a growing
			' history.
			LastOutLabel.Text = PhoneNumber & Localization.StringTable.GetString(2806) & message & Localization.StringTable.GetString(2812) & _
							   SubmitMessage.MessageReference & Localization.StringTable.GetString(2820) & LastOutLabel.Text

			Item = Nothing
			TxLed.LEDValue = False

		Catch ex As Exception
            ErrorHandler.RaiseError(Localization.StringTable.GetString(2828), _
                                 Err.Number, ex.ToString, _
                                 ex.Source & Localization.StringTable.GetString(2888) & ConfigBase.EntryName & Localization.StringTable.GetString(2898) & ConfigBase.EntryName)
            Throw
        End Try


    End Sub


	'' SMS ist eingetroffen
    Private Sub pSMSAdapter_NewSMSMessageReceivedEvent(ByVal messageMemory As LanriBex.ShortMessageMemory, ByVal messageIndex As Byte, ByVal messageReferenceNumber As Short, _
                                                      ByVal message As LanriBex.ShortMessageItem) Handles pSMSAdapter.MessageReceived

		Try
			RxLed.LEDValue = True

			Dim Deliver As LanriBex.IGSMDeliver
			' ReceiveSms catches its own errors. The delete below therefore runs even when logging
			' or the script failed.
			Deliver = message.TypeProperties

			ReceiveSms(Deliver.OriginatorAddress, Deliver.Message)

			SmsMemory.DeleteSMS(messageMemory, messageIndex, messageReferenceNumber)

			Deliver = Nothing

			RxLed.LEDValue = False

		Catch ex As Exception
            ErrorHandler.RaiseError(Localization.StringTable.GetString(3112), _
                                 Err.Number, ex.ToString, _
                                 ex.Source & Localization.StringTable.GetString(3178) & ConfigBase.EntryName & Localization.StringTable.GetString(3188) & ConfigBase.EntryName)
        End Try
    End Sub

    ''' <summary>
    ''' Each store path is HousBaseRoot followed by a localized suffix.
    ''' </summary>
    Public Sub Start()

        ErrorHandler.Start()

        Try
            ConfigBase = New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot & Localization.StringTable.GetString(3198))
            OutQueueBase = New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot & Localization.StringTable.GetString(3266))
            InBase = New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot & Localization.StringTable.GetString(3354))

            Start_Port()

        Catch ex As Exception
            ErrorHandler.RaiseError(Localization.StringTable.GetString(3428), _
                                 Err.Number, ex.ToString, _
                                 ex.Source & Localization.StringTable.GetString(3494) & If(ConfigBase Is Nothing, "", ConfigBase.EntryName) & Localization.StringTable.GetString(3504) & If(ConfigBase Is Nothing, "", ConfigBase.EntryName))
        End Try
    End Sub

    'Verbinung prüfen Timer
	Private Sub ConnectTimer_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles ConnectTimer.Elapsed
		' Every tick retries the connection, which also refreshes IsOnline and the online LED.
		Start_Port()
	End Sub

    Private Sub SimInButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimInButton.Click
        Try
            ' An empty number in the dialog means nothing is handed on.
            Using SimForm As New SimForm
                SimForm.ShowDialog()

                If Not SimForm.TxNummer.Text = "" Then
                    ReceiveSms(SimForm.TxNummer.Text, SimForm.TxMag.Text)
                End If
            End Using

        Catch ex As Exception
            ErrorHandler.RaiseError(Localization.StringTable.GetString(3514), _
                                 Err.Number, ex.ToString, _
                                 ex.Source & Localization.StringTable.GetString(3584) & ConfigBase.EntryName & Localization.StringTable.GetString(3594) & ConfigBase.EntryName)
        End Try
    End Sub

    'Manueller Sendeversuch
    Private Sub SimOutButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimOutButton.Click

        Try
            Using SimForm As New SimForm
                SimForm.ShowDialog()

                If Not SimForm.TxNummer.Text = "" Then
                    ' SendSms rethrows its errors after reporting them, and this catch block
                    ' reports them again.
                    SendSms(SimForm.TxNummer.Text, SimForm.TxMag.Text)
                End If
            End Using

        Catch ex As Exception
            ErrorHandler.RaiseError(Localization.StringTable.GetString(3604), _
                                 Err.Number, ex.ToString, _
                                 ex.Source & Localization.StringTable.GetString(3676) & ConfigBase.EntryName & Localization.StringTable.GetString(3686) & ConfigBase.EntryName)
        End Try
    End Sub

    Private Sub SenderTimer_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles SenderTimer.Elapsed

        Try

            ScanLed.LEDValue = True

			' In simulation mode the queue is drained even while the device is offline.
			If IsOnline Or SimCheckBox.Checked Then
				Dim Files As String() = System.IO.Directory.GetFiles(OutQueueBase.HauseBasePath)

				For Each Dateiname In Files
					' The file name without its extension is the key for ReadText. The text is
					' split at a localized separator into the number and the message.
					Dim in_data As String() = Split(OutQueueBase.ReadText(IO.Path.GetFileNameWithoutExtension(Dateiname), ""), Localization.StringTable.GetString(3696))
					' Pads or cuts the array to three elements, so indexes 0 and 1 always exist.
					' Example: a text with no separator splits into one element, and in_data(1)
					' becomes Nothing.
					ReDim Preserve in_data(2)

					' Nothing compares equal to "" here, so a file lacking either part is skipped
					' and stays in the directory, to be read again on each tick.
					If Not in_data(0) = "" And Not in_data(1) = "" Then

						OkLed.LEDValue = True

						If Not SimCheckBox.Checked Then
							SendSms(in_data(0), in_data(1))
						Else
							LastOutLabel.Text = Localization.StringTable.GetString(3702) & in_data(0) & Localization.StringTable.GetString(3720) & _
											in_data(1) & Localization.StringTable.GetString(3726) & LastOutLabel.Text
						End If

						' The file is deleted only after the send or the display returned. SendSms
						' reports and rethrows its errors, so a failed send keeps the file for the
						' next tick.
						System.IO.File.Delete(Dateiname)
						' This reset is skipped if SendSms throws, because control jumps to the
						' catch block.
						OkLed.LEDValue = False
					End If
				Next

			End If
            ScanLed.LEDValue = False

        Catch ex As Exception
            ErrorHandler.RaiseError(Localization.StringTable.GetString(3734), _
                                 Err.Number, ex.ToString, _
                                 ex.Source & Localization.StringTable.GetString(3798) & ConfigBase.EntryName & Localization.StringTable.GetString(3808) & ConfigBase.EntryName)
        End Try
    End Sub

    Private Sub ReconLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ReconLink.LinkClicked
        Start_Port()
    End Sub

    ''' <summary>
    ''' Handed to the script runner as its ExternalFunctions, so the script can read the sender,
    ''' text and arrival time.
    ''' </summary>
    Public Class MessageParameter
        Public Address As String
        Public Message As String
        Public InTime As Date
    End Class

    ''' <summary>
    ''' Called both by the real message event and by the simulated-input button.
    ''' </summary>
    Private Sub ReceiveSms(ByVal PhoneNumber_ As String, ByVal Message_ As String)

		Try
            Dim Parameter As New MessageParameter

			LastInLabel.Text = Localization.StringTable.GetString(2908) & PhoneNumber_ & Localization.StringTable.GetString(2924) & Message_ & Localization.StringTable.GetString(2930) & LastInLabel.Text

            ' The new entry is put in front of the existing log, which is first cut to its first
            ' 64000 characters. The log therefore stays near that size, and the oldest entries at
            ' the end are dropped.
            InBase.WriteText(Localization.StringTable.GetString(2938), _
                                 Localization.StringTable.GetString(2956) & PhoneNumber_ & Localization.StringTable.GetString(2972) & Message_ & Localization.StringTable.GetString(2978) & _
                                 Mid(InBase.ReadText(Localization.StringTable.GetString(2986), ""), 1, 64000))

            ' The address is stored with a localized prefix in front of the number.
            Parameter.Address = Localization.StringTable.GetString(3004) & PhoneNumber_
            Parameter.Message = Message_
            Parameter.InTime = Now

			' The script text is read from the in-base on each message. An empty text means no
			' script runs.
			Dim neueNachricht As String = InBase.ReadText(Localization.StringTable.GetString(3020), "")

            ' A Static local in an instance method, so each control creates one runner on the
            ' first call and reuses it afterwards.
            Static Runner As New InterfacesAndClasses.ScriptRunner

			If Not neueNachricht = "" Then
                ProgressLed.LEDValue = True
                Runner.ExternalFunctions = Parameter

                Runner.RunScript(neueNachricht)

                ProgressLed.LEDValue = False
            End If

            Parameter = Nothing

        Catch ex As Exception
            ErrorHandler.RaiseError(Localization.StringTable.GetString(3030), _
                                 Err.Number, ex.ToString, _
                                 ex.Source & Localization.StringTable.GetString(3092) & ConfigBase.EntryName & Localization.StringTable.GetString(3102) & ConfigBase.EntryName)
        End Try
    End Sub

End Class
