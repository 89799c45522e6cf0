''' <summary>
''' The script engine of the desktop parts. This part holds only the string helper the shared
''' controls use; the engine itself is added in its own files.
''' </summary>
Partial Public Class ScriptRunner

    ''' <summary>
    ''' Whether Text ends with Ending, compared without case when IgnoreCase is set. Nothing as
    ''' text ends with nothing.
    ''' </summary>
    Public Shared Function StringEndsWith(ByVal Text As String, ByVal Ending As String, ByVal IgnoreCase As Boolean) As Boolean
        If Text Is Nothing Then Return False
        Return Text.EndsWith(Ending, If(IgnoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal))
    End Function

End Class
