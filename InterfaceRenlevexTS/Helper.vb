Imports InterfacesAndClasses

''' <summary>
''' The statistics the weather module keeps in its value nodes.
''' </summary>
Public Module Helper

    ''' <summary>
    ''' Keeps a series of the value over the period, sampled evenly (period / (slots - 1) apart,
    ''' newest first), and writes its mean to the node as "&lt;name&gt; &lt;period&gt; Mittel"; with
    ''' WithMinMax also its smallest and largest sample. A series without a node is not kept.
    ''' </summary>
    Public Sub CalcZeitraum(ByVal Value As Double, ByVal Name As String, ByVal Period As TimeSpan, ByVal Node As HouseBaseAccess, ByVal Series As ValueRecord(), ByVal WithMinMax As Boolean)
        If Node Is Nothing Then Exit Sub
        Dim Now As DateTime = DateTime.Now
        If Series(0).Timestamp = DateTime.MinValue OrElse (Now - Series(0).Timestamp).Ticks >= Period.Ticks \ (Series.Length - 1) Then
            Array.Copy(Series, 0, Series, 1, Series.Length - 1)
            Series(0).Value = Value
            Series(0).Timestamp = Now
        End If
        Dim Sum, Min, Max As Double
        Dim Count As Integer
        For Each Sample As ValueRecord In Series
            If Sample.Timestamp = DateTime.MinValue OrElse Now - Sample.Timestamp > Period Then Exit For
            If Count = 0 OrElse Sample.Value < Min Then Min = Sample.Value
            If Count = 0 OrElse Sample.Value > Max Then Max = Sample.Value
            Sum += Sample.Value
            Count += 1
        Next
        If Count = 0 Then Exit Sub
        Dim Label As String = Name & " " & PeriodText(Period)
        Node.WriteText(Label & " Mittel", Str(Math.Round(Sum / Count, 2)).Trim)
        If WithMinMax Then
            Node.WriteText(Label & " Min", Str(Min).Trim)
            Node.WriteText(Label & " Max", Str(Max).Trim)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the largest and smallest value ("Wert") of the node with the time they were seen, in
    ''' the given entries. Values outside Lowest..Highest are taken as faults and left out. Empty
    ''' entry names keep nothing. Steps is the scale step of the value and is not used here.
    ''' </summary>
    Public Sub CalcMinMax(ByVal Node As HouseBaseAccess, ByVal MaxName As String, ByVal MaxTimeName As String, ByVal MinName As String, ByVal MinTimeName As String, ByVal Lowest As Double, ByVal Highest As Double, ByVal Steps As Double)
        If Node Is Nothing OrElse MaxName = "" OrElse Not Node.ExistsText("Wert") Then Exit Sub
        Dim Value As Double = Val(Node.ReadText("Wert", "0"))
        If Value < Lowest OrElse Value > Highest Then Exit Sub
        If Not Node.ExistsText(MaxName) OrElse Value > Val(Node.ReadText(MaxName, "0")) Then
            Node.WriteText(MaxName, Str(Value).Trim)
            Node.WriteText(MaxTimeName, CStr(DateTime.Now))
        End If
        If Not Node.ExistsText(MinName) OrElse Value < Val(Node.ReadText(MinName, "0")) Then
            Node.WriteText(MinName, Str(Value).Trim)
            Node.WriteText(MinTimeName, CStr(DateTime.Now))
        End If
    End Sub

    Private Function PeriodText(ByVal Period As TimeSpan) As String
        If Period.TotalDays >= 1 Then Return CStr(CInt(Period.TotalDays)) & "d"
        If Period.TotalHours >= 1 Then Return CStr(CInt(Period.TotalHours)) & "h"
        Return CStr(CInt(Period.TotalSeconds)) & "s"
    End Function

End Module
