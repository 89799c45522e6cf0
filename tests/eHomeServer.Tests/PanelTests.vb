Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports eHomeServer

''' <summary>
''' The add-on panel as HomeBase Manager starts it, and the phone (LanriBex) gateway it adds.
''' The gateway switch, the gateway type and the phone gateway's node and entry names are hidden
''' strings, so each of them is the data root's unnamed property (".txt").
''' </summary>
<Collection("X display")>
Public Class PanelTests
    Inherits GatewayTest

    Private ReadOnly PhonePort As Integer = FreePort()

    Public Sub New()
        Environment.SetEnvironmentVariable("LanriBex_ReceivePort", PhonePort.ToString())
    End Sub

    <Fact>
    Public Sub StartAddsThePhoneAndMailGatewaysBesideTheLocalOneWhenSwitchedOn()
        Dim Plain = Add(New eHomeServer_MainPanel)
        Plain.Start()
        File.WriteAllText(Path.Combine(Root, ".txt"), "true")
        Dim Switched = Add(New eHomeServer_MainPanel)
        Switched.Start()

        Assert.IsType(Of LocalGateway)(Plain.Controls.Cast(Of Control)().Single())
        Assert.Equal({GetType(LocalGateway), GetType(eHomeServer_HandyGateway_Nokia), GetType(MailGateway_Std_SMTP_POP)},
                     Switched.Controls.Cast(Of Control)().Select(Function(c) c.GetType()))
        Assert.All(Switched.Controls.Cast(Of Control)(), Sub(c) Assert.Equal(DockStyle.Top, c.Dock))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AnSmsFromThePhoneIsShownLoggedAndHandedToTheScript()
        Dim Gateway = Add(New eHomeServer_HandyGateway_Nokia)
        Gateway.Start()

        Using Phone As New TcpClient()
            Phone.Connect(IPAddress.Loopback, PhonePort)
            Dim Sms = Encoding.UTF8.GetBytes("+4917012345678" & vbCrLf & "Licht an")
            Phone.GetStream().Write(Sms, 0, Sms.Length)
        End Using
        PumpUntil(Function() Scripts.Count > 0, 5)

        Assert.Equal("+4917012345678Licht an", Find(Gateway, "TxLastIn").Text)
        Assert.StartsWith("+4917012345678Licht an", File.ReadAllText(Path.Combine(Root, ".txt")))
        Assert.Single(Scripts)
        Assert.Empty(Errors)
    End Sub

End Class
