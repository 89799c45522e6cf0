Imports Interface_HS485
Imports InterfacesAndClasses

''' <summary>
''' The HS485 panel as HomeBase Manager starts it, on a data root of its own whose serial port is
''' not to be had.
''' </summary>
<Collection("X display")>
Public Class PanelTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "Interface_HS485.Tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Errors As New List(Of String)
    Private ReadOnly OnError As Action(Of ErrorPointer, String, Integer, String, String) = Sub(P, Where, N, M, S) Errors.Add(P.DisplayName & "." & Where)

    Public Sub New()
        GlobalParameters.HousBaseRoot = Root
        AddHandler ErrorPointer.ErrorRaised, OnError
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler ErrorPointer.ErrorRaised, OnError
        Directory.Delete(Root, True)
    End Sub

    Private Sub Write(ByVal Node As String, ByVal Name As String, ByVal Value As String)
        Directory.CreateDirectory(Path.Combine(Root, Node))
        File.WriteAllText(Path.Combine(Root, Node, Name & ".txt"), Value)
    End Sub

    <Fact>
    Public Sub StartShowsADimmerModuleForEachDimmerOfThisInterfaceAndReportsTheClosedPort()
        Write("DIR-TREE/HS485", "COMPort", Path.Combine(Root, "no-port"))
        Write("Actors/Dimmer/Hall", "Interface_Name", " hs485 ")
        Write("Actors/Dimmer/Hall", "Interface_Type", "hs485modul_dimmera")
        Write("Actors/Dimmer/Hall", "Description", "Hall light")
        Write("Actors/Dimmer/Hall", "Address", "00001A2B")
        Write("Actors/Dimmer/Hall", "Address_Channel", "2")
        Write("Actors/Dimmer/Hall", "ActValue", "40")
        Write("Actors/Dimmer/Hall", "ProcValue", "40")
        Write("Actors/Dimmer/Other interface", "Interface_Name", "HS485 cellar")
        Write("Actors/Dimmer/Other interface", "Interface_Type", "HS485Modul_DimmerA")
        Write("Actors/Dimmer/Other type", "Interface_Name", "HS485")
        Write("Actors/Dimmer/Other type", "Interface_Type", "RenleVexTS_DimmerA")

        Using Panel As New HS485_MainPanel()
            Panel.Start(Root, "HS485")
            Dim Modul As HS485Modul_DimmerA = Panel.Controls.OfType(Of HS485Modul_DimmerA)().Single()
            Assert.Equal(DockStyle.Top, Modul.Dock)
            Assert.Equal("Hall light", Modul.Title.Text)
            Assert.Equal("00001A2B", Modul.Ads1.Text)
            Assert.Equal("2", Modul.Ads2.Text)
            Assert.Equal("40", Modul.Value.Text)
            Assert.False(Modul.LedDimPerSec.LEDValue)
        End Using
        Assert.Equal({"HS485_Interface.Start"}, Errors)
    End Sub

    <Fact>
    Public Sub ARootWithoutDimmersGivesAnEmptyPanelAndAnError()
        Write("DIR-TREE/HS485", "COMPort", Path.Combine(Root, "no-port"))

        Using Panel As New HS485_MainPanel()
            Panel.Start(Root, "HS485")
            Assert.Empty(Panel.Controls)
        End Using
        Assert.Equal({"HS485_Interface.Start", "HS485_MainPanel.HS485_MainPanel.Start : "}, Errors)
    End Sub

End Class
