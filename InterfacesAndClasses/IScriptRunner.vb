''' <summary>
''' The script engine as the shared controls call it (GlobalParameters.ScriptRunner). EvalInternal
''' evaluates a rule with Value as the value under test; RunScriptInternal runs the script stored in
''' a property of a node.
''' </summary>
Public Interface IScriptRunner

    Function EvalInternal(ByVal HouseBaseRoot As String, ByVal Expression As String, ByVal Node As HouseBaseData.HBNode, ByVal Value As Double,
                          ByVal Arg5 As Object, ByVal Arg6 As Object, ByVal Arg7 As Object, ByVal Arg8 As Object, ByVal Arg9 As Object,
                          ByVal Arg10 As Object, ByVal Arg11 As Object, ByVal Arg12 As Object, ByVal Arg13 As Object) As Boolean

    Sub RunScriptInternal(ByVal HouseBaseRoot As String, ByVal Node As HouseBaseData.HBNode, ByVal PropName As String, ByVal Script As String,
                          ByVal Arg5 As Object, ByVal Value As Double, ByVal Arg7 As Object, ByVal Arg8 As Object, ByVal Arg9 As Object,
                          ByVal Arg10 As Object, ByVal Arg11 As Object, ByVal Arg12 As Object, ByVal Arg13 As Object, ByVal Arg14 As Object,
                          ByVal Arg15 As Object)

End Interface
