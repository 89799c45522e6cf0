Imports HomeBase_Manager_V1._0a

Public Class ManagerTests
    Implements IClassFixture(Of ManagerFixture)

    Private ReadOnly Manager As ManagerFixture

    Public Sub New(ByVal Manager As ManagerFixture)
        Me.Manager = Manager
    End Sub

    <Fact>
    Public Sub SettingsBesideTheProgramSetTheDataRootAndTemplates()
        Assert.Equal(Manager.Root, InterfacesAndClasses.GlobalParameters.HousBaseRoot)
        Assert.Equal(Manager.Root, HouseBaseData.GlobalParameters.HouseBaseRoot)
        Assert.Equal(Manager.Templates, InterfacesAndClasses.GlobalParameters.TemplatePath)
        Assert.Equal(Manager.Templates, HouseBaseData.GlobalParameters.TemplatesRoot)
    End Sub

    <Fact>
    Public Sub EachShownInterfaceFolderGetsTheTabAndPanelOfItsDeviceType()
        Dim Tabs As Dictionary(Of String, String) = Manager.OnUi(
            Function() Manager.Form.TabControl1.TabPages.Cast(Of TabPage)().ToDictionary(Function(p) p.Text, Function(p) p.Controls(0).GetType().FullName))

        ' "Hidden" is hidden and "Unknown" names no device type: neither gets a tab.
        Assert.Equal({"Hue", "Kitchen X10", "Weather"}, Tabs.Keys.OrderBy(Function(k) k))
        Assert.Equal("Interface_X10.X10_MainPanel", Tabs("Kitchen X10"))
        Assert.Equal("Interface_FS10_W.FS10W_MainPanel", Tabs("Weather"))
        Assert.Equal("Interface_PhilipsHue.PhilipsHue_MainPanel", Tabs("Hue"))
    End Sub

    <Fact>
    Public Sub ManualBackupCopiesTheDataRootToTheTargetInTheFileList()
        ' The copy the start makes comes first; the button is free again when it is done.
        Manager.WaitFor(Function() Manager.Form.BackupManuell.Enabled)
        Directory.Delete(Manager.BackupTarget, True)
        ' A file without an entry, listed before "Backup", is passed over.
        File.WriteAllText(Path.Combine(Manager.Root, "Updates", "filelist.txt", "Alt.txt"), "")

        Manager.OnUi(Function()
                         Manager.Form.MainTab.SelectedTab = Manager.Form.TabService
                         Manager.Form.BackupManuell.PerformClick()
                         Return True
                     End Function)
        Manager.WaitFor(Function() Manager.Form.BackupManuell.Enabled)

        Assert.Equal("X10", File.ReadAllText(Path.Combine(Manager.BackupTarget, "DIR-TREE", "Kitchen X10", "DEV-NR.txt")))
        Assert.Equal(File.ReadAllText(Path.Combine(Manager.Root, "log", "EventLog.txt")), File.ReadAllText(Path.Combine(Manager.BackupTarget, "log", "EventLog.txt")))
    End Sub

    <Fact>
    Public Sub TheErrorLedLightsOnceAModuleHasANewError()
        InterfacesAndClasses.ErrorHandler.RaiseError("Read", 7, "Timeout", "Manager-Test-Module")
        Dim Tick = GetType(MainForm).GetMethod("tmrError_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        ' The errors are checked on every 11th tick of the error timer.
        Assert.True(Manager.OnUi(Function()
                                     For i As Integer = 1 To 11
                                         Tick.Invoke(Manager.Form, {Manager.Form.CtrlTimer, EventArgs.Empty})
                                     Next
                                     Return Manager.Form.LEDMainErr.LEDValue
                                 End Function))
    End Sub

End Class
