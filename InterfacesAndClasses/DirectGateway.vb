Imports System.IO

''' <summary>
''' The direct gateway of one interface: scripts queue commands for the interface, and the
''' interface reports the values it has sent. Everything lives under the interface's node:
'''
'''   &lt;node&gt;/DirectGateway/InQueue/&lt;command&gt;/NodeName.txt   target of the command, e.g. "OR12"
'''   &lt;node&gt;/DirectGateway/InQueue/&lt;command&gt;/NumValue.txt   the value as a number (invariant form)
'''   &lt;node&gt;/DirectGateway/InQueue/&lt;command&gt;/StrValue.txt   the value as text
'''   &lt;node&gt;/DirectGateway/Values/&lt;NodeName&gt;.txt            the last value sent to that target
'''
''' One folder per queued command. Its name gives the queue order: the writer names it by the time
''' of queuing (yyyyMMddHHmmssfff and a suffix of its own), so the smallest name is the oldest
''' command. The interface takes commands one at a time and deletes each one it takes.
''' </summary>
Public Class DirectGateway

    ''' <summary>
    ''' One queued command.
    ''' </summary>
    Public Class C_Command
        Public NodeName As String
        Public NumValue As Double
        Public StrValue As String
    End Class

    Private ReadOnly GatewayPath As String

    Public Sub New(ByVal InterfaceNode As HouseBaseAccess)
        GatewayPath = Path.Combine(InterfaceNode.HauseBasePath, "DirectGateway")
    End Sub

    ''' <summary>
    ''' The folder of queued commands, created when missing.
    ''' </summary>
    Public Function GetInQueuePath() As String
        Dim InQueue As String = Path.Combine(GatewayPath, "InQueue")
        Directory.CreateDirectory(InQueue)
        Return InQueue
    End Function

    ''' <summary>
    ''' Takes the oldest queued command off the queue; Nothing when the queue is empty.
    ''' </summary>
    Public Function GetOutCommand() As C_Command
        ' A folder named with a leading "~" is a command still being written.
        Dim Folders As String() = Directory.GetDirectories(GetInQueuePath()).Where(Function(F) Not Path.GetFileName(F).StartsWith("~")).ToArray()
        If Folders.Length = 0 Then Return Nothing
        Array.Sort(Folders, StringComparer.Ordinal)
        Dim Entry As New HouseBaseAccess(Folders(0))
        Dim Command As New C_Command()
        Command.NodeName = Entry.ReadText("NodeName", "")
        Command.NumValue = Val(Entry.ReadText("NumValue", "0"))
        Command.StrValue = Entry.ReadText("StrValue", "")
        Directory.Delete(Folders(0), True)
        Return Command
    End Function

    ''' <summary>
    ''' Stores the value last sent to the target NodeName.
    ''' </summary>
    Public Sub InNumValue(ByVal NodeName As String, ByVal Value As Double)
        Call New HouseBaseAccess(Path.Combine(GatewayPath, "Values")).WriteText(NodeName, Value.ToString(Globalization.CultureInfo.InvariantCulture))
    End Sub

End Class
