''' <summary>
''' Shows a countdown that starts at 99 and closes the form when it reaches zero, with the timer
''' started only once the form is shown. One link ends the countdown early, another opens a web page
''' and exits the application, and resizing keeps Panel centred.
''' </summary>
Public Class Fehler
    Public Time As Integer = 99
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' End stops the whole application, not just this form.
        System.Diagnostics.Process.Start("http://www.vendor.example", "")
        End
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        Time -= 1
        TxTime.Text = "Dieses Fenster wird in " & CStr(Time) & " Sekunden geschlossen."
        ' If LinkLabel2 has set Time to 0, the next tick makes it -1, so the check uses <= to
        ' still close.
        If Time <= 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub Fehler_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub Fehler_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TxTime.Text = "Dieses Fenster wird in " & CStr(Time) & " Sekunden geschlossen."
        Timer.Start()
    End Sub

    Private Sub Fehler_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Example: a height of 300 and a Panel height of 100 give Top = 100.
        Panel.Top = (Me.Height - Panel.Height) / 2
        Panel.Left = (Me.Width - Panel.Width) / 2
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' The form does not close here; the next Timer tick closes it.
        Time = 0
    End Sub
End Class
