Imports Interface_EA_Displays
Imports InterfacesAndClasses

<Collection("X display")>
Public Class PanelTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "EAPanel" & Guid.NewGuid().ToString("N"))

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Root, True)
    End Sub

    Private Sub Display(ByVal Folder As String, ByVal InterfaceName As String)
        Dim Node As New HouseBaseAccess(Path.Combine(Root, "EA-Displays", Folder))
        Node.WriteText("Interface_Name", InterfaceName)
        Node.WriteText("Interface_Type", "EADispModul_KIT129")
        Directory.CreateDirectory(Path.Combine(Node.HauseBasePath, "Door"))
    End Sub

    <Fact>
    Public Sub StartShowsTheDisplaysOfItsInterfaceAndReportsTheClosedPort()
        Dim Node As New HouseBaseAccess(Path.Combine(Root, "DIR-TREE", "EA Displays"))
        Node.WriteText("DEV-NR", "E!AC")
        Node.WriteText("COMPort", "COM1")
        Display("Hall", "ea displays ")
        Display("Garage", "Other")
        Dim Reported As New List(Of String)
        Dim Handler As Action(Of ErrorPointer, String, Integer, String, String) = Sub(p, where, n, m, s) Reported.Add(p.DisplayName & ":" & where)
        AddHandler ErrorPointer.ErrorRaised, Handler
        Try
            Using Panel As New EA_Disp_MainPanel
                Panel.Start(Root, "EA Displays")

                Dim Modul = Assert.Single(Panel.Controls.OfType(Of EADispModul_KIT129)())
                Assert.Equal("Door", Modul.Controls.Find("Label3342", False)(0).Text)
                ' The line is not open, so the display marks its code red.
                Assert.Equal(Color.Red, Modul.Controls.Find("Label175", False)(0).BackColor)
            End Using
        Finally
            RemoveHandler ErrorPointer.ErrorRaised, Handler
        End Try
        Assert.Equal({"EA_Disp_Interface:Start"}, Reported)
    End Sub

    <Fact>
    Public Sub StartWithoutDisplayFolderReportsItAndStaysEmpty()
        Dim Reported As New List(Of String)
        Dim Handler As Action(Of ErrorPointer, String, Integer, String, String) = Sub(p, where, n, m, s) Reported.Add(p.DisplayName)
        Directory.CreateDirectory(Root)
        AddHandler ErrorPointer.ErrorRaised, Handler
        Try
            Using Panel As New EA_Disp_MainPanel
                Panel.Start(Root, "EA Displays")
                Assert.Empty(Panel.Controls)
            End Using
        Finally
            RemoveHandler ErrorPointer.ErrorRaised, Handler
        End Try
        Assert.Equal({"EA_Disp_Interface", "EA_Disp_MainPanel"}, Reported)
    End Sub

    <Fact>
    Public Sub PlaylistKeyOneStoresThePlaylistTheListShows()
        GlobalParameters.HousBaseRoot = Root & "\"
        Dim Music As String = Path.Combine(Root, "Music")
        Directory.CreateDirectory(Path.Combine(Music, "Playlists"))
        File.WriteAllText(Path.Combine(Music, "Playlists", "Evening.m3u"), "")
        Call New HouseBaseAccess(Root & "\ModMusicPlayer").WriteText("fMuiscPathRoot", Music & "\")
        Dim Panel As New Panel_Media(New HouseBaseAccess(Root & "\Display\CD"), 0, Panel_Media.ePaneltype.Playlist)

        ' The list shows a header and one playlist; key 11 moves to the playlist, key 1 takes it.
        Panel.KeyEvent(11)
        Panel.DisplayRefresh(New ArrayList)
        Panel.KeyEvent(1)

        Assert.Equal("Playlists/Evening", New HouseBaseAccess(Root & "\ModMedia").ReadText("Player_Playlist", ""))
    End Sub

End Class
