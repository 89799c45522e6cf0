Imports InterfacesAndClasses

''' <summary>
''' One HS485 dimmer channel, shown for its HouseBase dimmer node (Actors\Dimmer\...). The node's
''' Address is the HS485 module's bus address (hex digits), Address_Channel the module's actor
''' number. A new ProcValue (0-255, from the site or the value menu) goes to the module in steps
''' of DimStep, one each DimTimer tick at the DimSpeed the menu sets; the module's
''' acknowledgement writes ActValue, and BusUpdateTimer asks the module for its level now and then.
''' LEDNoAck is lit from each frame sent until the module acknowledges.
''' </summary>
Partial Public Class HS485Modul_DimmerA

    Private Shared ErrPointer As New ErrorPointer("HS485Modul_DimmerA", "HS485Modul_DimmerA.vb")

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Value As System.Windows.Forms.Label
    Friend WithEvents DBName As System.Windows.Forms.Label
    Friend WithEvents DBPath As System.Windows.Forms.Label
    Friend WithEvents DBAttributes As System.Windows.Forms.Label
    Friend WithEvents CMOnOff As System.Windows.Forms.ContextMenu
    Friend WithEvents MCOnOff_Off As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_10 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_20 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_30 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_40 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_50 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_60 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_On As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' The HS485 commands: set an actor (sensor, actor, level) and ask for an actor's state.
    ''' </summary>
    Private Const SetActor As Byte = &H73
    Private Const GetState As Byte = &H53
    Private Const DimStep As Integer = 16

    Dim MyHouseBase As HouseBaseAccess
    Dim Interf As HS485_Interface
    Dim ModuleAddress As UInteger
    Dim Actor As Byte
    ''' <summary>
    ''' The level shown: ActValue at the start, then what the module acknowledges.
    ''' </summary>
    Public ModulValue As Integer
    Dim SendValue As Integer
    Dim TargetValue As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object)
        ErrPointer.Start()
        Try
            MyHouseBase = New HouseBaseAccess(HouseBasePath)
            Interf = ComInterface
            DBName.Text = IO.Path.GetFileName(HouseBasePath)
            DBPath.Text = Mid(HouseBasePath, GlobalParameters.HousBaseRoot.Length + 1)
            DBAttributes.Text = MyHouseBase.ListAll()
            Title.Text = MyHouseBase.ReadText("Description", DBName.Text)

            ' An address that does not read as a number only turns its label red.
            Ads1.Text = MyHouseBase.ReadText("Address", "").Trim
            If Not UInteger.TryParse(Ads1.Text, Globalization.NumberStyles.HexNumber, Nothing, ModuleAddress) Then Ads1.BackColor = Color.Red
            Ads2.Text = MyHouseBase.ReadText("Address_Channel", "0").Trim
            If Not Byte.TryParse(Ads2.Text, Actor) Then Ads2.BackColor = Color.Red
            Interf.Register(ModuleAddress, New HS485_Interface.RecDeleg(AddressOf RecieveProto))

            SetSpeed(MyHouseBase.ReadText("DimSpeed", "Fast"))
            SendValue = MyHouseBase.ReadIntegerText("ActValue", 0)
            ShowValue(SendValue)
            TakeProcValue()

            FileSystemWatcher.Path = MyHouseBase.HauseBasePath
            FileSystemWatcher.EnableRaisingEvents = True
            BusUpdateTimer.Enabled = True
        Catch ex As Exception
            ErrPointer.RaiseError("Start", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the data of the module's acknowledgement: the answer to the state query holds the
    ''' level, a bare acknowledgement confirms the level sent.
    ''' </summary>
    Public Sub RecieveProto(ByVal Data() As Byte)
        LEDNoAck.LEDValue = False
        Dim Level As Integer = If(Data.Length > 0, Data(0), SendValue)
        MyHouseBase.WriteText("ActValue", CStr(Level))
        ShowValue(Level)
    End Sub

    Private Sub ShowValue(ByVal Level As Integer)
        ModulValue = Level
        Value.Text = CStr(Level)
    End Sub

    ''' <summary>
    ''' Starts the steps towards ProcValue (limited to 0-255).
    ''' </summary>
    Private Sub TakeProcValue()
        TargetValue = Math.Max(0, Math.Min(255, MyHouseBase.ReadIntegerText("ProcValue", 0)))
        DimTimer.Enabled = TargetValue <> SendValue
        LedDimPerSec.LEDValue = DimTimer.Enabled
    End Sub

    Private Sub DimTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles DimTimer.Elapsed
        If Math.Abs(TargetValue - SendValue) <= DimStep Then
            SendValue = TargetValue
        Else
            SendValue += Math.Sign(TargetValue - SendValue) * DimStep
        End If
        TxSendValue.Text = CStr(SendValue)
        LEDNoAck.LEDValue = True
        Interf.Send(ModuleAddress, New Byte() {SetActor, 0, Actor, CByte(SendValue)})
        DimTimer.Enabled = SendValue <> TargetValue
        LedDimPerSec.LEDValue = DimTimer.Enabled
    End Sub

    Private Sub BusUpdateTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BusUpdateTimer.Tick
        LEDNoAck.LEDValue = True
        Interf.Send(ModuleAddress, New Byte() {GetState, Actor})
    End Sub

    Private Sub FileSystemWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher.Changed, FileSystemWatcher.Created
        If e.Name.Equals("ProcValue.txt", StringComparison.OrdinalIgnoreCase) Then TakeProcValue()
    End Sub

    ''' <summary>
    ''' The level items' texts are their percentages ("Aus" reads as 0); "An" is full on.
    ''' </summary>
    Private Sub MCOnOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MCOnOff_Off.Click, MCOnOff_10.Click, MCOnOff_20.Click, MCOnOff_30.Click, MCOnOff_40.Click, MCOnOff_50.Click, MCOnOff_60.Click, MCOnOff_70.Click, MCOnOff_80.Click, MCOnOff_90.Click, MCOnOff_On.Click
        Dim Percent As Integer = If(sender Is MCOnOff_On, 100, CInt(Val(sender.Text)))
        MyHouseBase.WriteText("ProcValue", CStr(Percent * 255 \ 100))
        TakeProcValue()
    End Sub

    Private Sub MCOnOff_Speed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MCOnOff_VeryFast.Click, MCOnOff_Fast.Click, MCOnOff_Med.Click, MCOnOff_Slow.Click
        Dim Speed As String = SpeedNames(Array.IndexOf(SpeedItems(), sender))
        SetSpeed(Speed)
        MyHouseBase.WriteText("DimSpeed", Speed)
    End Sub

    Private Shared ReadOnly SpeedNames() As String = {"VeryFast", "Fast", "Med", "Slow"}
    Private Shared ReadOnly SpeedIntervals() As Double = {25, 50, 100, 200}

    Private Function SpeedItems() As MenuItem()
        Return {MCOnOff_VeryFast, MCOnOff_Fast, MCOnOff_Med, MCOnOff_Slow}
    End Function

    ''' <summary>
    ''' Checks the speed item named (an unknown name checks none and keeps the interval) and sets
    ''' the time in ms between two steps.
    ''' </summary>
    Private Sub SetSpeed(ByVal Name As String)
        For i As Integer = 0 To SpeedNames.Length - 1
            SpeedItems()(i).Checked = SpeedNames(i).Equals(Name, StringComparison.OrdinalIgnoreCase)
            If SpeedItems()(i).Checked Then DimTimer.Interval = SpeedIntervals(i)
        Next
    End Sub

End Class
