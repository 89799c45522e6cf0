Imports InterfacesAndClasses

' The parts of MainForm its other files use but don't hold: the constructor, the add-on panels,
' the timer handlers of the backup and the licence data, and the resize layout.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' LoadDevicePanels places each add-on module into one of these panels, one in each of the seven
    ' numbered add-on pages.
    Friend Panel19 As New Panel With {.Dock = DockStyle.Fill}
    Friend Panel34 As New Panel With {.Dock = DockStyle.Fill}
    Friend Panel20 As New Panel With {.Dock = DockStyle.Fill}
    Friend Panel31 As New Panel With {.Dock = DockStyle.Fill}
    Friend Panel22 As New Panel With {.Dock = DockStyle.Fill}
    Friend Panel1 As New Panel With {.Dock = DockStyle.Fill}
    Friend Panel30 As New Panel With {.Dock = DockStyle.Fill}

    ''' <summary>
    ''' Takes the "SunPosition" text HandleFormLoad reads; no page shows it.
    ''' </summary>
    Friend txtCry As New TextBox

    Friend WithEvents CPPS_Timer As New System.Windows.Forms.Timer With {.Interval = 60000}

    Public Sub New()
        InitializeComponent()
        Ground_Page1.Controls.Add(Panel19)
        Ground_Page2.Controls.Add(Panel34)
        Ground_Page3.Controls.Add(Panel20)
        Ground_Page4.Controls.Add(Panel31)
        Ground_Page5.Controls.Add(Panel22)
        Ground_Page6.Controls.Add(Panel1)
        Ground_Page7.Controls.Add(Panel30)
    End Sub

    ''' <summary>
    ''' Copies the data root to the targets in "Updates\filelist.txt" (RunBackup): once on the
    ''' timer's first tick after the start, and after each press of BackupManuell
    ''' (StartStatusTimer), which stays disabled until the copy is done.
    ''' </summary>
    Private Sub BackupTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles BackupTimer.Tick
        BackupTimer.Stop()
        RunBackup()
        BackupManuell.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks the licence check again and writes its serial number to the data root, as the start
    ''' does. Without a licence it is 0, and the program stays the free version.
    ''' </summary>
    Private Sub CPPS_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles CPPS_Timer.Tick
        Try
            Dim k As New HouseBaseAccess(GlobalParameters.HousBaseRoot)
            k.WriteText("CPPS-Serial", New CPPS().GetSerialNr)
        Catch ex As Exception
            _errorMonitor.RaiseError("CPPS_Timer_Tick", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Fits the main tabs between the top panel and the status bar.
    ''' </summary>
    Private Sub MainForm_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        MainTab.SetBounds(0, TopPanel.Bottom + 2, ClientSize.Width, StatusBarMain.Top - TopPanel.Bottom - 2)
    End Sub

End Class
