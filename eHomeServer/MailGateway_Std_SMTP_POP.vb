' Sends mail queued as text entries in an outbox store and polls a POP3 server, reporting progress
' in a log text box and on LEDs. Start must run first, because it opens the settings, outbox and
' inbox stores that every other routine reads. SenderTimer_Elapsed and the test button fill the
' shared Adress, Subject, Message and ATTFile fields and then call SendMail. SendMail builds a
' MailMessage from those fields, sends it asynchronously, and SmtpClient_OnCompleted logs the
' result. Check runs a fixed POP3 dialogue through WriteAndRead.
Imports System.IO
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.Text

Public Class MailGateway_Std_SMTP_POP
    Private Shared DebugOutput As New InterfacesAndClasses.ErrorPointer("Standard Mail Gateway", "MailGateway_Std_SMTP_POP.vb")
    Public Class MessageParameter
        Public Address As String
        Public Message As String
        Public InTime As Date
    End Class

    ''' <summary>
    ''' Settings, outbox and inbox stores are all opened in Start and stay Nothing until then.
    ''' </summary>
    Private Hausbase_Settings, Hausbase_Out, hausbase_In As InterfacesAndClasses.HouseBaseAccess

    ''' <summary>
    ''' These fields are SendMail's only input, so callers set all four right before calling it;
    ''' ATTFile = Nothing means no attachments.
    ''' </summary>
    Private Adress, Subject, Message, ATTFile As String

    ''' <summary>
    ''' Sends a test mail by hand, and the Static variable offers the last address again as the
    ''' default. An empty address cancels. An empty file name from the dialog sends a plain test
    ''' mail without attachment.
    ''' </summary>
    Private Sub SimOutButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimOutButton.Click
        Static LastAddress As String
        Dim FileName As String
        LastAddress = InputBox("Mail address:", "SimOut", LastAddress)
        If LastAddress <> "" Then
            AttachmentDialog.ShowDialog()
            FileName = AttachmentDialog.FileName
            If FileName <> "" Then
                Adress = LastAddress
                Subject = "Test with file"
                Message = "Test with file"
                ATTFile = FileName
                SendMail()
            Else
                Adress = LastAddress
                Subject = "Test mail"
                Message = "Test mail"
                ATTFile = Nothing
                SendMail()
            End If
        End If
    End Sub

    Public Sub Start()
        DebugOutput.Start()
        Try

            Hausbase_Settings = New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot & "\eHomeServer_Control\GSM_Settings")
            Hausbase_Out = New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot & "\Mail_Out")
            hausbase_In = New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot & "\Mail_In")

            ' The setting is in minutes. For example "5" gives 5 * 60000 = 300000 ms, while "0.2"
            ' gives 12000 and is raised to 20000 below. Val yields 0 for non-numeric text, which
            ' also ends at 20000.
            ReceiveTimer.Interval = Val(Hausbase_Settings.ReadText("Mail_Polling_Interval_min", "5")) * 60000
            If ReceiveTimer.Interval < 20000 Then
                'Work with a minimum value (the mail server might limit the connections made from the same machine in a certain period).
                ReceiveTimer.Interval = 20000
            End If
            ReceiveTimer.Start()

        Catch ex As Exception
            DebugOutput.RaiseError("Start: Link to Hausbase failed", Err.Number, ex.ToString, ex.Source & " Link to Hausbase (" & If(Hausbase_Settings Is Nothing, "", Hausbase_Settings.EntryName) & ") within " & If(Hausbase_Settings Is Nothing, "", Hausbase_Settings.EntryName))
        End Try

    End Sub

    Private Sub SendMail()

        Dim objMsg As MailMessage = New MailMessage
        Dim s As String
        Dim mySmtpClient As Net.Mail.SmtpClient
        'Set email properties
        Try
            LogTextBox.Text = ""
            objMsg.To.Add(New MailAddress(Adress))

            ' The sender address comes from the "user" setting.
            objMsg.From = New MailAddress(Hausbase_Settings.ReadText("user", ""), Hausbase_Settings.ReadText("user", Hausbase_Settings.ReadText("user", "")))
            objMsg.Subject = Subject
            objMsg.Body = Message
            LogTextBox.Text = LogTextBox.Text & " Send to:" & objMsg.To.ToString
            LogTextBox.Text = LogTextBox.Text & " From:" & objMsg.From.ToString & vbCrLf
            LogTextBox.Text = LogTextBox.Text & " Subject:" & objMsg.Subject & vbCrLf
            LogTextBox.Text = LogTextBox.Text & " Body:" & objMsg.Body & vbCrLf

            'Add the attachments
            If Not ATTFile Is Nothing Then
                ' $CE is replaced before $DO, so a literal "$CE" can be written as "$DOCE". That
                ' text survives the first replacement and becomes "$CE" in the second.
                ATTFile = Replace(ATTFile, "$CE", "¤")
                ATTFile = Replace(ATTFile, "$DO", "$") 'allow input of $ through "$DO" because "$" is reserved for the Com-Stream.

                For Each s In Split(ATTFile, "ß")
                    Dim s1() As String
                    s1 = Split(s, "¤")
                    ' Extends the array to indices 0..2, so s1(1) exists even for an entry with no
                    ' name part; the empty slot then compares equal to "".
                    ReDim Preserve s1(2)
                    ' Paths that do not exist are silently skipped.
                    If System.IO.File.Exists(s1(0)) Then
                        Dim Data As New System.Net.Mail.Attachment(s1(0))
                        If s1(1) <> "" Then
                            ' The display name keeps the file's own extension. For example
                            ' "C:\r.pdf¤Invoice" is attached as "Invoice.pdf".
                            Data.Name = s1(1) & System.IO.Path.GetExtension(s1(0))
                        End If
                        objMsg.Attachments.Add(Data)
                        LogTextBox.Text = LogTextBox.Text & " Attachment:" & Data.ToString & vbCrLf
                    End If
                Next s
            End If

            'Configure smtp client
            mySmtpClient = New System.Net.Mail.SmtpClient()
            ' The completion handler gets the MailMessage back through userState, which is passed
            ' to SendAsync below.
            AddHandler mySmtpClient.SendCompleted, AddressOf SmtpClient_OnCompleted
            mySmtpClient.Host = Hausbase_Settings.ReadText("SMTP_Server", "")
            ' CInt throws on a non-numeric port; the Catch below then logs the error to Error_log.
            mySmtpClient.Port = CInt(Hausbase_Settings.ReadText("Port", "25"))

            'if SMTP authentication is needed
            If Hausbase_Settings.ReadText("Password", "") <> "" Then
                mySmtpClient.Credentials = New System.Net.NetworkCredential(Hausbase_Settings.ReadText("username", ""), Hausbase_Settings.ReadText("Password", ""))
            End If

            ' Send asynchronously so as not to tie up UI thread.
            Dim userState As Object = objMsg
            mySmtpClient.SendAsync(objMsg, userState)
        Catch ex As Exception
            LogTextBox.Text = LogTextBox.Text & " Error: " & ex.ToString
            DebugOutput.RaiseError("SendMail failed", Err.Number, ex.ToString, ex.Source & " Within " & Hausbase_Settings.EntryName & ", Int.: SendMail at " & Hausbase_Settings.EntryName)
            Hausbase_Settings.WriteText("Error_log", Now.ToString & " SendMail error: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when SendAsync finishes. A non-null e.Error is logged as a failure; otherwise the whole
    ''' log text is written to Error_log as a success record.
    ''' </summary>
    Public Sub SmtpClient_OnCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        Dim mail As MailMessage = CType(e.UserState, MailMessage)
        If Not (e.Error Is Nothing) Then
            LogTextBox.Text = LogTextBox.Text & "Error: " & e.Error.ToString
            DebugOutput.RaiseError("SmtpClient_OnCompleted", Err.Number, e.Error.ToString, "Int.: SmtpClient_OnCompleted at " & Hausbase_Settings.EntryName & " (" & Hausbase_Settings.EntryName)
            Hausbase_Settings.WriteText("Error_log", Now.ToString & " SmtpClient_OnCompleted error: " & e.Error.ToString)
        Else
            LogTextBox.Text = LogTextBox.Text & "Message sent."
            Hausbase_Settings.WriteText("Error_log", Now.ToString & " SmtpClient_OnCompleted: " & LogTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' Connects with the "Host" and "Port" settings, logs in with user and password, then asks for
    ''' the mailbox status and fetches the first message's header and body. Each reply is appended
    ''' to the log.
    ''' </summary>
    Private Sub Check()

        Dim Host As String = Hausbase_Settings.ReadText("Host", "")
        Dim user As String = Hausbase_Settings.ReadText("user", "")
        Dim Password As String = Hausbase_Settings.ReadText("password", "")
        'Connect to pop3 server
        Dim TcpPort As TcpClient = New TcpClient(Host, CInt(Hausbase_Settings.ReadText("Port", "")))

        ReceiveLed.LEDValue = True
        Dim stream As NetworkStream = TcpPort.GetStream()
        Dim sr As StreamReader = New StreamReader(stream)

        'Greeting
        LogTextBox.Text = LogTextBox.Text & WriteAndRead("+OK ", stream) & vbCrLf
        LogTextBox.Text = LogTextBox.Text & WriteAndRead("user " & user, stream) & vbCrLf
        ' Hides the password in the logged echo of the command.
        LogTextBox.Text = LogTextBox.Text & Replace(WriteAndRead("pass " & Password, stream), "pass " & Password, "pass ****") & vbCrLf
        LogTextBox.Text = LogTextBox.Text & WriteAndRead("stat", stream) & vbCrLf
        LogTextBox.Text = LogTextBox.Text & WriteAndRead("top 1 1", stream) & vbCrLf
        LogTextBox.Text = LogTextBox.Text & WriteAndRead("retr 1", stream) & vbCrLf

        ' Caps the log at 4000 characters followed by "...".
        LogTextBox.Text = Mid(LogTextBox.Text, 1, 4000) & "..."

        stream.Close()
        stream = Nothing
        ReceiveLed.LEDValue = False
    End Sub

    ''' <summary>
    ''' Sends one CRLF-terminated ASCII command, waits 200 ms, then reads lines only while Peek
    ''' reports buffered data. A reply arriving after the pause ends up in the next call's result.
    ''' </summary>
    Private Function WriteAndRead(ByVal data As String, ByVal stream As NetworkStream) As String

        Dim outputString As New StringBuilder
        data = data & vbCrLf
        outputString.Append(" (Send): " & data)
        Dim [Byte] As Byte() = System.Text.Encoding.ASCII.GetBytes(data)
        stream.Write([Byte], 0, [Byte].Length)
        System.Threading.Thread.Sleep(200)
        Dim reader As StreamReader = New StreamReader(stream)
        Do While reader.Peek > 0
            outputString.Append(reader.ReadLine & vbCrLf)
        Loop
        Return outputString.ToString
    End Function

    Private Sub CheckNowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckNowButton.Click
        Check()
    End Sub

    Private Sub SenderTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles SenderTimer.Elapsed
        ' Stops the timer so scans cannot overlap; Finally restarts it even after an error.
        SenderTimer.Stop()
        Try
            Dim Sim As String()
            Dim s, s2, s3 As String

            ScanLed.LEDValue = True

            For Each s In System.IO.Directory.GetFiles(Hausbase_Out.HauseBasePath, "*.txt")
                ' Entries ending in "_ATT" hold attachment lists for a companion entry and are not
                ' sent on their own.
                If Not System.IO.Path.GetFileNameWithoutExtension(s).EndsWith("_ATT") Then
                    ' Entry text is "address µ body". ReDim Preserve guarantees that Sim(0) and
                    ' Sim(1) exist even if no separator was found.
                    Sim = Split(Hausbase_Out.ReadText(System.IO.Path.GetFileNameWithoutExtension(s), ""), "µ")
                    ReDim Preserve Sim(2)
                    If Sim(0) <> "" And Sim(1) <> "" Then

                        OkLed.LEDValue = True
                        s2 = Hausbase_Out.ReadText(System.IO.Path.GetFileNameWithoutExtension(s) & "_ATT", "")
                        Sim(1) = Replace(Sim(1), "µ", "-")
                        Sim(1) = Replace(Sim(1), "$CR$LF", "")
                        If InStr(Sim(1), vbCrLf) > 1 Then
                            s3 = Mid(Sim(1), 1, InStr(Sim(1), vbCrLf))
                        Else
                            s3 = Sim(1)
                        End If
                        s3 = Mid(s3, 1, 60)
                        s3 = Replace(s3, "$CR", "")
                        s3 = Replace(s3, "$LF", "")
                        Adress = Sim(0)
                        Subject = s3
                        Message = Sim(1)
                        ATTFile = s2
                        SendMail()
                    End If

                    ' The entry and every matching _ATT file are deleted whether or not it was
                    ' sent, so an entry with an empty address or body is discarded.
                    System.IO.File.Delete(s)

                    For Each s2 In System.IO.Directory.GetFiles(Hausbase_Out.HauseBasePath, System.IO.Path.GetFileNameWithoutExtension(s) & "_ATT*.txt")
                        System.IO.File.Delete(s2)
                    Next s2
                End If
                OkLed.LEDValue = False
            Next s

            ScanLed.LEDValue = False
        Catch ex As Exception
            DebugOutput.RaiseError("SenderTimer_Elapsed failed", Err.Number, ex.ToString, ex.Source & " Within " & Hausbase_Settings.EntryName & ", Int.: SenderTimer_Elapsed at " & Hausbase_Settings.EntryName)
        Finally
            SenderTimer.Start()
        End Try

    End Sub

    Private Sub ReceiveTimer_Tick(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles ReceiveTimer.Elapsed

    End Sub

    Private Sub BackgroundPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackgroundPanel.Load


    End Sub
End Class
