''' <summary>
''' An X display for the tests that draw controls (Mono's Windows Forms needs one): the display in
''' DISPLAY, or else an Xvfb of its own, started here and stopped when the tests are done.
''' </summary>
Public Class XDisplayFixture
    Implements IDisposable

    Private ReadOnly Server As Process

    Public Sub New()
        If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")) Then Return
        Dim Info As New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1024x768x24 -nolisten tcp")
        Info.UseShellExecute = False
        Info.RedirectStandardOutput = True
        Info.RedirectStandardError = True
        Server = Process.Start(Info)
        Server.BeginErrorReadLine()
        ' With -displayfd, Xvfb picks a free display and writes its number once it is ready.
        Environment.SetEnvironmentVariable("DISPLAY", ":" & Server.StandardOutput.ReadLine().Trim())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Server Is Nothing Then Return
        Server.Kill()
        Server.WaitForExit()
        Server.Dispose()
    End Sub

End Class

<CollectionDefinition("X display")>
Public Class XDisplayCollection
    Implements ICollectionFixture(Of XDisplayFixture)
End Class
