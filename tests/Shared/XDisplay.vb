''' <summary>
''' An X display for the tests that draw controls (Mono's Windows Forms needs one): the display in
''' DISPLAY, or else an Xvfb of its own, started here and stopped when the tests are done. Test
''' projects that run at the same time may race for a display number; a start that loses the race
''' is tried again.
''' </summary>
Public Class XDisplayFixture
    Implements IDisposable

    Private Server As Process

    Public Sub New()
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")) Then StartServer()
    End Sub

    Private Sub StartServer()
        For Attempt As Integer = 1 To 5
            Dim Info As New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1024x768x24 -nolisten tcp")
            Info.UseShellExecute = False
            Info.RedirectStandardOutput = True
            Info.RedirectStandardError = True
            Server = Process.Start(Info)
            Server.BeginErrorReadLine()
            ' With -displayfd, Xvfb picks a free display and writes its number once it is ready.
            Dim Display As String = Server.StandardOutput.ReadLine()
            If Not String.IsNullOrWhiteSpace(Display) Then
                Environment.SetEnvironmentVariable("DISPLAY", ":" & Display.Trim())
                Return
            End If
            Server.WaitForExit()
            Threading.Thread.Sleep(200 * Attempt)
        Next
        Throw New InvalidOperationException("Xvfb did not start.")
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        If Server Is Nothing OrElse Server.HasExited Then Return
        Server.Kill()
        Server.WaitForExit()
        Server.Dispose()
    End Sub

End Class
