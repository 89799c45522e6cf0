''' <summary>
''' The log of actions the modules take or observe, one line each in the event log of the
''' HouseBase root (GlobalParameters.HousBaseRoot).
''' </summary>
Public Class ActionLog

    Public Enum ActionType
        eDebug
        Remote
    End Enum

    ''' <summary>
    ''' Writes "&lt;type&gt; &lt;source&gt;: &lt;message&gt; &lt;detail&gt;" to the root's event log; the
    ''' log adds the time.
    ''' </summary>
    Public Shared Sub Log(ByVal Source As String, ByVal Type As ActionType, ByVal Message As String, ByVal Detail As String)
        Dim Line As String = Type.ToString() & " " & Source & ": " & Message
        If Not String.IsNullOrEmpty(Detail) Then Line &= " " & Detail
        Call New HouseBaseAccess(GlobalParameters.HousBaseRoot).WriteEventLog(Line)
    End Sub

End Class
