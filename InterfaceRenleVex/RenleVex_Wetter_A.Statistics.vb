Imports InterfacesAndClasses

''' <summary>
''' The members the other parts of this class use and that were missing: reading the stored
''' protocols into the series, the series and min/max statistics the calculation timer keeps, and
''' the rain and sun values it shows.
''' </summary>
Partial Public Class RenleVex_Wetter_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    ''' <summary>
    ''' Reads the protocol stored under the name in the node into the series: the stored value
    ''' becomes its newest sample, taken now. A missing entry leaves the series empty.
    ''' </summary>
    Private Sub GetParPro(ByVal Name As String, ByVal Node As HouseBaseAccess, ByVal Series As ValueRecord())
        If Not Node.ExistsText(Name) Then Exit Sub
        Series(0).Value = Val(Node.ReadText(Name, "0"))
        Series(0).Timestamp = DateTime.Now
    End Sub

    ''' <summary>
    ''' Keeps the value in the series over the period and writes the series' mean (with
    ''' WithMinMax also its smallest and largest sample) to the node; the RenleVex TS weather
    ''' module's CalcZeitraum (Helper.vb in part 221's assembly) does the work.
    ''' </summary>
    Private Sub AddSeriesValue(ByVal Value As Double, ByVal Name As String, ByVal Period As TimeSpan, ByVal Node As HouseBaseAccess, ByVal Series As ValueRecord(), ByVal WithMinMax As Boolean)
        CalcZeitraum(Value, Name, Period, Node, Series, WithMinMax)
    End Sub

    ''' <summary>
    ''' Keeps the largest and smallest reading ("Value", as WriteValue writes it) of the node with
    ''' the time they were seen, in the given entries. Readings outside Lowest..Highest are taken
    ''' as faults and left out. Steps is the scale step of the value and is not used here.
    ''' </summary>
    Private Sub WriteMinMax(ByVal Node As HouseBaseAccess, ByVal MaxName As String, ByVal MaxTimeName As String, ByVal MinName As String, ByVal MinTimeName As String, ByVal Lowest As Double, ByVal Highest As Double, ByVal Steps As Double)
        If Not Node.ExistsText("Value") Then Exit Sub
        Dim Value As Double = Val(Node.ReadText("Value", "0"))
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

    ''' <summary>
    ''' Shows the rain state of the last reading on the rain LED.
    ''' </summary>
    Private Sub CalculateRain()
        LedRegenPrg.LEDValue = _rainActive
    End Sub

    ''' <summary>
    ''' Shows the sun readings (south, west, east in Klux) and the daylight (Lux).
    ''' </summary>
    Private Sub UpdateSolarValues()
        TxV_SonneSued.Text = _measuredValue02.ToString("0.0")
        TxV_SonneWest.Text = _measuredValue03.ToString("0.0")
        TxV_SonneOst.Text = _measuredValue04.ToString("0.0")
        TxV_Tageslicht.Text = _luminanceValue.ToString("0")
    End Sub

End Class
