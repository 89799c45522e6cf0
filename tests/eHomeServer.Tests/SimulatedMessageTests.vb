Imports eHomeServer
Imports InterfacesAndClasses

''' <summary>
''' A message for the phone gateway, taken from the Host queue or typed into the "simulate
''' incoming" dialog of the add-on page as HomeBase Manager builds it.
''' </summary>
<Collection("X display")>
Public Class SimulatedMessageTests
    Inherits GatewayTest

    Private Function SmsFiles() As String()
        Dim Folder = New HouseBaseAccess(Root & "\Sms").HauseBasePath
        If Not Directory.Exists(Folder) Then Return New String() {}
        Return Directory.GetFiles(Folder)
    End Function

    <Fact>
    Public Sub AHostMessageForTheSmsGatewayLandsInItsFolderUnderAGermanDateName()
        Call New HouseBaseAccess(Root & "\Host").WriteText("In1", "sms Hallo")
        Dim Gateway = Add(New LocalGateway)
        Gateway.Start()

        Timer(Gateway, "SenderTimer").Interval = 100
        PumpUntil(Function() SmsFiles().Length > 0, 10)

        Dim Message = Assert.Single(SmsFiles())
        Assert.Matches("^\d\d\.\d\d\.\d{4} \d\d:\d\d:\d\d\d+$", Path.GetFileNameWithoutExtension(Message))
        Assert.Equal("Hallo", File.ReadAllText(Message))
    End Sub

    <Fact>
    Public Sub TheMainWindowIsUsableAfterTheSimulateDialog()
        Dim Main As New Form
        Dim Panel As New eHomeServer_MainPanel
        Main.Controls.Add(Panel)
        Panel.Dock = DockStyle.Top
        Panel.Start()
        Main.Show()
        Add(Panel)
        Dim Typing As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler Typing.Tick,
            Sub()
                Dim Dialog = Application.OpenForms.OfType(Of SimForm)().FirstOrDefault()
                If Dialog Is Nothing Then Return
                Typing.Stop()
                Find(Dialog, "TxNummer").Text = "sms"
                Find(Dialog, "TxMag").Text = "Hallo"
                CType(Find(Dialog, "BtSend"), Button).PerformClick()
            End Sub
        Typing.Start()

        CType(Find(Panel, "BtSimIn"), Button).PerformClick()
        Application.DoEvents()

        Assert.True(Main.Enabled)
        Assert.Equal("Hallo", File.ReadAllText(Assert.Single(SmsFiles())))
        Main.Dispose()
    End Sub

End Class
