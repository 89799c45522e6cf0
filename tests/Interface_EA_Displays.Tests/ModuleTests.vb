Imports Interface_EA_Displays
Imports InterfacesAndClasses

''' <summary>
''' What an EA display module sends to its display and how it answers the display's keys. The
''' module's own settings are hidden strings here, so its key codes start at 0.
''' </summary>
<Collection("X display")>
Public Class ModuleTests
    Implements IDisposable

    Private ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), "EAModul" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Folder As String = Path.Combine(Temp, "Display")
    Private ReadOnly Line As New DisplayLine
    Private ReadOnly Modul As New EADispModul_KIT129

    Public Sub New()
        Panel_BaseClass.KeyboardOn = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Panel_BaseClass.KeyboardOn = False
        Modul.Dispose()
        Directory.Delete(Temp, True)
    End Sub

    Private Function Page(ByVal Name As String, ByVal PanelTyp As String) As HouseBaseAccess
        Dim Node As New HouseBaseAccess(Path.Combine(Folder, Name))
        Node.MakePath()
        If PanelTyp <> "" Then Node.WriteText("PanelTyp", PanelTyp)
        Return Node
    End Function

    Private Function Shown(ByVal Name As String) As String
        Return Modul.Controls.Find(Name, False)(0).Text
    End Function

    <Fact>
    Public Sub StartSendsThePageScreen()
        Page("Door", "")
        Modul.start(Folder, Line)

        Assert.Equal({"00", "A1", "A4", "A4", "4" & Chr(128) & "Schlüsselkastenöffnung", "1", "5Doorbetätigen",
                      "O", "A3", "A4", "1" & Chr(12) & "aus", "1" & Chr(13) & "ein", "1" & Chr(14) & "beide",
                      "H" & Chr(128) & "e" & Chr(1)}, Assert.Single(Line.Sent))
    End Sub

    <Fact>
    Public Sub KeysTwelveToFourteenMoveThroughThePagesAndWrap()
        ' Both page lists of the module read the same folders, so two pages make four entries.
        Page("Door", "")
        Page("Light", "")
        Modul.start(Folder, Line)

        Modul.RecieveProto("12")
        Assert.Equal("3", Shown("Label341"))
        Modul.RecieveProto("14")
        Assert.Equal("0", Shown("Label341"))
        Modul.RecieveProto("14")
        Assert.Equal("1", Shown("Label341"))
        ' Select goes to the select page: the first entry while none is named.
        Modul.RecieveProto("13")
        Assert.Equal("0", Shown("Label341"))
    End Sub

    <Fact>
    Public Sub SwitchPageDrawsOneKeyCommandPerKey()
        Page("Door", "eingabefeld_4_5_6")
        Modul.start(Folder, Line)

        ' Keys without a name are picture keys: number, text column and key code (first code + n).
        Assert.Equal({ChrW(1) & ChrW(6) & ChrW(2) & Chr(4) & Chr(14) & Chr(1) & ChrW(2),
                      ChrW(1) & ChrW(6) & ChrW(2) & Chr(3) & Chr(13) & Chr(2) & ChrW(2),
                      ChrW(1) & ChrW(6) & ChrW(2) & Chr(2) & Chr(12) & Chr(3) & ChrW(2)}, Line.Last.Skip(14))
    End Sub

    <Fact>
    Public Sub WakeUpPageTakesTheWakeTimeFromTheKeyboard()
        Dim Root As String = Path.Combine(Temp, "Root")
        GlobalParameters.HousBaseRoot = Root
        Page("Alarm", "Weckfunktion").WriteText("Sensor", "Bed")
        Dim Sensor As New HouseBaseAccess(Root & "\Data\Bed")
        Sensor.WriteText("WakeUpActive", "True")
        Modul.start(Folder, Line)

        ' Key 4 opens the keyboard; the status screen previews the digits typed so far.
        Modul.RecieveProto("4")
        Modul.RecieveProto("7")
        Modul.RecieveProto("3")
        Assert.Equal("73:__" & Chr(0), Line.Last.Last)
        ' Enter stores the time; an hour past 23 becomes 0.
        Modul.RecieveProto("11")
        Assert.False(Panel_BaseClass.KeyboardOn)
        Assert.Equal("0", Sensor.ReadText("WakeUpHour", ""))
        Assert.Equal("00", Sensor.ReadText("WakeUpMin", ""))
    End Sub

    <Fact>
    Public Sub LockedFooterAsksForResetUntilTheBellIsTicked()
        Page("Door", "")
        Modul.start(Folder, Line)
        Call New HouseBaseAccess(Folder & "\Info").WriteText("InfoSecCatTextFootIsLocked", "True")
        Dim Bell = CType(Modul.Controls.Find("CheckBox11", False)(0), CheckBox)
        Bell.CheckState = CheckState.Unchecked

        ' The lock is read after the screen is built, so it shows from the next screen on.
        Modul.RecieveProto("14")
        Modul.RecieveProto("14")
        Assert.Equal("1Reset " & Chr(128), Line.Last.Last)

        Bell.CheckState = CheckState.Checked
        Modul.RecieveProto("14")
        Assert.Equal("H" & Chr(128) & "e" & Chr(1), Line.Last.Last)
    End Sub

    <Fact>
    Public Sub ALiveFormulaSetsTheFooterLockOnEveryRefresh()
        GlobalParameters.ScriptRunner = New Global.ScriptRunner.ScriptRunnerService()
        Page("Door", "")
        Dim Info As New HouseBaseAccess(Folder & "\Info")
        Info.WriteText("InfoSecCatTextLiveIsOn", "1 = 1")
        Modul.start(Folder, Line)
        Modul.RecieveProto("14")

        Assert.Equal("1 = 1", Info.ReadText("InfoSecCatTextLiveIsOn", ""))
        Assert.Equal("True", Info.ReadText("InfoSecCatTextFootIsLocked", ""))
    End Sub

    <Fact>
    Public Sub TheBuzzerScreenShowsTodaysDateAndTheHourOfTheDay()
        Page("Door", "")
        ' The unnamed setting (a hidden name here) feeds the light countdown and the buzzer flag:
        ' after one second the buzzer screen is sent.
        File.WriteAllText(Path.Combine(Folder, ".txt"), "1")
        Modul.start(Folder, Line)
        Dim Until As Date = Now.AddSeconds(5)
        While Line.Last.Length <> 7 And Now < Until
            Application.DoEvents()
        End While

        Assert.Equal(Now.ToString("dd MM yyyy"), Line.Last(2))
        Assert.Equal(Now.ToString("HH"), Line.Last(4).Substring(0, 2))
    End Sub

    <Fact>
    Public Sub APageWithoutPanelTakesTheKeyboardAnotherDisplayOpened()
        Page("Door", "")
        Modul.start(Folder, Line)
        ' The keyboard flag is shared by all displays, e.g. set by another display's wake-up page.
        Panel_BaseClass.KeyboardOn = True

        Modul.RecieveProto("7")
        Assert.Equal("Info", Line.Last(0))
        Modul.RecieveProto("11")
        Assert.False(Panel_BaseClass.KeyboardOn)
    End Sub

End Class
