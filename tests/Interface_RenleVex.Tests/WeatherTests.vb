Imports System.Reflection
Imports Interface_RenleVex
Imports InterfacesAndClasses

<Collection("X display")>
Public Class WeatherTests
    Implements IDisposable

    ' The module opens its value nodes as "<module>\01_Daten\…", which are folders beside the
    ' module's own unless MONO_IOMAP maps the backslashes; Root holds both.
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "RenleVex-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Folder As String = Path.Combine(Root, "Wetter")
    Private ReadOnly Interf As New RenleVex_Interface()
    Private ReadOnly Weather As New RenleVex_Wetter_A()
    Private ReadOnly Node As HouseBaseAccess

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Node = New HouseBaseAccess(Folder)
        Weather.Start(Folder, CObj(Interf))
    End Sub

    ''' <summary>
    ''' One tick of the module's calculation timer.
    ''' </summary>
    Private Sub Tick()
        GetType(RenleVex_Wetter_A).GetMethod("UpdateWeather", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Weather, {Nothing, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub WhileItRainsEachTickAddsAMinuteToTheDaysRainTotalWhichANewDayResets()
        ' The rain node is the module's "\01_Daten\Regen", as the module names it.
        Dim Rain As New HouseBaseAccess(Node.HauseBasePath & "\01_Daten\Regen")
        Rain.WriteText("0100020801FF", CStr(Now.DayOfYear))

        Weather.RecieveProtoRain(1)
        Tick()
        Assert.Equal(0.02F, CSng(Rain.ReadText("Value", "")))
        Weather.RecieveProtoRain(0)
        Tick()
        Assert.Equal(0.02F, CSng(Rain.ReadText("Value", "")))

        Rain.WriteText("0100020801FF", CStr(Now.DayOfYear Mod 366 + 1))
        Tick()
        Assert.Equal(0F, CSng(Rain.ReadText("Value", "")))
    End Sub

    <Fact>
    Public Sub TheTemperatureKeepsItsMeansAndEveryFiftiethTickItsMinimumAndMaximum()
        Weather.RecieveProtoTemp(180)
        Tick()
        Assert.Equal("25", Node.ReadText("Value", ""))
        Assert.Equal("25", Node.ReadText("01001F0700FF 1h Mittel", ""))
        Assert.Equal("25", Node.ReadText("01001F07", ""))
        Assert.Equal("25", Node.ReadText("System.Windows.Forms.TextBox", ""))

        Weather.RecieveProtoTemp(220)
        For i As Integer = 2 To 49
            Tick()
        Next
        Assert.Equal("25", Node.ReadText("01001F07", ""))
        Tick()
        Assert.Equal("35", Node.ReadText("01001F07", ""))
        Assert.Equal("25", Node.ReadText("System.Windows.Forms.TextBox", ""))
    End Sub

    <Fact>
    Public Sub ATemperatureOutsideItsRangeIsLeftOutOfMinimumAndMaximum()
        Weather.RecieveProtoTemp(260)
        Tick()
        Assert.Equal("45", Node.ReadText("Value", ""))
        Assert.False(Node.ExistsText("01001F07"))
    End Sub

    <Fact>
    Public Sub AFreshStartGivesTheWestAndEastSunSensorsTheirOwnDaylightEntry()
        ' The sun nodes are the module's "\01_Daten\Sonne\…", as the module names them.
        Dim West As New HouseBaseAccess(Node.HauseBasePath & "\01_Daten\Sonne\West")
        Dim East As New HouseBaseAccess(Node.HauseBasePath & "\01_Daten\Sonne\Ost")

        Assert.Equal("1", West.ReadText("IA-TaglichtWest", ""))
        Assert.Equal("1", East.ReadText("IA-TaglichtOst", ""))
    End Sub

    <Fact>
    Public Sub AWindReadingIsStoredInTheWindNodeApartFromTheDaylight()
        Dim Wind As New HouseBaseAccess(Node.HauseBasePath & "\01_Daten\Wetter\Wind")

        Weather.RecieveProtoWind(50)
        Weather.RecieveProtoLum(3)
        Assert.Equal("25", Wind.ReadText("Value", ""))
        Assert.Equal("km/h", Wind.ReadText("Unit", ""))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Weather.Dispose()
        Interf.Dispose()
        Directory.Delete(Root, True)
    End Sub

End Class
