Imports System.Reflection
Imports System.Runtime.InteropServices
Imports HouseBaseData.Actors
Imports HouseBaseData.Sensors
Imports InterfacesAndClasses
Imports Interface_Valvalix_RCC

''' <summary>
''' The panel as HomeBase Manager starts it on a data root of its own, with no RCC on the serial port
''' unless a test plays one.
''' </summary>
<Collection("X display")>
Public Class PanelTests
    Implements IDisposable

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "RccPanelTest" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Errors As New List(Of String)
    Private ReadOnly Panels As New List(Of Control)
    Private ReadOnly OnError As Action(Of ErrorPointer, String, Integer, String, String) =
        Sub(Pointer, Where, Number, Message, Source) Errors.Add(Pointer.DisplayName & " " & Where & " " & Message)

    Public Sub New()
        Node("RCC1", "General", "99")
        Node(Path.Combine("Meteo", "Outside"), "Interface_Name", "RCC1", "Interface_Type", "RCC_RxMeteo_A", "Address", "5;1001", "ValueFactor", "2", "ValueOffset", "-1")
        Node(Path.Combine("Meteo", "Other"), "Interface_Name", "RCC2", "Interface_Type", "RCC_RxMeteo_A", "Address", "6;1001")
        Node(Path.Combine("Meteo", "Off"), "Interface_Name", "RCC1", "Interface_Type", "RCC_RxMeteo_A", "Address", "7;1001", "Disable", "1")
        Node(Path.Combine("RCC", "Heating"), "Interface_Name", " rcc1 ", "Interface_Type", "RCC_Director_A", "Address", "5;3001")
        AddHandler ErrorPointer.ErrorRaised, OnError
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler ErrorPointer.ErrorRaised, OnError
        For Each Panel In Panels
            Panel.Dispose()
        Next
        Directory.Delete(Root, True)
    End Sub

    Private Sub Node(ByVal Folder As String, ByVal ParamArray NamesAndValues() As String)
        Dim FullPath = Path.Combine(Root, Folder)
        Directory.CreateDirectory(FullPath)
        For i = 0 To NamesAndValues.Length - 1 Step 2
            File.WriteAllText(Path.Combine(FullPath, NamesAndValues(i) & ".txt"), NamesAndValues(i + 1))
        Next
    End Sub

    Private Function StartPanel() As RCC_MainPanel
        Dim Panel As New RCC_MainPanel
        Panels.Add(Panel)
        Panel.setLogChkBox()
        Panel.Start(Root, "RCC1")
        Return Panel
    End Function

    ''' <summary>
    ''' The frames waiting to be sent: the interface sends them only once its port is open.
    ''' </summary>
    Private Shared Function Queued(ByVal Interf As RCC_Interface) As List(Of Byte())
        Dim Field = GetType(RCC_Interface).GetField("Bufferliste", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CType(Field.GetValue(Interf), ArrayList).Cast(Of Byte()).ToList()
    End Function

    <DllImport("libc")>
    Private Shared Function symlink(ByVal Target As String, ByVal LinkPath As String) As Integer
    End Function

    Private Shared Sub PumpUntil(ByVal Done As Func(Of Boolean), ByVal Seconds As Double)
        Dim Until = DateTime.Now.AddSeconds(Seconds)
        While Not Done() AndAlso DateTime.Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub StartAsTheManagerDoesAddsTheMatchingModulesAndReportsTheMissingPort()
        Dim Panel = StartPanel()

        Dim Interf = Panel.Controls.OfType(Of RCC_Interface)().Single()
        Assert.Single(Panel.Controls.OfType(Of RCC_RxMeteo_A)())
        Assert.Single(Panel.Controls.OfType(Of RCC_Director_A)())
        Assert.Equal(3, Panel.Controls.Count)
        Assert.Equal("COM99", Interf.Controls("TxPort").Text)
        Assert.Contains(Errors, Function(e) e.StartsWith("RCC_Interface Start") AndAlso e.Contains("IOException"))
        ' Each module asked the RCC for its value.
        Assert.Equal(2, Queued(Interf).Count)
    End Sub

    <Fact>
    Public Sub RequestAndWriteValueQueueChecksummedFrames()
        Dim Interf As New RCC_Interface
        Panels.Add(Interf)

        ' A unit (3000-3999) is read with object type 1 and property 1; no data, length 10.
        Interf.Request("5;3001")
        ' A sensor (1000-1999) is written with object type 2 and property 5; the destination takes
        ' all four bytes, low byte first.
        Interf.WriteValue("16909060;1001", 230, "Float")

        Assert.Equal(New Byte() {&HAA, &H0, &H1, &H0, &H0, &H0, &H5, &H0, &H0, &H0, &HA, &H0, &HF, &H31, &H0, &H1, &H1, &H0, &HB9, &HB, &H0, &H0, &H1, &H0, &HC6, &H96}, Queued(Interf)(0))
        Assert.Equal(New Byte() {&HAA, &H0, &H1, &H0, &H0, &H0, &H4, &H3, &H2, &H1, &HE, &H0, &H18, &H4D, &H0, &H2, &H2, &H0, &HE9, &H3, &H0, &H0, &H5, &H0, &H0, &H0, &H66, &H43, &H9D, &H86}, Queued(Interf)(1))
    End Sub

    <Fact>
    Public Sub FloatsAreCodedAsLittleEndianSingles()
        Dim Interf As New RCC_Interface
        Panels.Add(Interf)

        Assert.Equal(230.0, Interf.Byte2Float(&H0, &H0, &H66, &H43))
        Assert.Equal(New Byte() {&H0, &H0, &H20, &HC0}, Interf.Float2Byte(-2.5F))
        Assert.Equal(New Byte() {&H0, &H0, &H0, &H0}, Interf.Float2Byte(0))
    End Sub

    <Fact>
    Public Sub MeteoWritesTheCorrectedValueToItsNode()
        Dim Meteo = StartPanel().Controls.OfType(Of RCC_RxMeteo_A)().Single()

        Meteo.ObjectValueModifikation(New RCC_Interface.RCC_Data With {.Address = "5;1001", .ValueFloat = 21.5F})

        Dim Node As New HBMeteo(Path.Combine(Root, "Meteo", "Outside"))
        Assert.Equal(42.0F, Node.ActValue)
        Assert.True(Node.LastUpdate > DateTime.Now.AddMinutes(-1))
    End Sub

    <Fact>
    Public Sub DirectorSendsTheValueSetInTheHouseButNotTheOneTheRccReports()
        Dim Panel = StartPanel()
        Dim Interf = Panel.Controls.OfType(Of RCC_Interface)().Single()
        Dim Director = Panel.Controls.OfType(Of RCC_Director_A)().Single()
        Dim Node As New HBDirector(Path.Combine(Root, "RCC", "Heating"))

        Node.ProcValue = 21.5F
        PumpUntil(Function() Queued(Interf).Count = 3, 5)

        Dim Frame = Queued(Interf).Last()
        Assert.Equal(2, Frame(15))
        Assert.Equal(New Byte() {&H0, &H0, &HAC, &H41}, Frame.Skip(24).Take(4).ToArray())
        Assert.Equal(21.5F, Node.ActValue)

        Director.ObjectValueModifikation(New RCC_Interface.RCC_Data With {.Address = "5;3001", .ValueFloat = 19.0F})
        PumpUntil(Function() Queued(Interf).Count > 3, 1.5)

        Assert.Equal(3, Queued(Interf).Count)
        Assert.Equal(19.0F, Node.ProcValue)
        Assert.Equal(19.0F, Node.ActValue)
    End Sub

    <Fact>
    Public Sub AReplyThatArrivesOverTwoTicksReachesItsModule()
        Using Rcc As New PlayedSerialDevice()
            ' The interface opens "COM" and the port setting, counted from the folder the tests run in.
            Dim PortSetting = "RccTest" & Guid.NewGuid().ToString("N")
            Dim Link = Path.Combine(Environment.CurrentDirectory, "COM" & PortSetting)
            symlink(Rcc.PortName, Link)
            Try
                Node("RCC1", "General", PortSetting)
                Dim Interf = StartPanel().Controls.OfType(Of RCC_Interface)().Single()
                Dim Position = GetType(RCC_Interface).GetField("ByteCrossing", BindingFlags.NonPublic Or BindingFlags.Instance)

                ' Object 1001 of device 5 answers 21.5 (a float, length 14); the first 20 bytes
                ' are read on one tick, the rest on a later one.
                Dim Reply As Byte() = {&HAA, &H0, &H5, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &HE, &H0, &H12, &H43, &H1, &H1, &H2, &H0, &HE9, &H3, &H0, &H0, &H5, &H0, &H0, &H0, &HAC, &H41, &HE1, &H11}
                Rcc.Write(Reply.Take(20).ToArray())
                PumpUntil(Function() CInt(Position.GetValue(Interf)) = 20, 5)
                Assert.Equal(20, CInt(Position.GetValue(Interf)))
                Rcc.Write(Reply.Skip(20).ToArray())
                PumpUntil(Function() CInt(Position.GetValue(Interf)) = 0, 5)

                Assert.Equal(42.0F, New HBMeteo(Path.Combine(Root, "Meteo", "Outside")).ActValue)
            Finally
                File.Delete(Link)
            End Try
        End Using
    End Sub

End Class
