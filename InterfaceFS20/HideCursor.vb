''' <summary>
''' FS20 commands the store module sends to start a move.
''' </summary>
Public Class HideCursor

    ''' <summary>
    ''' FS20 command bytes "dim up" (&amp;H13) and "dim down" (&amp;H14) with the extension flag
    ''' (&amp;H20) set, as the caller appends one extension byte (the timer).
    ''' </summary>
    Public Class DimmMode
        Public Const MDimmUpAndStop As String = ChrW(&H33)
        Public Const MDimmDownAndStop As String = ChrW(&H34)
    End Class

End Class
