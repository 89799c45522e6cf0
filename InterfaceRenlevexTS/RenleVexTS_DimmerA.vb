' Partial user control acting as a dimmer module, driven through the IModule Start routine. Start
' opens a house-base entry, reads its settings with defaults, and parses a three-part dimmer
' address into channel, module and register indices. From these it derives a command register and
' a dimmer register, registers RecieveProto with the parent communication object for the command
' register, and requests an update. The designer fields are the labels, LEDs and timers that Start
' fills in and switches on. The timers and the file watcher are enabled only inside Start.
Option Explicit On

Imports InterfacesAndClasses
Imports InterfacesAndClasses2
Imports Rappo
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class RenleVexTS_DimmerA
    Inherits System.Windows.Forms.UserControl
    Implements ModuleFilter.IModule

#Region " Windows Form Designer generated code "
    Friend WithEvents BtDimPerSecUp As System.Windows.Forms.Label
    Friend WithEvents TxValIn As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxRegister As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LedRegErr As InterfacesAndClasses.LED
    Friend WithEvents LedIn As InterfacesAndClasses.LED
    Friend WithEvents RegisterResetTimer As System.Timers.Timer
    ''' <summary>
    ''' Shared by every instance of the control; Start calls its Start first, and caught exceptions
    ''' are reported through its RaiseError with code "30".
    ''' </summary>
    Private Shared ProgramPointer As New InterfacesAndClasses.ErrorPointer("13", "RenleVexTS_DimmerA")
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Value As System.Windows.Forms.Label
    Friend WithEvents ImageListValue As System.Windows.Forms.ImageList
    Friend WithEvents Lable22 As System.Windows.Forms.Label
    Friend WithEvents LedOut As InterfacesAndClasses.LED
    Friend WithEvents LedDataRead As InterfacesAndClasses.LED
    Friend WithEvents LedDataWrite As InterfacesAndClasses.LED
    Friend WithEvents LedErr As InterfacesAndClasses.LED
    Friend WithEvents DBName As System.Windows.Forms.Label
    Friend WithEvents DBPath As System.Windows.Forms.Label
    Friend WithEvents DBAttributes As System.Windows.Forms.Label
    Friend WithEvents ValuePic As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AutoOffTime As System.Windows.Forms.Label
    Friend WithEvents FileSystemWatchTimer As System.Timers.Timer
    Private WithEvents AutoOffTimer As System.Timers.Timer
    Friend WithEvents CMOnOff As System.Windows.Forms.ContextMenu
    Friend WithEvents MCOnOff_On As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_Off As System.Windows.Forms.MenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EmgOff As System.Windows.Forms.CheckBox
    Friend WithEvents MainSDom As System.Windows.Forms.DomainUpDown
    Friend WithEvents ProgressValue As InterfacesAndClasses.Progress
    Friend WithEvents MCOnOff_10 As System.Windows.Forms.MenuItem

#End Region

