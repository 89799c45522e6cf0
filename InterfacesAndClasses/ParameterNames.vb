''' <summary>
''' The names of a node's properties (its .txt files in the HouseBase data root) that the
''' configuration pages read and write.
''' </summary>
Public NotInheritable Class ParameterNames
    Public Const AutoOffTime As String = "AutoOffTime"
    Public Const Description As String = "Description"
    Public Const DescriptionChanged As String = "DescriptionChanged"
    Public Const DeviceAddress As String = "DeviceAddress"
    Public Const Disabled As String = "Disabled"
    Public Const LastUpdate As String = "LastUpdate"
    Public Const PosP As String = "PosP"
    Public Const Proc As String = "Proc"
    Public Const Template As String = "Template"
    Public Const Type As String = "Type"
End Class
