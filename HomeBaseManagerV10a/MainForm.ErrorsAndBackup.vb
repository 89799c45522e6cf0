' Shows errors on the main form, stores global settings and copies the backup. A timer tick checks
' every registered error handler, shows each new error once, and turns a beep and an LED on or
' off. The settings controls write their values through _configAccess as soon as they change. The
' backup reads a file list in which each file name maps to a target folder. It copies the whole
' HousBaseRoot tree into each target and writes its progress to the list's bsChangeReport and
' biChangeCounter entries through AppendLog.
Imports System.Windows.Forms
Imports InterfacesAndClasses

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
#Region "Deklarationen"
    ''' <summary>
    ''' In the code shown, this is only read and changed by the manual backup button, which turns
    ''' "lokal" into "online".
    ''' </summary>
    Dim _pendingStatus As String
#End Region
    Public Function CheckApp(ByVal AppName As String) As Boolean
        ' Returns True whatever name is passed in.
        Dim o As Boolean = True
        Return o
    End Function
#Region "Fehlerbehandlung"

    ''' <summary>
    ''' The statics keep their values between ticks. The scan runs only when the counter goes past
    ''' 10, so on every 11th tick. The beep and the LED run on every tick, using the result of the
    ''' last scan.
    ''' </summary>
    Private Sub tmrError_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles CtrlTimer.Tick
        Try
            Static _reportedErrors As New Hashtable
            Static _tickCount As Integer
            Static _hasNewError As Boolean
            _tickCount += 1
            If _tickCount > 10 Then
                _tickCount = 0
                _hasNewError = False
                For Each key As Object In ErrorHandler.AllErrorHandlers.Keys
                    ' A key seen for the first time is added as not yet reported, so its first
                    ' error shows a box.
                    If Not _reportedErrors.Contains(key) Then _reportedErrors.Add(key, False)
                    If ErrorHandler.AllErrorHandlers(key).NewError Then
                        _hasNewError = True
                        ' An error that stays set shows its message box only once. The flag is
                        ' cleared when NewError goes false, so a later error on the same key shows
                        ' a box again.
                        If Not _reportedErrors(key) Then
                            _reportedErrors(key) = True
                            If CBErrInfo.Checked Then
                                ' Puts ": " at the start of every line after the first line of the
                                ' message.
                                MsgBox(Replace(ErrorHandler.AllErrorHandlers(key).ErrorMessage, vbCrLf, vbCrLf & ": "), MsgBoxStyle.Exclamation, ErrorHandler.AllErrorHandlers(key).ErrorSource)
                            End If
                        End If
                    Else
                        _reportedErrors(key) = False
                    End If
                Next
            End If
            ' The beep sounds on each tick while the last scan found an error, so up to 11 beeps
            ' between scans.
            If CBErrBeep.Checked And _hasNewError Then Beep()
            LEDMainErr.LEDValue = _hasNewError
        Catch ex As Exception
            _errorMonitor.RaiseError("tmrError_Tick", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub
    Private Sub UpdateCheckBoxColor(ByVal sender As Object, ByVal e As EventArgs) Handles CBErrBeep.CheckedChanged
        Try
            ' Tomato means the option is on and dark red means it is off.
            CBErrBeep.BackColor = IIf(CBErrBeep.Checked, Color.Tomato, Color.DarkRed)
        Catch ex As Exception
            _errorMonitor.RaiseError("chkErrorMSGBox_CheckedChanged", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub
    Private Sub UpdateExclusiveCheckBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles CBErrInfo.CheckedChanged
        Try
            CBErrInfo.BackColor = IIf(CBErrInfo.Checked, Color.Tomato, Color.DarkRed)
            ' Turning on message boxes turns off the beep. Turning on the beep has no effect on
            ' the message box option.
            If CBErrInfo.Checked Then CBErrBeep.Checked = False
        Catch ex As Exception
            _errorMonitor.RaiseError("chkErrorbeep_CheckedChanged", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub
#End Region
#Region "Global Settings"

    Private Sub WriteFirstFieldToLog(ByVal sender As Object, ByVal e As EventArgs) Handles BackupHour.ValueChanged
        Try
            ' Nothing is written until _configAccess is set. This also holds while the form loads
            ' the value into the control and so raises this event.
            If _configAccess IsNot Nothing Then _configAccess.WriteText("GlobalParameters.Installation", CStr(BackupHour.Value))
        Catch ex As Exception
            MsgBox("Fehler beim WriteText von txtInstallation" & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler")
        End Try
    End Sub
    Private Sub WriteSecondFieldToLog(ByVal sender As Object, ByVal e As EventArgs) Handles BackupMin.ValueChanged
        Try
            If _configAccess IsNot Nothing Then _configAccess.WriteText("GlobalParameters.RadioCode", CStr(BackupMin.Value))
        Catch ex As Exception
            MsgBox("Fehler beim WriteText von txtInstallation" & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler")
        End Try
    End Sub
    Private Sub WriteThirdFieldToLog(ByVal sender As Object, ByVal e As EventArgs) Handles BackupInterval.ValueChanged
        Try
            If _configAccess IsNot Nothing Then _configAccess.WriteText("GlobalParameters.ComputerUartNumber", CStr(BackupInterval.Value))
        Catch ex As Exception
            MsgBox("Fehler beim WriteText von txtInstallation" & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler")
        End Try
    End Sub
    Private Sub BrowseFolder(ByVal sender As Object, ByVal e As EventArgs) Handles BtBackupPath.Click
        Try
            ' The dialog starts at the path now shown. The dialog's result is not checked, so
            ' Cancel leaves that same path selected, and it is written back unchanged.
            BackupBrowserDialog.SelectedPath = LbBackupPath.Text
            BackupBrowserDialog.ShowDialog()
            If BackupBrowserDialog.SelectedPath <> "" Then
                LbBackupPath.Text = BackupBrowserDialog.SelectedPath
                If _configAccess IsNot Nothing Then _configAccess.WriteText("GlobalParameters.HousBaseRoot", LbBackupPath.Text)
            End If
        Catch ex As Exception
            MsgBox("Fehler beim WriteText von txtInstallation" & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler")
        End Try
    End Sub
#End Region
#Region "Update Files"
    Private Sub StartStatusTimer(ByVal sender As Object, ByVal e As EventArgs) Handles BackupManuell.Click
        Try
            ' Only the state "lokal" is changed; any other value is kept as it is.
            If _pendingStatus = "lokal" Then _pendingStatus = "online"
            BackupManuell.Enabled = False
            ' A 10 ms interval makes the timer's tick run almost at once, and the button stays
            ' disabled until some other code enables it again.
            BackupTimer.Interval = 10
            BackupTimer.Start()
        Catch ex As Exception
            MsgBox("Fehler beim Checken die Updates: " + ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler")
        End Try
    End Sub
    Private Sub RunBackup()
        Dim copiedCount As Integer
        Dim myNewAccess As InterfacesAndClasses.HouseBaseAccess = Nothing
        Try
            ' The file list sits under HousBaseRoot\Updates. It holds both the target folders and
            ' the report and log entries.
            myNewAccess = New InterfacesAndClasses.HouseBaseAccess(InterfacesAndClasses.GlobalParameters.HousBaseRoot & "\Updates\filelist.txt")
            ' Clears the report so that it shows only the result of this run.
            myNewAccess.WriteText("bsChangeReport", "")
            AppendLog("Schreibe Filliste", myNewAccess)
            Dim aktfile, otherwisefile As String
            ' Sorted by name as Windows lists them; Mono lists them in the file system's order.
            For Each Datei As Object In System.IO.Directory.GetFiles(myNewAccess.HauseBasePath, "*.*").OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase)
                ' Each file's name without extension is the key whose value in the file list gives
                ' a target folder. A file without an entry (such as the emptied "bsChangeReport")
                ' is skipped.
                aktfile = myNewAccess.ReadText(IO.Path.GetFileNameWithoutExtension(CStr(Datei)), "")
                If String.IsNullOrEmpty(aktfile) Then Continue For
                AppendLog("Starte Kopieren von: " & aktfile, myNewAccess)
                otherwisefile = GlobalParameters.HousBaseRoot
                ' Only the parent folder of the target must exist. Missing folders below it are
                ' created while copying.
                If IO.Directory.Exists(IO.Path.GetDirectoryName(aktfile)) Then
                    ' Copies the whole HousBaseRoot tree into every target in the list.
                    ' copiedCount adds up across all targets.
                    CopyDirectoryRecursive(otherwisefile, aktfile, copiedCount, myNewAccess)
                Else
                    myNewAccess.WriteText("bsChangeReport", "Verzeichniss nicht vorhanden")
                    AppendLog("Verzeichniss nicht vorhanden", myNewAccess)
                End If
            Next
            myNewAccess.WriteText("bsChangeReport", "Kopieren abgeschlossen!")
            AppendLog("Kopieren abgeschlossen!", myNewAccess)
            AppendLog("Es wurden " & CStr(copiedCount) & " Dateien kopiert.", myNewAccess)
        Catch ex As Exception
            ' Without the file list the error goes to the form's error pointer.
            If myNewAccess Is Nothing Then
                _errorMonitor.RaiseError("RunBackup", Err.Number, ex.ToString, ex.Source)
                Return
            End If
            ' An error here ends the whole run, so later entries in the file list are not copied.
            myNewAccess.WriteText("bsChangeReport", "Fehler")
            AppendLog("Fehler beim Kopieren: " & ex.ToString, myNewAccess)
        End Try
    End Sub
    ''' <summary>
    ''' Goes depth-first and does subfolders before the files of the current folder. Each call
    ''' catches its own errors, so a failure stops only the rest of that folder while the parent
    ''' call goes on.
    ''' </summary>
    Private Sub CopyDirectoryRecursive(ByRef akt As String, ByVal aktfile As String, ByRef copiedCount As Integer, ByRef myNewAccess As InterfacesAndClasses.HouseBaseAccess)
        Try
            Dim sourcefile, targetfile As String
            Dim folder As String
            For Each folder In System.IO.Directory.GetDirectories(akt)
                CopyDirectoryRecursive(folder, aktfile, copiedCount, myNewAccess)
            Next
            For Each thefile In System.IO.Directory.GetFiles(akt)
                sourcefile = thefile
                ' Swaps the root prefix for the target. Example: root C:\HB, source
                ' C:\HB\sub\a.txt, target D:\T gives D:\T\sub\a.txt.
                targetfile = aktfile & Mid(sourcefile, InterfacesAndClasses.GlobalParameters.HousBaseRoot.Length + 1)
                If Not IO.Directory.Exists(IO.Path.GetDirectoryName(targetfile)) Then CreateDirectory(IO.Path.GetDirectoryName(targetfile))
                ' Overwrites any existing file in the target.
                System.IO.File.Copy(sourcefile, targetfile, True)
                copiedCount += 1
            Next
        Catch ex As Exception
            myNewAccess.WriteText("bsChangeReport", "Fehler beim Kopieren")
            AppendLog("Fehler beim Kopieren: " & ex.ToString, myNewAccess)
        End Try
    End Sub
    Private Sub AppendLog(ByVal Stringtext As String, ByRef myNewAccess As InterfacesAndClasses.HouseBaseAccess)
        ' The log is kept in the file list under biChangeCounter. The newest entry goes on top.
        Dim al As String = myNewAccess.ReadText("biChangeCounter", "")
        al = Now.ToString("dd.MM.yyyy HH:mm:ss") & ": " & Stringtext & vbNewLine & al
        ' Keeps only the first 10000 characters, which drops the oldest entries. Shorter text
        ' stays whole.
        al = Mid(al, 1, 10000)
        myNewAccess.WriteText("biChangeCounter", al)
    End Sub

    Public Sub CreateDirectory(ByVal dir As String)
        Try
            ' Creates the missing parent folders first, from the top down, before the folder
            ' itself.
            If Not System.IO.Directory.Exists(IO.Path.GetDirectoryName(dir)) Then CreateDirectory(IO.Path.GetDirectoryName(dir))
            System.IO.Directory.CreateDirectory(dir)
        Catch ex As Exception
            _errorMonitor.RaiseError("CreateDirectory", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub
#End Region
End Class
