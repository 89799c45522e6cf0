' Stands for the device-interface panels and add-on modules that HomeBase Manager (213) creates
' and that no part of the tree holds: their devices, servers and programs can't be had here. Each
' stand-in holds only the members the manager calls and shows, in its tab, that it is a stand-in.

''' <summary>
''' The common stand-in: a label that names the missing library and what it was started with.
''' </summary>
Public Class StandInPanel
    Inherits UserControl

    Private ReadOnly Info As New Label

    Public Sub New()
        Info.Dock = DockStyle.Fill
        Info.Text = Me.GetType().FullName & ": stand-in, the library is not in the tree."
        Controls.Add(Info)
    End Sub

    ''' <summary>
    ''' The device panels' start: data root, interface folder name and, for some, the DEVICE value
    ''' or a flag.
    ''' </summary>
    Public Sub Start(ByVal HouseBasePath As String, ByVal Name As String, Optional ByVal Device As Object = Nothing)
        Info.Text &= vbNewLine & HouseBasePath & " | " & Name & If(Device Is Nothing, "", " | " & Device.ToString())
    End Sub

    ''' <summary>
    ''' The add-on modules' start.
    ''' </summary>
    Public Sub Start()
    End Sub

    ''' <summary>
    ''' Called on the serial and network panels before Start; a stand-in logs nothing.
    ''' </summary>
    Public Sub setLogChkBox()
    End Sub

End Class
