Imports InterfacesAndClasses

''' <summary>
''' The program's window: the door phone, on its settings beside the exe, and the SIP line server
''' with one log panel per line.
''' </summary>
Public Class MainWindow

    Friend ReadOnly SIPPhoneServer As New Alt_SIPPhoneServer

    Public Sub New()
        InitializeComponent()
        ' The door phone reads its settings on Load, so they are set before the window shows.
        DoorPhone.MyHacc = New HouseBaseAccess(Application.StartupPath)
        ' Channel ch logs to slot ch + 1; slot 0 stays empty.
        For i As Integer = 1 To SIPPhoneServer.Linecontrollers.Length - 1
            SIPPhoneServer.Linecontrollers(i) = New Alt_LineController
            SIPPhoneServer.Linecontrollers(i).Header.Text = "LINE " & i
            Panels.Controls.Add(SIPPhoneServer.Linecontrollers(i))
        Next
    End Sub

    Private Sub MainWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The door phone's OnConnect and OnDisConnect scripts run on the product's script engine.
        GlobalParameters.ScriptRunner = New Global.ScriptRunner.ScriptRunnerService
        SIPPhoneServer.Start()
    End Sub

    Private Sub MainWindow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SIPPhoneServer.Stop()
    End Sub

End Class
