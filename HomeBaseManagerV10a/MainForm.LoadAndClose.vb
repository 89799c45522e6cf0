' Handles startup and shutdown of the main window. On load it allows only one running copy and
' reads a settings file next to the executable to set the root and template paths. It then opens
' the HouseBase database, starts timers, error and status handling, loads device panels and fills
' the backup controls. The settings must be read first, because everything after it uses
' HousBaseRoot. On closing, the iRTrans panels in Panels are closed, and then the process ends.
Imports InterfacesAndClasses
Imports InterfacesAndClasses2
Imports Interface_iRTrans
Imports System.Xml.XPath
Imports System.IO
Imports System.Threading
Imports System.Xml
Imports Alarm_Functions
Imports System.Deployment.Application
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Net.Sockets

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Dim _errorMonitor As New InterfacesAndClasses.ErrorPointer("HOMEbase-Manager", "MainForm")

    Dim _configAccess As HouseBaseAccess

    Public Panels As New Hashtable
    Dim _rootAccess As HouseBaseAccess

    ''' <summary>
    ''' Runs on FormClosing, before HandleFormClosed ends the process. Only entries that are
    ''' iRTrans_Mainpanel are closed, and any other panel type is left as it is.
    ''' </summary>
    Private Sub CloseAllPanels(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        For Each p As Object In Panels.Values
            If TypeOf (p) Is iRTrans_Mainpanel Then
                CType(p, iRTrans_Mainpanel).Close()
            End If
        Next

    End Sub

    ''' <summary>
    ''' End stops the whole application at once, so any cleanup has to happen in FormClosing first.
    ''' </summary>
    Private Sub HandleFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub


    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' UBound of the array of processes with this name is the count minus one. One copy gives 0
        ' and two copies give 1, so any value above 0 means another instance is already running.
        Dim Anzahl As Integer = UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName))
        If Anzahl > 0 Then
            MsgBox("Es kann nur eine Instanz des Programms '" & System.Diagnostics.Process.GetCurrentProcess.ProcessName & "' gestartet werden!")
            End
        End If

        ErrorHandler.StatusPage = TabStatus

        'Zusätzliche Einstellungen laden
        Dim Settings As String = My.Application.Info.DirectoryPath & "/" & My.Application.Info.AssemblyName & ".exe.HomeBase"
        Try
            Dim file As System.IO.StreamReader
            file = New System.IO.StreamReader(Settings, System.Text.Encoding.Default)
            Dim s As String
            For Each s In Split(file.ReadToEnd, vbNewLine)
                ' The split gives at most two parts, so "HomeBase_Root:C:\Data" yields the key
                ' "HomeBase_Root" and the value "C:\Data", and later colons stay in the value.
                Dim parts() As String = Split(s, ":", 2)
                ' This makes sure parts(1) exists on a line with no colon. There it is Nothing, so
                ' the line's value is Nothing.
                ReDim Preserve parts(2)
                ' Keys are compared trimmed and lower-cased, but values are used untrimmed.
                ' Unknown keys are ignored.
                Select Case parts(0).ToLower.Trim

                    Case "HomeBase_Root".ToLower
                        GlobalParameters.HousBaseRoot = parts(1)
                        HouseBaseData.GlobalParameters.HouseBaseRoot = parts(1)
                        GlobalParameters.ScriptRunner = New Global.ScriptRunner.ScriptRunnerService()

                    Case "HomeBase_Templates".ToLower
                        GlobalParameters.TemplatePath = parts(1)
                        HouseBaseData.GlobalParameters.TemplatesRoot = parts(1)
                End Select

            Next
            file.Close()
        Catch ex As Exception
            ' Any failure, including a missing settings file, shows a message and ends the
            ' program.
            MsgBox("Error loading Data from '" & Settings & "'", MsgBoxStyle.Critical, "Error!")
            End
        End Try


        _errorMonitor.Start()

        'Datenbank öffnen
        _rootAccess = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "/HouseBase.mdb")

        'Start Status/Error Timer
        CtrlTimer.Interval = 10000 '10sec
        CtrlTimer.Start()

        'Load Error handler and statuspage
        Try

            ' These ErrorPointer objects are only started and then released.
            Dim ErrorLoader As New ErrorPointer("Loading Errors", "Errors started")
            ErrorLoader.Start()
            ErrorLoader = Nothing

            Dim EL As New ErrorPointer("Loading Status", "Status started")
            EL.Start()
            EL = Nothing

            Status.Start(GlobalParameters.HousBaseRoot)

            LogMainPanel1.LogUpdate()
            Call LoadDevicePanels()

            _configAccess = New HouseBaseAccess(GlobalParameters.HousBaseRoot & "/HouseBase.mdb")
            BackupHour.Value = Val(_configAccess.ReadText("GlobalParameters.Installation", "Geo. Lage Breite"))
            BackupMin.Value = Val(_configAccess.ReadText("GlobalParameters.RadioCode", "Geo. Lage Länge"))
            ' The value is clamped to 1..60 before it reaches BackupInterval. For example, 0 or
            ' non-numeric text gives 1, and 75 gives 60.
            Dim I As Integer = Val(_configAccess.ReadIntegerText("GlobalParameters.ComputerUartNumber", False))
            If I < 1 Then I = 1
            If I > 60 Then I = 60
            BackupInterval.Value = I
            txtCry.Text = _configAccess.ReadText("SunPosition", "Encrypt")

            CPPS_Timer.Start()

            MainForm_Resize(Nothing, Nothing)

            Dim k As HouseBaseAccess

            ' This connection is opened on the root folder itself, not on the .mdb file.
            k = New HouseBaseAccess(GlobalParameters.HousBaseRoot)

            Dim p As String = My.Application.Info.DirectoryPath & "/CPPS.xml"
            ' CPPS.xml is copied into the store only when the file exists.
            If IO.File.Exists(p) Then
                k.WriteText("CPPS", IO.File.ReadAllText(p))
            End If

            Dim Z As New CPPS
            k.WriteText("CPPS-Serial", Z.GetSerialNr)


            Try
                ' Sets HibernateTimeout to 300*60 = 18000 as a DWORD. Failures such as missing
                ' rights are ignored.
                Call RegistryHelper.GetRegistryKeyHKLM().OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Power", True).SetValue("HibernateTimeout", 300 * 60, RegistryValueKind.DWord)
            Catch ex As Exception

            End Try
            Try
                Call NetworkHelper.AddIncomingFirewallRule("HOMEbase-Manager", "Allow HOMEbase-Manager", ProtocolType.Tcp, Reflection.Assembly.GetEntryAssembly.Location, Nothing, Nothing)
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ' An error anywhere after reading the settings is reported here, and the remaining
            ' load steps are skipped.
            _errorMonitor.RaiseError("Error loading Main.vb<br>", Err.Number, ex.ToString, ex.Source)
        End Try

    End Sub

    ''' <summary>
    ''' End does not raise the form's closing events, so CloseAllPanels does not run on this path.
    ''' </summary>
    Public Sub Shutdown()
        End
    End Sub

End Class
