Imports Interface_FS20
Imports InterfacesAndClasses

''' <summary>
''' The FS20 panel as HomeBase Manager starts it, on a data root of its own, and the store module it
''' creates.
''' </summary>
<Collection("X display")>
Public Class PanelTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "Interface_FS20.Tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Errors As New List(Of String)
    Private ReadOnly OnError As Action(Of ErrorPointer, String, Integer, String, String) = Sub(P, Where, N, M, S) Errors.Add(Where)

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

    Private Function StartPanel() As FS20_MainPanel
        Dim Panel As New FS20_MainPanel()
        Panel.Start(Root, "FS20")
        Return Panel
    End Function

    Private Shared Function Shown(ByVal Modul As Control, ByVal Name As String) As String
        Return Modul.Controls.Find(Name, False).Single().Text
    End Function

    <Fact>
    Public Sub StartShowsAStoreModuleForEachShutterOfThisInterface()
        Write("Actors/Shutter/Awning", "Interface_Name", " fs20 ")
        Write("Actors/Shutter/Awning", "Interface_Type", "fs20modul_storea")
        Write("Actors/Shutter/Awning", "ID", "Terrace awning")
        Write("Actors/Shutter/Awning", "IOZone", "12341234,1111,extra")
        Write("Actors/Shutter/Other interface", "Interface_Name", "FS20 cellar")
        Write("Actors/Shutter/Other interface", "Interface_Type", "FS20Modul_StoreA")
        Write("Actors/Shutter/Other type", "Interface_Name", "FS20")
        Write("Actors/Shutter/Other type", "Interface_Type", "RCC_Director_A")

        Using Panel As FS20_MainPanel = StartPanel()
            Dim Modul As FS20Modul_StoreA = Panel.Controls.OfType(Of FS20Modul_StoreA)().Single()
            Assert.Equal(DockStyle.Top, Modul.Dock)
            Assert.Equal("Terrace awning", Shown(Modul, "lStatusError"))
            Assert.Equal("Awning", Shown(Modul, "tbHeight"))
            ' House code and address are the first two fields of IOZone.
            Assert.Equal("12341234", Shown(Modul, "lTempValue"))
            Assert.Equal("1111", Shown(Modul, "lTempIcon"))
        End Using
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AModuleWithoutIdIsTitledByItsFolder()
        Write("Actors/Shutter/Kitchen blind", "Interface_Name", "FS20")
        Write("Actors/Shutter/Kitchen blind", "Interface_Type", "FS20Modul_StoreA")
        Write("Actors/Shutter/Kitchen blind", "IOZone", "11111111,1111")

        Using Panel As FS20_MainPanel = StartPanel()
            Assert.Equal("Kitchen blind", Shown(Panel.Controls.OfType(Of FS20Modul_StoreA)().Single(), "lStatusError"))
        End Using
    End Sub

    <Fact>
    Public Sub AnIOZoneWithoutAddressStillStartsTheModule()
        Write("Actors/Shutter/Blind", "Interface_Name", "FS20")
        Write("Actors/Shutter/Blind", "Interface_Type", "FS20Modul_StoreA")
        Write("Actors/Shutter/Blind", "IOZone", "12341234")

        Using Panel As FS20_MainPanel = StartPanel()
            Dim Modul As FS20Modul_StoreA = Panel.Controls.OfType(Of FS20Modul_StoreA)().Single()
            Assert.Equal("12341234", Shown(Modul, "lTempValue"))
            Assert.Equal("", Shown(Modul, "lTempIcon"))
        End Using
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ARootWithoutShuttersGivesAnEmptyPanelAndAnError()
        Directory.CreateDirectory(Root)

        Using Panel As FS20_MainPanel = StartPanel()
            Assert.Empty(Panel.Controls)
        End Using
        Assert.Equal({"FS20_MainPanel.Start : "}, Errors)
    End Sub

End Class
