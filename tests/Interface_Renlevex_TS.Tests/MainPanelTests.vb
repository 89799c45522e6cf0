Imports Interface_Renlevex_TS

<Collection("X display")>
Public Class MainPanelTests

    <Fact>
    Public Sub StartConnectsTheInterfaceAndTheWeatherModuleStoresTheTemperatureTheDeviceReports()
        Dim Root As String = Path.Combine(Path.GetTempPath(), "RenleVexTS-" & Guid.NewGuid().ToString("N"))
        Dim Weather As String = Path.Combine(Root, "Meteo", "Wetter")
        Directory.CreateDirectory(Weather)
        File.WriteAllText(Path.Combine(Weather, "Interface_Name.txt"), "RenleVex-LAN")
        File.WriteAllText(Path.Combine(Weather, "Interface_Type.txt"), "RenleVex_TS_Wetter_A")
        Dim Other As String = Path.Combine(Root, "Meteo", "Other")
        Directory.CreateDirectory(Other)
        File.WriteAllText(Path.Combine(Other, "Interface_Name.txt"), "Another-LAN")
        File.WriteAllText(Path.Combine(Other, "Interface_Type.txt"), "RenleVex_TS_Wetter_A")
        Try
            Using Dev As New Device(), Panel As New RenleVexTS_MainPanel()
                Dev.WriteSettings(Path.Combine(Root, "DIR-TREE", "RenleVex-LAN"))

                Panel.Start(Root, "RenleVex-LAN", "TCP/IP")

                Assert.Equal(1, Panel.Controls.OfType(Of RenleVexTS_Interface)().Count())
                Assert.Equal(1, Panel.Controls.OfType(Of RenleVex_TS_Wetter_A)().Count())
                ' The module's seven registers (GR4 771..777) are requested; 773 is the outside
                ' temperature, raw / 4 - 20 °C.
                Dim Requested As New List(Of Integer)
                Assert.True(Device.WaitFor(Function()
                                               Dim Frame As Byte() = Dev.ReadFrame()
                                               Requested.Add(Frame(4) + Frame(5) * 256)
                                               Return Requested.Contains(773)
                                           End Function))
                Dev.Send(22, 773, {180})
                Dim Value As String = Path.Combine(Weather, "Außen-Temp", "Wert.txt")
                Assert.True(Device.WaitFor(Function() File.Exists(Value)))
                Assert.Equal("25", File.ReadAllText(Value))
            End Using
        Finally
            Directory.Delete(Root, True)
        End Try
    End Sub

End Class
