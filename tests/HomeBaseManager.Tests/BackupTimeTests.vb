Imports System.Threading
Imports HomeBase_Manager_V1._0a

''' <summary>
''' The backup hour, minute and interval set on the service tab are shown again after a
''' restart (a second main form started on the same data root, as the program starts).
''' </summary>
Partial Public Class ManagerTests

    Private Function BackupTimeAfterRestart() As Decimal()
        Dim Restarted As MainForm = Nothing
        Dim Shown As New ManualResetEventSlim()
        Dim Ui As New Thread(Sub()
                                 Restarted = New MainForm()
                                 AddHandler Restarted.Shown, Sub() Shown.Set()
                                 Application.Run(Restarted)
                             End Sub)
        Ui.IsBackground = True
        Ui.Start()
        Assert.True(Shown.Wait(TimeSpan.FromMinutes(1)))
        ' The copy its start makes is let finish, so that it copies nothing the other tests use.
        Dim Until As Date = Now.AddSeconds(30)
        Do Until CBool(Restarted.Invoke(Function() Restarted.BackupManuell.Enabled)) OrElse Now > Until
            Thread.Sleep(100)
        Loop
        Return CType(Restarted.Invoke(Function() New Decimal() {Restarted.BackupHour.Value, Restarted.BackupMin.Value, Restarted.BackupInterval.Value}), Decimal())
    End Function

    <Fact>
    Public Sub BackupTimeSetOnTheServiceTabIsShownAfterARestart()
        For Each Time As Decimal() In {New Decimal() {7, 45, 12}, New Decimal() {18, 5, 60}}
            Manager.OnUi(Function()
                             Manager.Form.MainTab.SelectedTab = Manager.Form.TabService
                             Manager.Form.BackupHour.Value = Time(0)
                             Manager.Form.BackupMin.Value = Time(1)
                             Manager.Form.BackupInterval.Value = Time(2)
                             Return True
                         End Function)
            Assert.Equal(Time, BackupTimeAfterRestart())
        Next
    End Sub

    <Fact>
    Public Sub AStoredBackupIntervalOf0IsShownAs1AfterARestart()
        File.WriteAllText(Path.Combine(Manager.Root, "HouseBase.mdb", "GlobalParameters.Installation.txt"), "9")
        File.WriteAllText(Path.Combine(Manager.Root, "HouseBase.mdb", "GlobalParameters.RadioCode.txt"), "30")
        File.WriteAllText(Path.Combine(Manager.Root, "HouseBase.mdb", "GlobalParameters.ComputerUartNumber.txt"), "0")
        Assert.Equal({9D, 30D, 1D}, BackupTimeAfterRestart())
    End Sub

End Class
