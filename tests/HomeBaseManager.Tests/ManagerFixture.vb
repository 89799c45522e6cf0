Imports System.Reflection
Imports System.Threading
Imports HomeBase_Manager_V1._0a

''' <summary>
''' HomeBase Manager started as a user starts it, on a copy of the sample data root: the settings
''' file beside the program names the copy, and the main form runs on a thread of its own for all
''' tests (closing it would end the process). Without DISPLAY an Xvfb is started, which goes when
''' the tests are done.
''' </summary>
Public Class ManagerFixture
    Implements IDisposable

    Private ReadOnly Temp As String
    Public ReadOnly Root As String
    Public ReadOnly Templates As String
    Public ReadOnly BackupTarget As String
    Public Form As MainForm

    Private ReadOnly Display As New XDisplayFixture()

    Public Sub New()
        Temp = Path.Combine(Path.GetTempPath(), "HomeBaseManager.Tests-" & Guid.NewGuid().ToString("N"))
        Root = Path.Combine(Temp, "HouseBase")
        ' As a Windows user's file names it, drive letter and all (no test opens the templates).
        Templates = "C:\HomeBase\Templates"
        BackupTarget = Path.Combine(Temp, "Backup")
        CopyFolder(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SampleHouseBase"), Root)

        ' The interface folders of these tests in place of the sample's.
        Directory.Delete(Path.Combine(Root, "DIR-TREE"), True)
        WriteProperty("DIR-TREE/Kitchen X10", "DEV-NR", "X10")
        WriteProperty("DIR-TREE/Weather", "DEV-NR", " fs10-w ")
        WriteProperty("DIR-TREE/Hue", "DEV-NR", "Philips-hue")
        WriteProperty("DIR-TREE/Hidden", "DEV-NR", "X10")
        WriteProperty("DIR-TREE/Hidden", "HIDE", "1")
        WriteProperty("DIR-TREE/Unknown", "DEV-NR", "NO-SUCH-DEVICE")
        WriteProperty("Updates/filelist.txt", "Backup", BackupTarget)

        ' Beside the program, where the form reads it (My.Application.Info: the entry assembly, else
        ' the manager's): a line without a key, one key in other case and spacing, a value with a colon.
        Dim Program As Assembly = If(Assembly.GetEntryAssembly(), GetType(MainForm).Assembly)
        File.WriteAllText(Path.Combine(Path.GetDirectoryName(Program.Location), Program.GetName().Name & ".exe.HomeBase"),
                          "Settings of the tests" & vbCrLf & " HOMEBASE_ROOT :" & Root & vbCrLf & "HomeBase_Templates:" & Templates & vbCrLf)

        Dim Shown As New ManualResetEventSlim()
        Dim Ui As New Thread(Sub()
                                 Form = New MainForm()
                                 AddHandler Form.Shown, Sub() Shown.Set()
                                 Application.Run(Form)
                             End Sub)
        Ui.IsBackground = True
        Ui.Start()
        If Not Shown.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("MainForm was not shown.")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Temp, True)
        Display.Dispose()
    End Sub

    Public Function OnUi(Of T)(ByVal Work As Func(Of T)) As T
        Return CType(Form.Invoke(Work), T)
    End Function

    ''' <summary>
    ''' Waits, while the form runs, until the condition holds on its thread.
    ''' </summary>
    Public Sub WaitFor(ByVal Condition As Func(Of Boolean))
        Dim Until As Date = Now.AddSeconds(30)
        Do Until OnUi(Condition)
            If Now > Until Then Throw New TimeoutException()
            Thread.Sleep(100)
        Loop
    End Sub

    Private Sub WriteProperty(ByVal Node As String, ByVal Name As String, ByVal Value As String)
        Directory.CreateDirectory(Path.Combine(Root, Node))
        File.WriteAllText(Path.Combine(Root, Node, Name & ".txt"), Value)
    End Sub

    Private Shared Sub CopyFolder(ByVal Source As String, ByVal Target As String)
        For Each Folder As String In Directory.GetDirectories(Source, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(Target & Folder.Substring(Source.Length))
        Next
        For Each File As String In Directory.GetFiles(Source, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(Path.GetDirectoryName(Target & File.Substring(Source.Length)))
            IO.File.Copy(File, Target & File.Substring(Source.Length))
        Next
    End Sub

End Class
