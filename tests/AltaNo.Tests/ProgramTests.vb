Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' AltaNo as README starts it (mono AltaNo.exe with MONO_IOMAP=all) from a folder of its own: the
''' start window reads PanelViewer.conf beside the exe and the panel list it names, opens each
''' enabled panel; its phone starts only for a panel with a licence key, which the sample has not.
''' </summary>
<Collection("X display")>
Public Class ProgramTests
    Implements IDisposable

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "AltaNo.Tests-" & Guid.NewGuid().ToString("N"))
    Private Program As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Folder, "log"))
        For Each Built In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            Dim Name = Path.GetFileName(Built)
            If Name = "AltaNo.exe" OrElse Name = "ring.wav" OrElse Name.EndsWith(".dll") Then File.Copy(Built, Path.Combine(Folder, Name))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Program IsNot Nothing Then
            If Not Program.HasExited Then Program.Kill()
            Program.WaitForExit()
            Program.Dispose()
        End If
        Directory.Delete(Folder, True)
    End Sub

    Private Shared Function FreePort() As Integer
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        FreePort = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
    End Function

    Private Sub StartProgram(ByVal PhonePort As Integer)
        Dim Info As New ProcessStartInfo("mono", "AltaNo.exe") With {.WorkingDirectory = Folder, .UseShellExecute = False}
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        ' The phone listens here instead of the port the code names (5069).
        Info.EnvironmentVariables("MiriTra_ListenPort") = CStr(PhonePort)
        Program = Process.Start(Info)
    End Sub

    Private Shared Sub WaitFor(ByVal Done As Func(Of Boolean))
        Dim Until = DateTime.Now.AddSeconds(30)
        While Not Done() AndAlso DateTime.Now < Until
            Thread.Sleep(100)
        End While
        Assert.True(Done())
    End Sub

    <Fact>
    Public Sub ItOpensEachEnabledPanelOfItsListAndWithoutALicenceKeyThePhoneStaysOff()
        Dim PhonePort = FreePort()
        File.WriteAllText(Path.Combine(Folder, "PanelViewer.conf"), "remote_xml=" & Path.Combine(Folder, "panels.xml") & vbCrLf & "cti=" & vbCrLf)
        File.WriteAllText(Path.Combine(Folder, "panels.xml"),
            "<PanelViewer>" &
            "<Panel name=""Hall""><property name=""Enabled"" value=""YES""/><property name=""url1"" value=""http://127.0.0.1:1/hall/""/></Panel>" &
            "<Panel name=""Cellar""><property name=""enabled"" value=""no""/><property name=""url1"" value=""http://127.0.0.1:1/cellar/""/></Panel>" &
            "</PanelViewer>")
        StartProgram(PhonePort)

        Dim Log = Path.Combine(Folder, "log", "EventLog.txt")
        WaitFor(Function() File.Exists(Log) AndAlso File.ReadAllText(Log).Contains("URL: http://127.0.0.1:1/hall/"))
        Assert.DoesNotContain("cellar", File.ReadAllText(Log))

        Using Door As New TcpClient()
            Assert.Throws(Of SocketException)(Sub() Door.Connect(IPAddress.Loopback, PhonePort))
        End Using
        Assert.False(Program.HasExited)
    End Sub

    <Fact>
    Public Sub WithALicenceKeyThePhoneStaysOffForTheKeyIsRefused()
        Dim PhonePort = FreePort()
        File.WriteAllText(Path.Combine(Folder, "PanelViewer.conf"), "remote_xml=" & Path.Combine(Folder, "panels.xml") & vbCrLf & "cti=" & vbCrLf)
        File.WriteAllText(Path.Combine(Folder, "panels.xml"),
            "<PanelViewer><Panel name=""Hall""><property name=""enabled"" value=""yes""/><property name=""url1"" value=""http://127.0.0.1:1/hall/""/>" &
            "<property name=""license_key"" value=""127.0.0.1""/></Panel></PanelViewer>")
        StartProgram(PhonePort)

        ' The panel's control port (9920, which the code names) opens at the end of its start, after the phone's.
        WaitFor(Function()
                    Using Control As New TcpClient()
                        Try
                            Control.Connect(IPAddress.Loopback, 9920)
                            Return True
                        Catch ex As SocketException
                            Return False
                        End Try
                    End Using
                End Function)
        Using Door As New TcpClient()
            Assert.Throws(Of SocketException)(Sub() Door.Connect(IPAddress.Loopback, PhonePort))
        End Using
        Assert.False(Program.HasExited)
    End Sub

    <Fact>
    Public Sub ASipAddressTypedWithItsSchemeIsDialledAsTyped()
        ' The panel alone, its phone started without a key (the stand-in refuses every key).
        Dim Door As New TcpListener(IPAddress.Loopback, 0)
        Door.Start()
        Dim Address = "sip:door@127.0.0.1:" & CType(Door.LocalEndpoint, IPEndPoint).Port
        Using Panel As New FormWebPanel(New StartWindow.c_PanelData("Hall"))
            Dim Phone = CType(Panel.Controls.Find("VAXSIPUserAgentOCX", True).Single(), AxMiriTra.AxZalvinorSIPUserAgentOCX)
            Assert.True(Phone.Initialize(False, "127.0.0.1", FreePort(), "", "", "", "", "", False, 1) AndAlso Phone.OpenLine(0, False, "127.0.0.1", 0))
            Panel.MakeCallOut(Address)
            Using Ring = Door.AcceptTcpClient(), Reader As New StreamReader(Ring.GetStream())
                Assert.Equal("INVITE " & Address, Reader.ReadLine())
            End Using
        End Using
        Door.Stop()
    End Sub

    <Fact>
    Public Sub ATelLinkOnThePageDialsItsWholeNumber()
        ' No licence key: the number goes to the stand-in's peer port, which the test points at its door.
        Dim Door As New TcpListener(IPAddress.Loopback, 0)
        Door.Start()
        Environment.SetEnvironmentVariable("MiriTra_PeerPort", CType(Door.LocalEndpoint, IPEndPoint).Port.ToString())
        Try
            Using Panel As New FormWebPanel(New StartWindow.c_PanelData("Hall"))
                Dim Phone = CType(Panel.Controls.Find("VAXSIPUserAgentOCX", True).Single(), AxMiriTra.AxZalvinorSIPUserAgentOCX)
                Assert.True(Phone.Initialize(False, "127.0.0.1", FreePort(), "", "", "", "", "", False, 1) AndAlso Phone.OpenLine(0, False, "127.0.0.1", 0))
                GetType(FormWebPanel).GetMethod("WebBrowser_Navigating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Panel, {Nothing, New WebBrowserNavigatingEventArgs(New Uri("tel:0041441234567"), "")})
                Using Ring = Door.AcceptTcpClient(), Reader As New StreamReader(Ring.GetStream())
                    Assert.StartsWith("INVITE sip:0041441234567@", Reader.ReadLine())
                End Using
            End Using
        Finally
            Environment.SetEnvironmentVariable("MiriTra_PeerPort", Nothing)
            Door.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub APanelListThatBreaksOffIsReadAgainAndOnlyTheWholeListOpens()
        Dim ListPort = FreePort()
        Dim Requests As Integer = 0
        Dim Server As New HttpListener()
        Server.Prefixes.Add("http://127.0.0.1:" & ListPort & "/")
        Server.Start()
        ' The first answer breaks off after its first panel; every later one is whole.
        Dim Serve As New Thread(Sub()
                                    Try
                                        While True
                                            Dim Context = Server.GetContext()
                                            Dim Answer As String
                                            If Interlocked.Increment(Requests) = 1 Then
                                                Answer = "<PanelViewer><Panel name=""Hall""><property name=""enabled"" value=""yes""/><property name=""url1"" value=""http://127.0.0.1:1/first/""/></Panel><Panel"
                                            Else
                                                Answer = "<PanelViewer><Panel name=""Hall""><property name=""enabled"" value=""yes""/><property name=""url1"" value=""http://127.0.0.1:1/second/""/></Panel></PanelViewer>"
                                            End If
                                            Dim Body = Text.Encoding.UTF8.GetBytes(Answer)
                                            Context.Response.ContentLength64 = Body.Length
                                            Context.Response.OutputStream.Write(Body, 0, Body.Length)
                                            Context.Response.Close()
                                        End While
                                    Catch ex As Exception
                                        ' The listener was stopped.
                                    End Try
                                End Sub) With {.IsBackground = True}
        Serve.Start()
        Try
            File.WriteAllText(Path.Combine(Folder, "PanelViewer.conf"), "remote_xml=http://127.0.0.1:" & ListPort & "/panels.xml" & vbCrLf & "cti=" & vbCrLf)
            StartProgram(FreePort())

            Dim Log = Path.Combine(Folder, "log", "EventLog.txt")
            WaitFor(Function() File.Exists(Log) AndAlso File.ReadAllText(Log).Contains("URL: http://127.0.0.1:1/second/"))
            Dim Opened = File.ReadAllText(Log)
            Assert.DoesNotContain("/first/", Opened)
            Assert.Equal(1, Opened.Split({"URL: "}, StringSplitOptions.None).Length - 1)
            Assert.False(Program.HasExited)
        Finally
            Server.Close()
        End Try
    End Sub

End Class
