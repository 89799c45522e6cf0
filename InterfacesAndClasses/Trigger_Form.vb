Imports System.IO

''' <summary>
''' The triggers of one node, one Trigger_Control per folder under "&lt;node&gt;/Triggers". Each control
''' checks its rule on its own timers while it is hosted here.
''' </summary>
Public Class Trigger_Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds one control per trigger folder of the node, in name order. A node without a
    ''' "Triggers" folder gets none.
    ''' </summary>
    Public Sub InitTriggers(ByVal Node As HouseBaseAccess)
        Dim TriggerRoot As String = Path.Combine(Node.HauseBasePath, "Triggers")
        If Not Directory.Exists(TriggerRoot) Then Return
        Dim Folders As String() = Directory.GetDirectories(TriggerRoot)
        Array.Sort(Folders, StringComparer.OrdinalIgnoreCase)
        For Each Folder As String In Folders
            TriggerPanel.Controls.Add(New Trigger_Control(New HouseBaseAccess(Folder)))
        Next
    End Sub

End Class
