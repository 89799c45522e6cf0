' Bridges a mobile phone on a serial port to the home server: outgoing messages are encoded as SMS
' PDUs and written to the port, and incoming PDUs are decoded, logged and handed to a configurable
' script. Start must run first, because it sets the three HouseBaseAccess fields and opens the
' port that every timer handler uses. Every write to the port goes through SendBuffer. SerOutTimer
' writes one queued entry per tick. SerInTimer polls the port, splits the input into lines and
' treats the line after a "HANDY:" line as a received PDU. SenderTimer queues the commands that
' read messages and sends at most one message file from the template folder on each tick.
Imports System.Timers
Imports System.Timers.Timer

Imports InterfacesAndClasses
Imports eHomeServer.PDU.Decoder
Imports eHomeServer.PDU.Encoder
Imports System.IO
Imports System.IO.Ports

Imports System.Text


Public Class eHomeServer_HandyGateway_StdPDU
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Shared, so every instance of this control reports through the same error pointer.
    ''' </summary>
    Shared MyError As New ErrorPointer("eHomeServer_HandyGateway_StdPDU", "HandyGateway_StdPDU")
    ' Name der Gateway Konfiguration
    Private InClassInitEntry As HouseBaseAccess
    ''' <summary>
    ''' Folder of outgoing message files; SenderTimer reads the entry named after each file and then
    ''' deletes the file.
    ''' </summary>
    Private InClassFormLayOut As HouseBaseAccess
    ''' <summary>
    ''' Data object that holds the incoming message log "Eingang" and the script
    ''' "IncomingMsgAction".
    ''' </summary>
    Private ObjectDataAccess As HouseBaseAccess

    ''' <summary>
    ''' FIFO of strings for the serial port, filled by ReceiveSMS, Send and SerInTimer and drained
    ''' one entry per SerOutTimer tick.
    ''' </summary>
    Private SendBuffer As New ArrayList

    ''' <summary>
    ''' Passed to the script runner as its ExternalFunctions, so a script can read the sender, the
    ''' text and the arrival time.
    ''' </summary>
    Public Class MessageParameter
        Public Address As String
        Public Message As String
        Public InTime As Date
    End Class

    Sub New()
        MyBase.New()
        ' This Call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The entries must be built before OpenComPort, because the port name is read from
    ''' InClassInitEntry.
    ''' </summary>
    Public Sub Start()
        Try
            ' Konfigurations Objektname ermitteln
            ' *********************************************************************************************
            MyError.Start()

            Try
                InClassInitEntry = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\GateWay\HandyGateway")
                InClassFormLayOut = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\eHomeServer\Gateways\eHomeServer_HandyGateway\Templates\eHomeServer_HandyGateway_StdPDU")
                ObjectDataAccess = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "\DataObjects\" & "eHomeServer_HandyGateway" & "\")

                ' Sets the 15-second interval between SenderTimer ticks; each tick reads the inbox
                ' and sends at most one file.
                SenderTimer.Interval = 15000
                Call OpenComPort()
                SerInTimer.Start()

            Catch ex As Exception

                ' The If guards cover a constructor failure that leaves InClassInitEntry as
                ' Nothing, so building the message does not throw again.
                MyError.RaiseError("Start", Err.Number, ex.ToString, ex.Source & " Mit der Funktion InClassInitEntry wurde wahrscheinlich versucht auf den Eintrag '" & If(InClassInitEntry Is Nothing, "", InClassInitEntry.EntryName) & "' zuzugreifen. Dieser Eintrag konnte nicht von der Datenbank ''GateWayConfig'' gefunden werden. Bitte überprüfen Sie, ob unter " & If(InClassInitEntry Is Nothing, "", InClassInitEntry.EntryName) & " eine Verknüpfung zur ''GatewayConfig'' angelegt ist.")

            End Try
        Catch ex As Exception
            MyError.RaiseError("Start", Err.Number, ex.ToString, ex.Source & " Mit der Funktion InClassInitEntry wurde wahrscheinlich versucht auf den Eintrag '" & If(InClassInitEntry Is Nothing, "", InClassInitEntry.EntryName) & "' zuzugreifen. Dieser Eintrag konnte nicht von der Datenbank ''GateWayConfig'' gefunden werden. Bitte überprüfen Sie, ob unter " & If(InClassInitEntry Is Nothing, "", InClassInitEntry.EntryName) & " eine Verknüpfung zur ''GatewayConfig'' angelegt ist.")

        End Try

    End Sub

    ''' <summary>
    ''' Umlauts ü and ö are swapped for ~ and | before encoding. The text is split into one or more
    ''' PDUs, and each PDU is queued through Send. Nothing is written to the port here.
    ''' </summary>
    Private Sub SendePDU(ByVal Empfüänger As String, ByVal Nachricht As String)
        Try
            LedOk.LEDValue = True
            Nachricht = Replace(Nachricht, "ü", "~")
            Nachricht = Replace(Nachricht, "ö", "|")
            Dim ArraySend() As String = Sender(InClassInitEntry.ReadText("PINCode", ""), Empfüänger, PDU.Encoder.SMS.ENUM_TP_VALID_PERIOD.Maximum, False, Nachricht)
            For Each x As String In ArraySend
                ' MSCA is put in front of the first two characters and the result is passed to
                ' Val, giving n. The length passed is (characters − 2n − 2) / 2. For example, a
                ' 50-character PDU with n = 7 gives (50 − 14 − 2) / 2 = 17.
                Send(x, CInt((x.Length - Val(MSCA & Mid(x, 1, 2)) * 2 - 2) / 2))
            Next
            TxLastOut.Text = Empfüänger & " > " & Nachricht & vbCrLf & TxLastOut.Text
            ' The on-screen log is newest first and is capped at 6000 characters, so the oldest
            ' text drops off.
            TxLastOut.Text = Mid(TxLastOut.Text, 1, 6000)
            LedOk.LEDValue = False
        Catch ex As Exception
            MyError.RaiseError("SendeText", Err.Number, ex.ToString, ex.Source & " Mit der Funktion InClassInitEntry wurde wahrscheinlich versucht auf den Eintrag '" & InClassInitEntry.EntryName & "' zuzugreifen. Dieser Eintrag konnte nicht von der Datenbank ''GateWayConfig'' gefunden werden. Bitte überprüfen Sie, ob unter " & InClassInitEntry.EntryName & " eine Verknüpfung zur ''GatewayConfig'' angelegt ist.")

        End Try

    End Sub

    ''' <summary>
    ''' Called for decoded PDUs and for simulated input. It logs to the screen and to the data
    ''' object, then runs the configured script if one is set.
    ''' </summary>
    Private Sub MSGIn(ByVal SenderNR As String, ByVal Nachricht As String)
        Try
            Dim MsgPara As New MessageParameter

            TxLastIn.Text = "Nachricht von " & SenderNR & " > " & Nachricht & vbCrLf & TxLastIn.Text
            TxLastIn.Text = Mid(TxLastIn.Text, 1, 6000)

            ' The new line goes on top; the old log is cut to 64000 characters first, so the
            ' stored text stays bounded.
            ObjectDataAccess.WriteText("Eingang", "Nachricht von " & SenderNR & " > " & Nachricht & vbCrLf & Mid(ObjectDataAccess.ReadText("Eingang", ""), 1, 64000))

            ' The "Handy_" prefix on the sender number is what the script sees as the address.
            MsgPara.Address = "Handy_" & SenderNR
            MsgPara.Message = Nachricht
            MsgPara.InTime = Now

            Dim AktionsSkript As String = ObjectDataAccess.ReadText("IncomingMsgAction", "")
            ' Static, so one runner is created and reused on each later call on this instance.
            Static MyScriptRunner As New ScriptRunner
            If AktionsSkript <> "" Then
                LedPrg.LEDValue = True
                MyScriptRunner.ExternalFunctions = MsgPara
                MyScriptRunner.RunScript(AktionsSkript)
                LedPrg.LEDValue = False
            End If
            MsgPara = Nothing

        Catch ex As Exception
            MyError.RaiseError("SendeText", Err.Number, ex.ToString, ex.Source & " Mit der Funktion InClassInitEntry wurde wahrscheinlich versucht auf den Eintrag '" & InClassInitEntry.EntryName & "' zuzugreifen. Dieser Eintrag konnte nicht von der Datenbank ''GateWayConfig'' gefunden werden. Bitte überprüfen Sie, ob unter " & InClassInitEntry.EntryName & " eine Verknüpfung zur ''GatewayConfig'' angelegt ist.")

        End Try

    End Sub


    ''' <summary>
    ''' Simulates an incoming message; an empty number in the dialog cancels it.
    ''' </summary>
    Private Sub BtSimIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSimIn.Click
        Try
            Using MyForm As New SimForm
                MyForm.ShowDialog()
                If MyForm.TxNummer.Text <> "" Then
                    MSGIn(MyForm.TxNummer.Text, MyForm.TxMag.Text)
                End If
            End Using
        Catch ex As Exception
            MyError.RaiseError("BtSimIn_Click", Err.Number, ex.ToString, ex.Source & " Mit der Funktion InClassInitEntry wurde wahrscheinlich versucht auf den Eintrag '" & InClassInitEntry.EntryName & "' zuzugreifen. Dieser Eintrag konnte nicht von der Datenbank ''GateWayConfig'' gefunden werden. Bitte überprüfen Sie, ob unter " & InClassInitEntry.EntryName & " eine Verknüpfung zur ''GatewayConfig'' angelegt ist.")

        End Try

    End Sub

    ''' <summary>
    ''' Sends a real message with the dialog's number and text; an empty number cancels it.
    ''' </summary>
    Private Sub BtSimOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSimOut.Click
        Try
            Using MyForm As New SimForm
                MyForm.ShowDialog()
                If MyForm.TxNummer.Text <> "" Then
                    SendePDU(MyForm.TxNummer.Text, MyForm.TxMag.Text)
                End If
            End Using
        Catch ex As Exception
            MyError.RaiseError("BtSimOut_Click", Err.Number, ex.ToString, ex.Source & " Mit der Funktion InClassInitEntry wurde wahrscheinlich versucht auf den Eintrag '" & InClassInitEntry.EntryName & "' zuzugreifen. Dieser Eintrag konnte nicht von der Datenbank ''GateWayConfig'' gefunden werden. Bitte überprüfen Sie, ob unter " & InClassInitEntry.EntryName & " eine Verknüpfung zur ''GatewayConfig'' angelegt ist.")

        End Try

    End Sub


    ''' <summary>
    ''' Each tick clears the COM log and queues an inbox read. It then handles only the first file
    ''' in the outgoing folder, so a queue of n files takes n ticks.
    ''' </summary>
    Private Sub SenderTimer_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles SenderTimer.Elapsed
        Try
            ' Eingehende SMS auswerten
            LedScann.LEDValue = True
            TxComLog.Text = ""
            ReceiveSMS()
            If Directory.GetFiles(InClassFormLayOut.HauseBasePath).Length > 0 Then
                Dim MyFileName As String = Directory.GetFiles(InClassFormLayOut.HauseBasePath)(0)
                Dim MyStr() As String = Split(InClassFormLayOut.ReadText(IO.Path.GetFileNameWithoutExtension(MyFileName), ""), vbCrLf)
                ' Sizes the array to three slots. A file with fewer lines gets Nothing in the
                ' missing slots instead of an index error, and lines after the third are dropped.
                ReDim Preserve MyStr(2)

                ' If number or text is empty the file is not sent, but it is deleted all the same,
                ' so it does not hold up the files after it.
                If MyStr(0) <> "" And MyStr(1) <> "" Then

                    LedOk.LEDValue = True

                    ' With the simulation box checked, the message is only logged and nothing is
                    ' queued for the phone.
                    If CBSim.Checked = False Then
                        SendePDU(MyStr(0), MyStr(1))
                    Else
                        TxLastOut.Text = "Nachricht von " & MyStr(0) & " auszusenden :" & MyStr(1) & vbCrLf & TxLastOut.Text
                    End If

                    LedOk.LEDValue = False
                End If
                ' The file is deleted even when it was skipped or only simulated.
                IO.File.Delete(MyFileName)
            End If
            LedScann.LEDValue = False

        Catch ex As Exception
            MyError.RaiseError("SenderTimer_Elapsed", Err.Number, ex.ToString, ex.Source & " Mit der Funktion InClassInitEntry wurde wahrscheinlich versucht auf den Eintrag '" & InClassInitEntry.EntryName & "' zuzugreifen. Dieser Eintrag konnte nicht von der Datenbank ''GateWayConfig'' gefunden werden. Bitte überprüfen Sie, ob unter " & InClassInitEntry.EntryName & " eine Verknüpfung zur ''GatewayConfig'' angelegt ist.")

        End Try

    End Sub


    ''' <summary>
    ''' Only queues the command sequence; SerOutTimer writes it later, one command per tick.
    ''' </summary>
    Public Sub ReceiveSMS()
        Try
            SendBuffer.Add(AT_M) ' Set text mode
            SendBuffer.Add(SCOC_C) ' Set Character Set
            SendBuffer.Add(GET_M) ' Get text mode
            SendBuffer.Add(VS_M)
            SendBuffer.Add(REI_M)
            SendBuffer.Add(RSE_M)
            ' The delete checkbox selects which last command is queued. When it is checked,
            ' SerInTimer also skips the script for incoming messages.
            If CBDelSMS.Checked Then
                SendBuffer.Add(DALL_M)
            Else
                SendBuffer.Add(DSME_M)
            End If
            SerOutTimer.Start()
        Catch ex As Exception
            MyError.RaiseError("ReceiveSMS", Err.Number, ex.ToString, ex.Source)

        End Try

    End Sub

    ''' <summary>
    ''' The configured value goes through Val, so "3" gives COM3. A missing or non-numeric entry
    ''' gives 0 and so COM0.
    ''' </summary>
    Public Sub OpenComPort()
        Try
            SerialPortHandy.PortName = "COM" & Val(InClassInitEntry.ReadText("ComPort_HandySMS", "")).ToString.Trim
            TxComPort.Text = SerialPortHandy.PortName
            SerialPortHandy.BaudRate = 9600
            SerialPortHandy.Parity = Parity.None
            SerialPortHandy.DataBits = 8
            SerialPortHandy.StopBits = StopBits.One
            SerialPortHandy.Handshake = Handshake.RequestToSend
            SerialPortHandy.DiscardNull = False
            ' An open failure is only shown on the LEDs and is not raised; the IsOpen check below
            ' then marks the port field red.
            Try
                SerialPortHandy.Open()
            Catch
                LedErr.LEDValue = True
            End Try

            If SerialPortHandy.IsOpen Then
                LedOnline.LEDValue = True
            Else
                LedErr.LEDValue = True
                TxComPort.BackColor = Color.Red
            End If
        Catch ex As Exception
            MyError.RaiseError("OpenComPort", Err.Number, ex.ToString, ex.Source)

        End Try
    End Sub

    ''' <summary>
    ''' Returns one PDU string per message part. Texts over 160 characters use the concatenated
    ''' encoder and can return several parts. The UseConcatenation flag only selects whether a
    ''' status report is requested.
    ''' </summary>
    Private Function Sender(ByVal PIN As String, ByVal TO_Address As String, ByVal ValidPeriod As PDU.Encoder.SMS.ENUM_TP_VALID_PERIOD, ByVal UseConcatenation As Boolean, ByVal Messagetext As String) As String()
        Try
            Dim SMS As Object = New PDU.Encoder.SMS
            Dim IsConcat As Integer

            ' The message length alone chooses between the single and concatenated encoder; SMS is
            ' an Object, so the later calls are late-bound.
            If Messagetext.Length > 160 Then
                SMS = New PDU.Encoder.ConcatenatedShortMessage
                IsConcat = 1
            End If

            With SMS
                .UDH = PIN
                If UseConcatenation Then
                    .SMSCInfo = PDU.Encoder.SMS.ENUM_TP_SRI.Request_SMS_Report
                Else
                    .SMSCInfo = PDU.Encoder.SMS.ENUM_TP_SRI.No_SMS_Report
                End If
                .Address = TO_Address
                .Coding = PDU.Encoder.SMS.ENUM_TP_DCS.DefaultAlphabet
                .Validity = ValidPeriod
                .Message = Messagetext
            End With

            'Hier wird die PDU erstellt, aber noch so, dass es lesbar ist. Alle Trennzeichen sind noch vorhanden
            'Lange Nachrichten werden automatisch gesplittedt

            If IsConcat = 0 Then
                ' A single message is wrapped in a one-element array, so callers can always loop
                ' over the result.
                Sender = New String() {CStr(SMS.GetPDU)}
            Else
                Sender = CType(SMS.GetAllSMS, String())
            End If

        Catch ex As Exception
            MyError.RaiseError("Sender", Err.Number, ex.ToString, ex.Source)

        End Try
    End Function

    ''' <summary>
    ''' Queues four lines: three setup commands, then the send command with the octet length and a
    ''' CR.
    ''' </summary>
    Private Sub Send(ByVal Eingabe As String, ByVal Laenge As Integer)
        Try
            SendBuffer.Add(AT_M) ' Set text mode
            SendBuffer.Add(SCOC_C) ' Set Character Set
            SendBuffer.Add(CMGF_M) ' SetMessage format to PDU
            SendBuffer.Add(CMES_M & Laenge & vbCr) 'Start Message
            ' Chr(26) (Ctrl+Z) ends the PDU input for the send command.
            Dim DataLine As String = Eingabe & Chr(26)
            SendBuffer.Add(DataLine)
            SerOutTimer.Start()
        Catch ex As Exception
            MyError.RaiseError("Send", Err.Number, ex.ToString, ex.Source)

        End Try

    End Sub

    ''' <summary>
    ''' Sends a test message to the configured server number; its text is built from two entries
    ''' under the base root.
    ''' </summary>
    Private Sub LBHomeServerTxTest_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles BtTest.LinkClicked
        Dim ModulAccess As New HouseBaseAccess(GlobalParameters.HousBaseRoot)
        SendePDU(InClassInitEntry.ReadText("RuntimeDaten\ServerPhoneNr", ""), "TuerSMS - " & ModulAccess.ReadText("Data.TORCH", "") & "/" & ModulAccess.ReadText("Data.ErrorServerCom.LocalHost", ""))
    End Sub

    ''' <summary>
    ''' The timer stops itself and restarts only while entries remain, so it goes idle once the
    ''' buffer is empty until a producer starts it again.
    ''' </summary>
    Private Sub SerOutTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles SerOutTimer.Elapsed
        Try
            SerOutTimer.Stop()
            If SendBuffer.Count > 0 Then
                If SerialPortHandy.IsOpen Then
                    LedOnline.LEDValue = True
                    ' After a write, the reply is polled every 200 ms instead of the 10-second
                    ' idle rate.
                    SerInTimer.Interval = 200
                    If SendBuffer(0) IsNot Nothing Then
                        SerialPortHandy.DtrEnable = True

                        SerialPortHandy.Write(CStr(SendBuffer(0)))
                        TxComLog.Text = TxComLog.Text & "Sende > " & SendBuffer(0)
                    End If
                    ' The head entry is removed even if it was Nothing, so a null entry cannot
                    ' block the queue.
                    SendBuffer.RemoveAt(0)
                Else
                    ' With the port closed nothing is removed, and the timer restarts, so queued
                    ' entries wait for the port.
                    LedOnline.LEDValue = False
                End If
                SerOutTimer.Start()
            End If

        Catch ex As Exception
            MyError.RaiseError("SerOutTimer_Elapsed", Err.Number, ex.ToString, ex.Source)

        End Try

    End Sub


    Private Sub SerInTimer_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles SerInTimer.Elapsed
        ' Static, so a partial line read on one tick is kept and completed on the next.
        Static st As String
        ' True between a "HANDY:" line and the next full line, which is then decoded as a PDU.
        Static Receive As Boolean
        Try
            SerInTimer.Stop()
            If SerialPortHandy.IsOpen Then
                If SerialPortHandy.BytesToRead > 0 Then
                    st &= SerialPortHandy.ReadExisting

                    While InStr(st, vbCrLf) > 0
                        Dim ReceiveText As String = Mid(st, 1, InStr(st, vbCrLf) - 1)
                        ' Drops the line and its CRLF; for example, "OK" & vbCrLf & "CS" leaves
                        ' "CS" for the next tick.
                        st = Mid(st, InStr(st, vbCrLf) + vbCrLf.Length)  'vbcrlf Länge weil 2 Zeichen
                        If Receive Then
                            TxComLog.Text = TxComLog.Text & " Daten: " & ReceiveText & vbCrLf

                            ' The text is trimmed and every ">" is removed before the type check.
                            ReceiveText = Replace(ReceiveText.Trim, ">", "")

                            If PDU.Decoder.SMSBase.GetSMSType(ReceiveText) = PDU.Decoder.SMSBase.SMSType.SMS_RECEIVED Then
                                'Auswerten der Nachricht
                                Dim MyMsgValue As New PDU.Decoder.SMS_RECEIVED(ReceiveText)
                                ' The message is passed on only when the delete checkbox is clear;
                                ' otherwise only the sender is shown.
                                If CBDelSMS.Checked = False Then
                                    MSGIn(MyMsgValue.SrcAddressValue, PDU.Decoder.SMSBase.Decode7Bit(MyMsgValue.TP_UD, MyMsgValue.TP_UDL))
                                Else
                                    TxLastIn.Text = "Nachricht von " & MyMsgValue.SrcAddressValue & "/Daten > " & TxLastIn.Text
                                End If
                            End If

                            ' The flag is cleared after one line whatever its type, so a line that
                            ' is not a PDU is dropped.
                            Receive = False
                        Else
                            TxComLog.Text = TxComLog.Text & " str: " & ReceiveText & vbCrLf
                            If Mid(ReceiveText.Trim, 1, 6).ToUpper = "HANDY:" Then
                                Dim User As String = Mid(ReceiveText.Trim, 7).Trim
                                ' Queues a CMGS line with the user name; it is sent on the next
                                ' SerOutTimer tick.
                                SendBuffer.Add("CMGS:""" & User & """" & vbCrLf)
                                Receive = True
                            End If
                            If Mid(ReceiveText.Trim, 1, 5).ToUpper = "CSQ: " Then
                                ' Reads the value between "CSQ: " and the comma, for example "CSQ:
                                ' 17,0" gives "17". With no comma, two characters are taken.
                                TxSignal.Text = "Signalstärke " & Mid(ReceiveText.Trim, 6, IIf(InStr(ReceiveText.Trim, ",") - 6 > 0, InStr(ReceiveText.Trim, ",") - 6, 2))
                                ' A value of 99 is shown as "Kein Signal".
                                If TxSignal.Text = "Signalstärke 99" Then TxSignal.Text = "Kein Signal"
                            End If
                        End If
                    End While
                    ' 200 ms after data arrived and 10 s when idle, so the port is polled closely
                    ' only while the phone is talking.
                    SerInTimer.Interval = 200
                Else
                    SerInTimer.Interval = 10000
                End If
            Else
                LedOnline.LEDValue = False
            End If
            SerInTimer.Start()
        Catch ex As Exception
            MyError.RaiseError("SerInTimer_Elapsed", Err.Number, ex.ToString, ex.Source)

        End Try
    End Sub

End Class
