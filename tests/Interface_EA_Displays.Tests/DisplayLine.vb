''' <summary>
''' The display line a module is started on: it keeps each batch of lines the module sends.
''' </summary>
Public Class DisplayLine

    Public ReadOnly Sent As New List(Of String())

    Public Function LesenRecieved(ByVal FirstCode As Integer, ByVal Receiver As [Delegate]) As Boolean
        Return True
    End Function

    Public Sub ShowText(ByVal FirstCode As Integer, ByVal Lines As ArrayList)
        Sent.Add(Lines.Cast(Of String).ToArray())
    End Sub

    Public ReadOnly Property Last As String()
        Get
            Return Sent(Sent.Count - 1)
        End Get
    End Property

End Class
