Imports System.IO
Imports InterfacesAndClasses

Namespace Global.Log

    ''' <summary>
    ''' The Log page: the event log of the HouseBase data root ("log\EventLog" of the root node,
    ''' newest entry first, as HouseBaseNode.WriteEventLog writes it).
    ''' </summary>
    Public Class LogMainPanel
        Inherits UserControl

        Private ReadOnly LogText As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False}

        Public Sub New()
            Controls.Add(LogText)
        End Sub

        ''' <summary>
        ''' Reads the event log again.
        ''' </summary>
        Public Sub LogUpdate()
            LogText.Text = New HouseBaseAccess(GlobalParameters.HousBaseRoot).ReadText(Path.Combine("log", "EventLog"), "")
        End Sub

    End Class

End Namespace
