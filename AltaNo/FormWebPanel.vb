Imports System.Net.Sockets
Imports System.Threading
Imports InterfacesAndClasses

Partial Public Class FormWebPanel

#Region " Declarations "

    Private m_CtrlPanelVisible As Boolean
    Dim LocalData As StartWindow.c_PanelData
    Private ListOfUrls As New ArrayList
    Private CurrentURL As Integer
    Private SocketThread As Thread
    Dim CallID As String
    Dim StartTime As DateTime
    Dim LastNavigationTime As DateTime
    Dim AutoBootPending As Boolean = False
    Dim VioCred As Boolean
    Dim License_key As String
    Dim UA_port As String
    Dim UA_transport As String
    Dim UA_username As String
    Dim UA_password As String
    Dim Volume As Integer
    Shared HouseStore As HouseBaseAccess

    Dim MouseDownTime As DateTime
    Dim ErrorSeen As Boolean

#End Region

#Region " Class-Level Methods, Properties and Events "

    Public Sub New(ByVal Entry As StartWindow.c_PanelData)
        MyBase.New()

        InitializeComponent()

        LocalData = Entry

    End Sub

    Public Sub [Start]()
        HouseStore = New HouseBaseAccess(System.IO.Path.GetDirectoryName(Application.ExecutablePath))
        HouseStore.WriteEventLog("Init")

        If HouseStore.ExistsText("debug") Then
            HouseStore.WriteEventLog("Debug-Id: " & HouseStore.ReadText("debug", String.Empty))
        End If

        If LocalData.GetProperty("Type".ToLower, "").Trim.ToLower = "htmlloop" Then
            HouseStore.WriteEventLog("Type: " & LocalData.GetProperty("HTMLLoop".ToLower, "").Trim & " Returning " & LocalData.GetProperty("Value".ToLower, "No") & " Values")
        Else
            HouseStore.WriteEventLog("No Values")
        End If

        StartTime = Now

        ArrangeControls()

        If LocalData.GetProperty("url1".ToLower, "").Trim <> "" Then
            ListOfUrls.Add(LocalData.GetProperty("url1".ToLower, ""))
        ElseIf LocalData.GetProperty("url".ToLower, "").Trim <> "" Then
            ListOfUrls.Add(LocalData.GetProperty("url".ToLower, ""))
        End If
        If LocalData.GetProperty("url2".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url2".ToLower, ""))
        If LocalData.GetProperty("url3".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url3".ToLower, ""))
        If LocalData.GetProperty("url4".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url4".ToLower, ""))
        If LocalData.GetProperty("url5".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url5".ToLower, ""))
        If LocalData.GetProperty("url6".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url6".ToLower, ""))
        If LocalData.GetProperty("url7".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url7".ToLower, ""))
        If LocalData.GetProperty("url8".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url8".ToLower, ""))
        If LocalData.GetProperty("url9".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url9".ToLower, ""))
        If LocalData.GetProperty("url10".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url10".ToLower, ""))
        If LocalData.GetProperty("url11".ToLower, "").Trim <> "" Then ListOfUrls.Add(LocalData.GetProperty("url11".ToLower, ""))
        WebBrowser.Url = New Uri(CStr(ListOfUrls.Item(0)))
        CurrentURL = 0
        BtURL.Text = CStr(CurrentURL)

        HouseStore.WriteEventLog("URL: " & New Uri(CStr(ListOfUrls.Item(0))).ToString)

        WebBrowser.ScrollBarsEnabled = (LocalData.GetProperty("ScrollBars".ToLower, "").Trim.ToLower = "true")

        Volume = Val(LocalData.GetProperty("Volume".ToLower, ""))

        If TopMost Then
            BtTop.BackColor = Color.FromArgb(255, 88, 88, 88)
        Else
            BtTop.BackColor = Color.DimGray
        End If

        License_key = LocalData.GetProperty("license_key".ToLower, "").Trim
        UA_port = LocalData.GetProperty("UA_port".ToLower, "").Trim
        UA_username = LocalData.GetProperty("UA_username".ToLower, "").Trim
        UA_password = LocalData.GetProperty("UA_password".ToLower, "").Trim


        If License_key <> "" Then
            Try
                VioCred = True
                VAXSIPUserAgentOCX.SetLicenceKey("YOUR_VAXSIP_LICENCE_KEY")
                Dim MyIP = VAXSIPUserAgentOCX.GetMyIP
                Dim UA_address = UA_port & "@203.0.113.10:5069;transport=" & UA_port & ";Account=" & License_key & ";rport"
                Dim x = VAXSIPUserAgentOCX.Initialize(False, MyIP, 5069, UA_address, "", License_key, UA_username, UA_password, True, 1)
                VAXSIPUserAgentOCX.EnableKeepAlive(10)
                VAXSIPUserAgentOCX.SetDTMFVolume(0)
                x = VAXSIPUserAgentOCX.OpenLine(0, False, MyIP, 1995)
                RegisterVOIP()
            Catch ex As Exception
                ErrorHandle(ex)
            End Try
        End If

        PeriodicTimer.Interval = 1000
        PeriodicTimer.Start()

        AutoBootTimer.Interval = 600000
        AutoBootTimer.Start()

        SocketThread = New Thread(AddressOf SocketThreadSub)
        SocketThread.Start()
    End Sub

    Private Sub ErrorHandle(ByVal ex As Exception)
        LEDError.Visible = True
        LEDError.Tag = ex.ToString
    End Sub

    Private Sub ArrangeControls()
        Try
            If Me.Height > 580 Then
                BtExpand.Height = 32
            Else
                BtExpand.Height = 16
            End If


            BtExpand.Visible = Not m_CtrlPanelVisible

            CtrlPanel.Top = Me.Height - CtrlPanel.Height
            CtrlPanel.Left = CInt((Me.Width - CtrlPanel.Width) / 2)

            BtExpand.Top = Me.Height - BtExpand.Height - 2
            BtExpand.Left = CInt((Me.Width - BtExpand.Width) / 2)

            BtBoot2.Left = CInt((Me.Width - BtBoot2.Width) / 2)
            BtBoot2.Top = CInt((Me.Height - BtBoot2.Height) / 2)

            BtClose.Top = 5
            BtClose.Left = Me.Width - BtClose.Width - 25

            BtTelephone.Top = 5
            BtTelephone.Left = Me.Width - BtTelephone.Width - 25

            LEDError.Top = 0
            LEDError.Left = CInt((Me.Width - LEDError.Width) / 2)

            DialPanel.Top = 5
            DialPanel.Left = Me.Width - DialPanel.Width - BtTelephone.Width - 35


        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub RefreshTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        Try
            RefreshTimer.Stop()

            WebBrowser.Refresh()
        Catch ex As Exception
            ErrorHandle(ex)

        End Try

    End Sub


    Private Sub WebBrowser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser.Navigating
        Try
            Dim Navigatingto As String = e.Url.OriginalString
            If Navigatingto.ToLower.StartsWith("tel:") Or Navigatingto.ToLower.StartsWith("sip:") Then
                Dim SIPNr As String = Mid(Navigatingto, 5)
                MakeCallOut(SIPNr)
                phoneLEDStarted()
                e.Cancel = True
            End If

            LastNavigationTime = Now

        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub WebBrowser_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles WebBrowser.PreviewKeyDown
        Try
            If e.Alt And e.Control And e.KeyCode = Keys.End Then
                Call System.Diagnostics.Process.Start("msiexec.exe", "")
                End
            End If
            KeyWatcher(e.KeyCode, True)
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtRefresh.Click
        Try
            WebBrowser.Refresh()
            WebBrowser.Url = New Uri(CStr(ListOfUrls.Item(CurrentURL)))
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtInfo.Click
        Dim Prop As DictionaryEntry
        If Not InfoBox.Visible Then
            InfoBox.Width = 320
            InfoBox.Height = 400
            InfoBox.Top = CInt(Me.Top + (Me.Height / 2 - 200))
            InfoBox.Left = CInt(Me.Left + (Me.Width / 2 - 160))
            InfoBox.Text = ""
            InfoBox.Text &= "Application: " & LocalData.Name & vbCrLf
            InfoBox.Text &= "Version: " & vbCrLf
            InfoBox.Text &= "Uptime: " & Now.Subtract(StartTime).TotalHours.ToString("0.0") & " h" & vbCrLf
            InfoBox.Text &= "Config:" & vbCrLf
            For Each Prop In LocalData.Properties
                InfoBox.Text &= Prop.Key & " " & "=" & Prop.Value & vbCrLf
            Next
            InfoBox.Visible = True
            InfoTimer.Interval = 5000
            InfoTimer.Start()
        Else
            InfoBox.Visible = False
        End If
    End Sub


    Private Sub BtStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtStop.Click
        Try
            HouseStore.WriteEventLog("Shutdown")
            HouseStore.WriteEventLog("Restart")

            WebBrowser.Stop()
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub


    Private Sub BtStop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtStop.MouseDown
        Try
            MouseDownTime = Now
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtStop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtStop.MouseUp
        Try
            If Now.Subtract(MouseDownTime).TotalSeconds > 3 Then
                Call System.Diagnostics.Process.Start("msiexec.exe", "")
                End
            End If
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtTop.MouseDown
        Try
            MouseDownTime = Now
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub


    Private Sub BtTop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtTop.MouseUp
        Try
            If Me.TopMost Then
                If Now.Subtract(MouseDownTime).TotalSeconds > 1 Then Me.TopMost = False
            Else
                Me.TopMost = True
            End If
            If Me.TopMost Then
                BtTop.BackColor = Color.FromArgb(255, 88, 88, 88)
            Else
                BtTop.BackColor = Color.DimGray
            End If
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtKeyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtKeyboard.Click
        Try
            Process.Start(AppDomain.CurrentDomain.BaseDirectory + "SampleTool.exe", "")
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub
    Private Sub BtReduce_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtReduce.Click
        Try
            m_CtrlPanelVisible = False
            CtrlPanel.Visible = False
            ArrangeControls()
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtExpand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtExpand.Click
        Try
            m_CtrlPanelVisible = True
            CtrlPanel.Visible = True
            ArrangeControls()

        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtBoot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtBoot.Click
        Try

            If Not AutoBootPending Then
                BtBoot2.Visible = True
                BootTimer.Interval = 3000
                BootTimer.Start()
            Else
                AutoBootPending = False
                BtBoot.BackColor = Color.DimGray
                StartTime = Now
            End If

        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtBoot2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtBoot2.Click
        Try
            BtBoot2.Visible = False

            HouseStore.WriteEventLog("Init Volume")
            HouseStore.WriteEventLog("Init Volume: Set volume max")
            Shell("muteall.exe  max *", AppWinStyle.Hide)
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BootTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BootTimer.Tick
        Try
            BootTimer.Stop()
            BtBoot2.Visible = False
        Catch ex As Exception
            ErrorHandle(ex)
        End Try

    End Sub

    Private Sub BtURL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtURL.Click
        Try
            If CurrentURL < ListOfUrls.Count - 1 Then
                CurrentURL += 1
            Else
                CurrentURL = 0
            End If

            WebBrowser.Url = New Uri(CStr(ListOfUrls.Item(CurrentURL)))
            BtURL.Text = CStr(CurrentURL)
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub PeriodicTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PeriodicTimer.Tick
        Try
            BtClose.Visible = Not ((WebBrowser.Url.Host = New Uri(CStr(ListOfUrls.Item(CurrentURL))).Host) And (WebBrowser.Url.Port = New Uri(CStr(ListOfUrls.Item(CurrentURL))).Port))
            If ErrorSeen Then
                LEDError.Visible = False
                ErrorSeen = False
            End If
            If LEDError.Visible Then ErrorSeen = True

            If Volume > 0 And Volume <> 100 Then SetZoom(WebBrowser, Volume)

        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub BtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtClose.Click
        Try
            BtRefresh_Click(sender, Nothing)
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub KeyWatcher(ByVal Key As Integer, ByVal Press As Boolean)
        Try
            If Press Then
                Label1.Text = CStr(Key)
            Else
                Label1.Text = ""
            End If
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        KeyWatcher(e.KeyCode, True)
    End Sub

    Private Sub Form1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        KeyWatcher(e.KeyCode, True)
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        KeyWatcher(e.KeyCode, False)
    End Sub

#End Region

    Private Sub VAXSIPUserAgentOCX_OnConnecting(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent) Handles VAXSIPUserAgentOCX.OnConnecting


    End Sub
    Private Sub VAXSIPUserAgentOCX_OnDisconnectCall(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent) Handles VAXSIPUserAgentOCX.OnDisconnectCall
        Try
            BtTelephone.Visible = False
        Catch ex As Exception
            ErrorHandle(ex)
        End Try

    End Sub
    Private Sub VAXSIPUserAgentOCX_OnFailToConnect(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent) Handles VAXSIPUserAgentOCX.OnFailToConnect

        BtTelephone.Visible = False

    End Sub

    Private Sub VAXSIPUserAgentOCX_OnServerFailureResponse(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEvent) Handles VAXSIPUserAgentOCX.OnServerFailureResponse

        BtTelephone.Visible = False

    End Sub


    Private Sub VAXSIPUserAgentOCX_OnRequestFailureResponse(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent) Handles VAXSIPUserAgentOCX.OnRequestFailureResponse

        BtTelephone.Visible = False

    End Sub

    Private Sub VAXSIPUserAgentOCX_OnSuccessToConnect(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent) Handles VAXSIPUserAgentOCX.OnSuccessToConnect

        BtTelephone.ImageIndex = 1
        BtTelephone.Visible = True

    End Sub

    Private Sub VAXSIPUserAgentOCX_OnIncomingCall(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEvent) Handles VAXSIPUserAgentOCX.OnIncomingCall
        Try
            CallID = e.callId
            BtTelephone.ImageIndex = 2
            BtTelephone.Visible = True

        Catch ex As Exception
            ErrorHandle(ex)
        End Try

    End Sub

    Sub RegisterVOIP()
        Try
            Dim xy As Object = VAXSIPUserAgentOCX.RegisterToProxy(3600)
        Catch ex As Exception
            ErrorHandle(ex)
        End Try

    End Sub

    Sub MakeCallOut(ByVal Number As String)
        Try
            RingTimer.Stop()
            Dim result As Boolean
            Dim full_uri As String
            If InStr(Number, "sip:", CompareMethod.Binary) > 0 Then
                full_uri = Number
            Else
                full_uri = "sip:" & Number.Trim & "@" & License_key
            End If
            result = VAXSIPUserAgentOCX.Connect(0, full_uri, 0, 0)
            If result Then
                BtTelephone.ImageIndex = 3
                BtTelephone.Visible = True
            End If
        Catch ex As Exception
            ErrorHandle(ex)
        End Try


    End Sub


    Sub AcceptCall(ByVal CallID As String)
        Try
            RingTimer.Stop()
            Dim res = VAXSIPUserAgentOCX.AcceptCall(0, CallID, 0, 0)
            phoneLEDStarted()
            If res = False Then

            End If
        Catch ex As Exception
            ErrorHandle(ex)

        End Try
    End Sub

    Private Sub phoneLEDStarted()
        Try
            VAXSIPUserAgentOCX.MuteSpk(False)
            VAXSIPUserAgentOCX.EnableEchoNoiseCancellation()
            VAXSIPUserAgentOCX.DisableAGC()
        Catch ex As Exception
            ErrorHandle(ex)

        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            If Button1.BackColor = Color.Green Then
                VAXSIPUserAgentOCX.Disconnect(0)
                Button1.BackColor = Color.LightGray

            Else
                MakeCallOut(InputBox("SipId in der Form sip:xxxxxxx", ""))
                phoneLEDStarted()
                Button1.BackColor = Color.Green
            End If
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub


    Private Sub SocketThreadSub()
        Dim command() As String
        Dim buf() As Byte
        Dim i As Integer
        Dim cmd As String
        Dim listener As New TcpListener(9920)
        listener.Start()
        Try
            Do
                Try
                    Dim client As TcpClient = listener.AcceptTcpClient()
                    Dim ClientStream As NetworkStream = client.GetStream()
                    ' tell the new client "welcome"

                    ClientStream.WriteByte(13)
                    ClientStream.WriteByte(10)
                    buf = System.Text.Encoding.ASCII.GetBytes("ALTEMEX v3.5")
                    ClientStream.Write(buf, 0, buf.Length)
                    ClientStream.WriteByte(13)
                    ClientStream.WriteByte(10)
                    ClientStream.WriteByte(62)
                    cmd = ""
                    i = 0
                    Do While i >= 0
                        Try
                            If client.ReceiveBufferSize > 0 Then
                                i = ClientStream.ReadByte
                                If i >= 32 And i < 128 Then
                                    cmd = cmd & Chr(i)      ' echo input char
                                    ClientStream.WriteByte(CByte(i))
                                End If
                                If i = 13 Then
                                    ' return typed - send ctrl-cr-lf
                                    ClientStream.WriteByte(13)
                                    ClientStream.WriteByte(10)
                                    command = Split(cmd.Trim, ";")
                                    ReDim Preserve command(11)

                                    Select Case command(0).ToUpper

                                        Case "quit".ToUpper
                                            Try
                                                buf = System.Text.Encoding.ASCII.GetBytes("quit command received ... closing connection")
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                                Threading.Thread.Sleep(1000)
                                                i = -1
                                            Catch ex As Exception
                                                'do nothing
                                            End Try

                                        Case "AutoInit".ToUpper
                                            Try
                                                buf = System.Text.Encoding.ASCII.GetBytes("Init")
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                                Threading.Thread.Sleep(1000)
                                                End
                                            Catch ex As Exception
                                                buf = System.Text.Encoding.ASCII.GetBytes(ex.ToString)
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                            End Try


                                        Case "SetURL".ToUpper
                                            Try
                                                buf = System.Text.Encoding.ASCII.GetBytes("SetURL command received ... set the url")
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                                Dim NewUrl As New Uri((command(1) & ";" & command(2) & ";" & command(3) & ";" & command(4) & ";" & command(5) & ";" & command(6) & ";" & command(7) & ";" & command(8) & ";" & command(9)).Trim)
                                                Me.Invoke(Sub() Me.WebBrowser.Url = NewUrl)
                                            Catch ex As Exception
                                                buf = System.Text.Encoding.ASCII.GetBytes(ex.ToString)
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                            Finally
                                                ClientStream.WriteByte(62)
                                            End Try

                                        Case "Volmax".ToUpper
                                            Try
                                                buf = System.Text.Encoding.ASCII.GetBytes("Setting Volume to Max")
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                                Shell("MuteAll.exe max *", AppWinStyle.Hide)
                                            Catch ex As Exception
                                                buf = System.Text.Encoding.ASCII.GetBytes(ex.ToString)
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                            End Try

                                        Case "Volmax100".ToUpper
                                            Try
                                                buf = System.Text.Encoding.ASCII.GetBytes("Setting Volume to Max")
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                                Shell("MuteAll.exe max 100", AppWinStyle.Hide)
                                            Catch ex As Exception
                                                buf = System.Text.Encoding.ASCII.GetBytes(ex.ToString)
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                            End Try

                                        Case Else
                                            Try
                                                buf = System.Text.Encoding.ASCII.GetBytes("unknown command, try again")
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                                ClientStream.WriteByte(62)
                                            Catch ex As Exception
                                                buf = System.Text.Encoding.ASCII.GetBytes(ex.ToString)
                                                ClientStream.Write(buf, 0, buf.Length)
                                                ClientStream.WriteByte(13)
                                                ClientStream.WriteByte(10)
                                            End Try

                                    End Select

                                    cmd = ""
                                End If
                            Else
                                Threading.Thread.Sleep(100)
                            End If
                        Catch ex As Exception
                            buf = System.Text.Encoding.ASCII.GetBytes(ex.ToString)
                            ClientStream.Write(buf, 0, buf.Length)
                            ClientStream.WriteByte(13)
                            ClientStream.WriteByte(10)
                        End Try
                    Loop
                    client.Close()
                Catch ex As Exception
                    'a client terminated connectin with crtl-c - do nothing
                End Try
            Loop
        Catch ex As Exception
            'may bring message to notify that socket infrastructure is not working anymore
        End Try

    End Sub

    Private Sub BtTelephone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtTelephone.Click
        Try
            Select Case BtTelephone.ImageIndex
                Case 1
                    VAXSIPUserAgentOCX.Disconnect(0)
                    BtTelephone.Visible = False
                Case 2
                    AcceptCall(CallID)
                    BtTelephone.ImageIndex = 1
                Case 3
                    VAXSIPUserAgentOCX.Disconnect(0)
                    BtTelephone.Visible = False
            End Select
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub VAXSIPUserAgentOCX_OnIncomingCallRingingStart(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent) Handles VAXSIPUserAgentOCX.OnIncomingCallRingingStart
        Try
            RingTimer.Interval = 100
            RingTimer.Start()
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub VAXSIPUserAgentOCX_OnIncomingCallRingingStop(ByVal sender As System.Object, ByVal e As AxMiriTra._DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent) Handles VAXSIPUserAgentOCX.OnIncomingCallRingingStop
        Try
            RingTimer.Stop()
            BtTelephone.Visible = False
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub RingTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RingTimer.Tick
        Try
            RingTimer.Interval = 3000
            My.Computer.Audio.Play(AppDomain.CurrentDomain.BaseDirectory & "ring.wav")
        Catch ex As Exception
            ErrorHandle(ex)
        End Try
    End Sub

    Private Sub LEDError_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LEDError.Click
        MsgBox(LEDError.Tag)
    End Sub

    Private Sub Dial1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial1.Click
        DialDispl.Text &= "1"
    End Sub
    Private Sub Dial2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial2.Click
        DialDispl.Text &= "2"
    End Sub

    Private Sub Dial3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial3.Click
        DialDispl.Text &= "3"
    End Sub

    Private Sub Dial4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial4.Click
        DialDispl.Text &= "4"
    End Sub

    Private Sub Dial5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial5.Click
        DialDispl.Text &= "5"
    End Sub

    Private Sub Dial6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial6.Click
        DialDispl.Text &= "6"
    End Sub

    Private Sub Dial7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial7.Click
        DialDispl.Text &= "7"
    End Sub

    Private Sub Dial8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial8.Click
        DialDispl.Text &= "8"
    End Sub

    Private Sub Dial9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial9.Click
        DialDispl.Text &= "9"
    End Sub

    Private Sub Dial0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial0.Click
        DialDispl.Text &= "0"
    End Sub

    Private Sub DialC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DialC.Click
        DialDispl.Text = ""
        VAXSIPUserAgentOCX.Disconnect(0)
        DialPanel.Visible = False
    End Sub

    Private Sub DialOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DialOK.Click
        MakeCallOut(DialDispl.Text)
        DialPanel.Visible = False
    End Sub

    Private Sub DialPanel_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DialPanel.VisibleChanged
        If Not DialPanel.Visible Then
            DialDispl.Text = ""
        End If
    End Sub

    Private Sub BtCall_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtCall.Click
        DialPanel.Visible = Not DialPanel.Visible
    End Sub

    Private Sub SetZoom(ByVal browser As WebBrowser, ByVal Volume As Integer)
        If Volume > 10 And Volume < 1000 Then
            Try
                Dim wb As Object = browser.ActiveXInstance
                wb.ExecWB(BrowserCommands.OLECMDID.OLECMDID_OPTICAL_ZOOM, BrowserCommands.OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER, Volume, IntPtr.Zero)
            Catch ex As Exception
                ErrorHandle(ex)
            End Try
        End If
    End Sub

    Private Sub InfoBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InfoBox.Click
        InfoBox.Visible = False
    End Sub

    Private Sub AutoBootTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles AutoBootTimer.Tick
        If Now.Subtract(StartTime).TotalHours > 20 Then
            If LocalData.GetProperty("timed_phoneCall".ToLower, "").Trim.ToLower = "enabled" Then
                If InStr(LocalData.GetProperty("phoneCallDays".ToLower, "").Trim, CStr(Now.DayOfWeek), CompareMethod.Binary) > 0 Then
                    If Val(LocalData.GetProperty("phoneCallHour".ToLower, "11")) = Now.Hour Then
                        HouseStore.WriteEventLog("Shutdown VOIP-Module")
                        AutoBootPending = True
                        StartTime = Now
                        BtBoot.BackColor = Color.Maroon
                    End If
                End If
            End If
        Else
            If AutoBootPending And Now.Subtract(LastNavigationTime).TotalMinutes <= 5 Then
                HouseStore.WriteEventLog("Shutdown VOIP-Module max. delay: " & Now.Subtract(LastNavigationTime).TotalMinutes & " Min.")
            End If
            If AutoBootPending And Now.Subtract(LastNavigationTime).TotalMinutes > 5 Then
                HouseStore.WriteEventLog("Shutdown VOIP-Module")
                HouseStore.WriteEventLog("Shutdown")
                Shell("SampleTool.exe shutdown", AppWinStyle.Hide)
            End If
        End If
    End Sub

    Private Sub WebBrowser_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser.DocumentCompleted

    End Sub

    Private Sub InfoTimer_Tick(sender As System.Object, e As System.EventArgs) Handles InfoTimer.Tick
        InfoTimer.Stop()
        InfoBox.Visible = False
    End Sub

    Private Class BrowserCommands

        Public Enum OLECMDID
            OLECMDID_OPTICAL_ZOOM = 63
        End Enum

        Public Enum OLECMDEXECOPT
            OLECMDEXECOPT_DONTPROMPTUSER = 2
        End Enum

    End Class

End Class
