''' <summary>
''' The script engine of the desktop parts and the older web pages. It hands every run and
''' evaluation on to the engine the program set as GlobalParameters.ScriptRunner (the C# engine
''' ScriptRunner.ScriptRunnerService), on the data root set with SetHBRoot or else the program's,
''' with Value and P1..P9 as VALUE and P1..P9. The device calls are the script's device functions.
''' </summary>
Partial Public Class ScriptRunner

    ''' <summary>
    ''' VALUE of the next runs and evaluations; Double.MinValue is none.
    ''' </summary>
    Public Value As Double = Double.MinValue

    Public P1 As String
    Public P2 As String
    Public P3 As String
    Public P4 As String
    Public P5 As String
    Public P6 As String
    Public P7 As String
    Public P8 As String
    Public P9 As String

    ''' <summary>
    ''' The error of the last text EvalLT could not evaluate.
    ''' </summary>
    Public LTError As String

    ''' <summary>
    ''' The object a gateway hands its script (e.g. the incoming message). IScriptRunner has no slot
    ''' for it, so it is kept here only.
    ''' </summary>
    Public ExternalFunctions As Object

    Private HBRoot As String

    ''' <summary>
    ''' Whether Text ends with Ending, compared without case when IgnoreCase is set. Nothing as
    ''' text ends with nothing.
    ''' </summary>
    Public Shared Function StringEndsWith(ByVal Text As String, ByVal Ending As String, ByVal IgnoreCase As Boolean) As Boolean
        If Text Is Nothing Then Return False
        Return Text.EndsWith(Ending, If(IgnoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal))
    End Function

    Public Sub SetHBRoot(ByVal Root As String)
        HBRoot = Root
    End Sub

    Private ReadOnly Property Root As String
        Get
            If String.IsNullOrEmpty(HBRoot) Then Return GlobalParameters.HousBaseRoot
            Return HBRoot
        End Get
    End Property

    ''' <summary>
    ''' Runs a script; an error in it ends the run.
    ''' </summary>
    Public Sub RunScript(ByVal Script As String)
        GlobalParameters.ScriptRunner.RunScriptInternal(Root, Nothing, Nothing, Script, Nothing, Value, P1, P2, P3, P4, P5, P6, P7, P8, P9)
    End Sub

    ''' <summary>
    ''' The value of an expression; an error is thrown.
    ''' </summary>
    Public Function Eval(ByVal Expression As String) As Object
        ' IScriptRunner.EvalInternal answers only True or False, so the engine's own Eval is called
        ' late bound for the value itself.
        Return CObj(GlobalParameters.ScriptRunner).Eval(Root, Expression, Value, P1, P2, P3, P4, P5, P6, P7, P8, P9)
    End Function

    ''' <summary>
    ''' The value of Text if it is an expression, else Text itself (its error in LTError).
    ''' </summary>
    Public Function EvalLT(ByVal Text As String) As Object
        Try
            Return Eval(Text)
        Catch ex As Exception
            LTError = ex.Message
            Return Text
        End Try
    End Function

#Region "Device calls"

    Private Shared Function Quote(ByVal Text As String) As String
        Return """" & Replace(Text, """", """""") & """"
    End Function

    Private Shared Function Num(ByVal Number As Double) As String
        Return Number.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub WakeUpOff(ByVal Name As String)
        RunScript("WakeUpOff " & Quote(Name))
    End Sub

    Public Sub WakeUpSnooze(ByVal Name As String, ByVal Minutes As Double)
        RunScript("WakeUpSnooze " & Quote(Name) & ", " & Num(Minutes))
    End Sub

    Public Sub ToggleRelais(ByVal Name As String)
        RunScript("ToggleRelais " & Quote(Name))
    End Sub

    Public Sub SetDimmerValue(ByVal Name As String, ByVal DimValue As Double, ByVal Speed As Integer)
        RunScript("SetDimmerValue " & Quote(Name) & ", " & Num(DimValue) & ", " & Speed)
    End Sub

    Public Sub DimmerOn(ByVal Name As String, ByVal Speed As Integer)
        RunScript("DimmerOn " & Quote(Name) & ", " & Speed)
    End Sub

    Public Sub DimmerOff(ByVal Name As String, ByVal Speed As Integer)
        RunScript("DimmerOff " & Quote(Name) & ", " & Speed)
    End Sub

    Public Sub ToggleDimmerX(ByVal Name As String, ByVal Speed As Integer)
        RunScript("ToggleDimmerX " & Quote(Name) & ", " & Speed)
    End Sub

    Public Sub DimmerRGBFarbe(ByVal Name As String, ByVal R As Integer, ByVal G As Integer, ByVal B As Integer, ByVal Speed As Integer)
        RunScript("DimmerRGBFarbe " & Quote(Name) & ", " & R & ", " & G & ", " & B & ", " & Speed)
    End Sub

    Public Sub SetShutterLamPos(ByVal Name As String, ByVal LamPos As Integer)
        RunScript("SetShutterLamPos " & Quote(Name) & ", " & LamPos)
    End Sub

    Public Sub SetShutterValue(ByVal Name As String, ByVal Height As Integer, ByVal LamPos As Integer)
        RunScript("SetShutterValue " & Quote(Name) & ", " & Height & ", " & LamPos)
    End Sub

    Public Sub ShutterUpStop(ByVal Name As String, ByVal Group As String, ByVal Mute As Boolean)
        RunScript("ShutterUpStop " & Quote(Name) & ", " & Quote(Group) & ", " & Mute)
    End Sub

    Public Sub ShutterDownStop(ByVal Name As String, ByVal Group As String, ByVal Mute As Boolean)
        RunScript("ShutterDownStop " & Quote(Name) & ", " & Quote(Group) & ", " & Mute)
    End Sub

    Public Sub ShutterTriState(ByVal Name As String, ByVal Group As String)
        RunScript("ShutterTriState " & Quote(Name) & ", " & Quote(Group))
    End Sub

    Public Sub SetDirectorPreset(ByVal Name As String)
        RunScript("SetDirectorPreset " & Quote(Name))
    End Sub

    Public Sub SetShutterGroupValue(ByVal Name As String, ByVal UpDownId As String, ByVal StopId As String)
        RunScript("SetShutterGroupValue " & Quote(Name) & ", " & Quote(UpDownId) & ", " & Quote(StopId))
    End Sub

#End Region

End Class
