''' <summary>
''' Base class for the panels: they supply refresh and interval protocols and handle keys and
''' keyboard text. KeyboardOn is shared by all panels.
''' </summary>
Public MustInherit Class Panel_BaseClass
    Public GotoPanel As String


    Public Shared KeyboardOn As Boolean

    Public MustOverride Sub DisplayRefresh(ByRef Protocolls As ArrayList)
    Public MustOverride Sub DisplayInterval(ByRef Protocolls As ArrayList)

    Public MustOverride Sub KeyEvent(ByVal Key As Integer)
    Public MustOverride Sub KeyboardOutput(ByVal Output As String)
    Public MustOverride Function KBOutputRule(ByVal Input As String) As String

End Class
