Imports Interface_RenleVex

<Collection("X display")>
Public Class MainPanelTests

    <Fact>
    Public Sub StartConnectsTheInterfaceAndTheWeatherModuleStoresTheTemperatureTheBusSends()
        Dim Root As String = Path.Combine(Path.GetTempPath(), "RenleVex-" & Guid.NewGuid().ToString("N"))
        Dim Weather As String = Path.Combine(Root, "Meteo", "Wetter")
        Directory.CreateDirectory(Weather)
        File.WriteAllText(Path.Combine(Weather, "Interface_Name.txt"), "RenleVex")
        File.WriteAllText(Path.Combine(Weather, "Interface_Type.txt"), "RenleVex_Wetter_A")
        Dim Other As String = Path.Combine(Root, "Meteo", "Other")
        Directory.CreateDirectory(Other)
        File.WriteAllText(Path.Combine(Other, "Interface_Name.txt"), "RenleVex-LAN")
        File.WriteAllText(Path.Combine(Other, "Interface_Type.txt"), "RenleVex_Wetter_A")
        Try
            Using Link As New Bus(), Panel As New RenleVex_MainPanel()
                Link.WriteSettings(Path.Combine(Root, "DIR-TREE", "RenleVex"))

                Panel.Start(Root, "RenleVex")

                Assert.Equal(1, Panel.Controls.OfType(Of RenleVex_Interface)().Count())
                Assert.Equal(1, Panel.Controls.OfType(Of RenleVex_Wetter_A)().Count())
                ' Wind, rain, temperature (raw / 4 - 20 °C), sun south, west, east, daylight.
                Link.Send("Wetter;0;0;180;0;0;0;0")
                Dim Value As String = Path.Combine(Weather, "Value.txt")
                Assert.True(Bus.WaitFor(Function() File.Exists(Value)))
                Assert.Equal("25", File.ReadAllText(Value))
            End Using
        Finally
            Directory.Delete(Root, True)
        End Try
    End Sub

End Class
