''' <summary>
''' Prepends timestamped entries to TxLog and trims it to 64000 characters, so the oldest entries
''' drop off.
''' </summary>
Public Class Alt_LineController

    Public Sub log(ByVal Text As String)
        TxLog.Text = Now.ToString + Now.Millisecond.ToString + ": " + Text + vbNewLine + TxLog.Text
        TxLog.Text = Mid(TxLog.Text, 1, 64000)
    End Sub
End Class