#Region "Constructor"
    Dim ModulText As String
    Dim MyHouseBase As HouseBaseAccess
    Dim ParentUnit As Object

    Public ModulValue As Integer
    Public UpdateNow As Boolean
    Dim OffTime As Integer
    Dim DimTime As Integer
    Dim COMMAND_FaktorDimmer As Byte
    Dim MyIndex As Object
    Dim COMMAND_DIMM As Integer
    Dim REG_Dimmer As Integer
    Dim DimA As String
    Dim kan, modu, reg As Integer
    Dim TimeForOn As Integer

    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object) Implements ModuleFilter.IModule.Start
        ProgramPointer.Start()
        Try
            MyHouseBase = New HouseBaseAccess(HouseBasePath)
            ParentUnit = ComInterface
            DBName.Text = IO.Path.GetFileName(HouseBasePath)

            ' Mid is 1-based, so starting at the root length plus one drops the HousBaseRoot
            ' prefix; with a root of 10 characters, the display keeps characters 11 onward.
            DBPath.Text = Microsoft.VisualBasic.Mid(HouseBasePath, GlobalParameters.HousBaseRoot.Length + 1)

            DBAttributes.Text = MyHouseBase.ListAll()

            'NOW THE CONTROL SPECIFIC CODING
            'Display Module Name

            Title.Text = MyHouseBase.ReadText("Title", DBName.Text)

            ' Val reads only the leading numeric part, so text that is not a number gives a
            ' DimTime of 0.
            DimTime = CInt(Val(MyHouseBase.ReadText("DimInterval", "20")))

            ' Writes the setting back whenever it reads as "1", so the entry holds an explicit
            ' value even when only the default applied.
            If MyHouseBase.ReadText("EmgOffActive", "1") = "1" Then
                MyHouseBase.WriteText("EmgOffActive", "1")
            End If
            If MyHouseBase.ReadText("EmgOffActive", "1") = "1" Then
                MyHouseBase.WriteText("EmgOffActive", "1")
            End If

            ' The address is read as a channel digit (1–2), a module letter A–H and a register
            ' number (1–16); an out-of-range part turns Ads1 red, but parsing continues with the
            ' value as read.
            DimA = MyHouseBase.ReadText("DimA", "A21")
            Ads1.Text = DimA
            kan = CInt(Val((Mid(DimA, 1, 1))))
            If kan > 2 Or kan < 1 Then Ads1.Backcolor = Color.Red
            ' Each part is turned zero-based here and below, before it is used in the register
            ' arithmetic.
            kan -= 1
            modu = InStr("ABCDEFGH", Microsoft.VisualBasic.Mid(DimA.ToUpper(), 2, 1))
            If modu < 1 Then Ads1.Backcolor = Color.Red
            modu -= 1

            reg = CInt(Val((Microsoft.VisualBasic.Mid(DimA, 3))))
            If reg > 16 Or reg < 1 Then Ads1.Backcolor = Color.Red
            reg -= 1

            ' Example: address "2B3" gives kan 1, modu 1, reg 2, so COMMAND_DIMM = 256+1+2+8+64 =
            ' 331 and REG_Dimmer = 6300+1+256+2+8+64 = 6631.
            COMMAND_DIMM = 256 + 1 + reg + (modu * 8) + (kan * 64)
            REG_Dimmer = 6300 + 1 + 128 + 128 + reg + (modu * 8) + (kan * 64)
            TxRegister.Text = "from " & CStr(COMMAND_DIMM) & " to " & CStr(REG_Dimmer)

            ' A failed registration only lights the error LED; the update request and the rest of
            ' Start still run.
            If Not ParentUnit.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_OR, COMMAND_DIMM, New RecDeleg(AddressOf RecieveProto)) Then

                LedRegErr.LEDValue = True
            End If
            ParentUnit.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_OR, COMMAND_DIMM)

            UpdateNow = True
            UpdateControl()

            TimeForOn = CInt(Val(MyHouseBase.ReadText("TimeForOn", "0")))

            FileSystemWatchTimer.Enabled = True
            FileSystemWatcher.Path = MyHouseBase.HauseBasePath
            FileSystemWatcher.EnableRaisingEvents = True

            ' Register Change Check
            RegisterResetTimer.Interval = (CDbl(Val(MyHouseBase.ReadText("RegUpdateCycleTime_in_Sec", "120"))) + 30) * 1000
            ' The interval set just above is the configured cycle plus 30 seconds, in
            ' milliseconds; the default of 120 gives 150000 ms.
            RegisterResetTimer.Enabled = True


            'Not more but not less is all right
            AutoOffTimer.Enabled = True

            'Not more but not less is all right
            BusUpdateTimer.Interval = (65.0F + Int(Rnd() * 30.0F)) * 1000.0F
            ' Int(Rnd()*30) yields 0 to 29, so the interval set just above falls between 65000 and
            ' 94000 ms.
            BusUpdateTimer.Enabled = True

        Catch EX As Exception

            ' If the HouseBaseAccess constructor failed, MyHouseBase is Nothing and the path is
            ' used in place of the entry name.
            ProgramPointer.RaiseError("30", Err.Number, EX.ToString, EX.Source & " " & If(MyHouseBase Is Nothing, HouseBasePath, MyHouseBase.EntryName) & " " & If(MyHouseBase Is Nothing, HouseBasePath, MyHouseBase.EntryName))

        End Try
    End Sub
#End Region

End Class
