Imports InterfacesAndClasses

''' <summary>
''' The members the other parts of this class use and that were missing: the stores Start opens,
''' the parameters it reads, the value nodes the readings are written to, and the names and series
''' of the statistics the calculation timer keeps.
''' </summary>
Partial Public Class RenleVex_TS_Wetter_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

#Region "Stores and parameters"

    ''' <summary>
    ''' The module's node (readings' offset, display number and position) and the configuration
    ''' stores under it.
    ''' </summary>
    Private HB, HBKonfig As HouseBaseAccess
    Private HBSimKonfig, HBSimFloatKonfig, HBSimFKIAKonfig, HBSimFKVAKonfig, HBSimFKSGAKonfig, HBSimFKSGDKonfig, HBSimFKDAIKonfig As HouseBaseAccess

    ''' <summary>
    ''' The interface (RenleVexTS_Interface) the module registers its registers with.
    ''' </summary>
    Private TwiCOMServerCOMInterface As Object

    Private RegelzeitSetBack, RegelzeitSetBackNacht, WinkelGradalpha1, WinkelGradalpha2, ZeitabweichungRegelSchritt, BodenWaerme, KonfigWert7 As Double

    Private ParamA1_1, ParamA1_2, ParamA1_3, ParamA1_4, ParamA1_5, ParamA1_6, ParamA1_7, ParamA1_8 As Double
    Private ParamA2_1, ParamA2_2, ParamA2_3, ParamA2_4, ParamA2_5, ParamA2_6, ParamA2_7, ParamA2_8 As Double
    Private ParamA3_1, ParamA3_2, ParamA3_3, ParamA3_4, ParamA3_5, ParamA3_6, ParamA3_7, ParamA3_8 As Double
    Private ParamA4_1, ParamA4_2, ParamA4_3, ParamA4_4, ParamA4_5, ParamA4_6, ParamA4_7, ParamA4_8 As Double
    Private ParamA5_1, ParamA5_2, ParamA5_3, ParamA5_4, ParamA5_5, ParamA5_6, ParamA5_7, ParamA5_8 As Double
    Private ParamA6_1, ParamA6_2, ParamA6_3, ParamA6_4, ParamA6_5, ParamA6_6, ParamA6_7, ParamA6_8 As Double
    Private ParamB1_1, ParamB1_2, ParamB1_3, ParamB1_4, ParamB1_5, ParamB1_6, ParamB1_7 As Double
    Private ParamB2_1, ParamB2_2, ParamB2_3, ParamB2_4, ParamB2_5, ParamB2_6, ParamB2_7 As Double
    Private ParamB3_1, ParamB3_2, ParamB3_3, ParamB3_4, ParamB3_5, ParamB3_6, ParamB3_7 As Double
    Private ParamB4_1, ParamB4_2, ParamB4_3, ParamB4_4, ParamB4_5, ParamB4_6, ParamB4_7 As Double
    Private ParamB5_1, ParamB5_2, ParamB5_3, ParamB5_4, ParamB5_5, ParamB5_6, ParamB5_7 As Double
    Private ParamB6_1, ParamB6_2, ParamB6_3, ParamB6_4, ParamB6_5, ParamB6_6, ParamB6_7 As Double
    Private ParamB7_1, ParamB7_2, ParamB7_3, ParamB7_4, ParamB7_5, ParamB7_6, ParamB7_7 As Double

    ''' <summary>
    ''' Reads one parameter from its store; a missing entry keeps the value it has.
    ''' </summary>
    Private Sub InitParameter(ByVal Name As String, ByVal Store As HouseBaseAccess, ByRef Value As Double)
        Value = Val(Store.ReadText(Name, Str(Value)))
    End Sub

#End Region

#Region "Value nodes"

    ''' <summary>
    ''' Opens the node of each reading, a folder of that name under the module's node.
    ''' </summary>
    Private Sub OpenValueNodes()
        tHaccWind = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "Wind"))
        AccRain = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "Regen"))
        tHaccTemp = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "Außen-Temp"))
        tHaccSunS = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "Sonne-Süd"))
        tHaccSunW = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "Sonne-West"))
        tHaccSunO = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "Sonne-Ost"))
        tHaccLum = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "Tageslicht"))
        SonnenSchein = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "Sonnenschein"))
        WC = New HouseBaseAccess(IO.Path.Combine(HB.HauseBasePath, "WindChill"))
    End Sub

    ''' <summary>
    ''' Writes the rain state (1 or 0) when it changed.
    ''' </summary>
    Private Sub ChangeRainStat()
        If RainStat <> bo_RegenStat Then
            bo_RegenStat = RainStat
            WriteValue(AccRain, If(RainStat, 1, 0), "", "Info", "Regensensor", 140, "RAIN")
        End If
    End Sub

#End Region

#Region "Statistics"

    ' The device measures no humidity, air pressure or wind direction: those nodes stay Nothing and
    ' their series are not kept.
    Private Hum, AirP, WC, WindDir, SonnenSchein As HouseBaseAccess
    Private Luftfeuchte, Luftdruck, WindChill, WindRichtungSMW As Single

    ''' <summary>
    ''' Sunshine hours of the day, counted by the calculation timer while SonneScheint is set.
    ''' </summary>
    Private SonnenScheinStunden As Double
    Private SonneScheint As Boolean

    Private Const SensorNameDB_Temp As String = "Temperatur"
    Private Const SensorNameDB_Hum As String = "Luftfeuchte"
    Private Const SensorNameDB_AirP As String = "Luftdruck"
    Private Const SensorNameDB_WC As String = "WindChill"
    Private Const SensorNameDB_WindS As String = "Windgeschwindigkeit"
    Private Const SensorNameDB_WindDir As String = "Windrichtung"
    Private Const SensorNameDB_SonnenSchein As String = "Sonnenschein"

    ''' <summary>
    ''' The entry holding the day of the year the sunshine hours belong to, and its default.
    ''' </summary>
    Private Const NameDB_JahrBilanz As String = "JahrBilanz"
    Private Const FieldSongNr As String = "0"

    Private Const FieldMaximumValue As String = "Maximum"
    Private Const FieldMaximumValueTimestamp As String = "Maximum Zeit"
    Private Const FieldMinimumValue As String = "Minimum"
    Private Const FieldMinimumValueTimestamp As String = "Minimum Zeit"
    Private Const FieldMaximumValuePre1 As String = "Maximum-1"
    Private Const FieldMaximumValuePre1Timestamp As String = "Maximum-1 Zeit"
    Private Const FieldMinimumValuePre1 As String = "Minimum-1"
    Private Const FieldMinimumValuePre1Timestamp As String = "Minimum-1 Zeit"
    Private Const FieldMaximumValuePre2 As String = "Maximum-2"
    Private Const FieldMaximumValuePre2Timestamp As String = "Maximum-2 Zeit"
    Private Const FieldMinimumValuePre2 As String = "Minimum-2"
    Private Const FieldMinimumValuePre2Timestamp As String = "Minimum-2 Zeit"
    Private Const FieldMaximumValuePre3 As String = "Maximum-3"
    Private Const FieldMaximumValuePre3Timestamp As String = "Maximum-3 Zeit"
    Private Const FieldMinimumValuePre3 As String = "Minimum-3"
    Private Const FieldMinimumValuePre3Timestamp As String = "Minimum-3 Zeit"
    Private Const FieldMaximumValuePre4 As String = "Maximum-4"
    Private Const FieldMaximumValuePre4Timestamp As String = "Maximum-4 Zeit"
    Private Const FieldMinimumValuePre4 As String = "Minimum-4"
    Private Const FieldMinimumValuePre4Timestamp As String = "Minimum-4 Zeit"

    ' One series per reading and period (1 second to 365 days), sampled evenly over the period.
    Private CalcTemp1s(1), CalcTemp1h(60), CalcTemp2h(60), CalcTemp4h(60), CalcTemp6h(60), CalcTemp8h(80), CalcTemp12h(120), CalcTemp24h(240) As ValueRecord
    Private CalcTemp2d(480), CalcTemp3d(720), CalcTemp5d(240), CalcTemp7d(336), CalcTemp14d(336), CalcTemp30d(360), CalcTemp365d(1095) As ValueRecord
    Private CalcHum1s(1), CalcHum1h(60), CalcHum2h(60), CalcHum4h(60), CalcHum6h(60), CalcHum8h(80), CalcHum12h(120), CalcHum24h(240) As ValueRecord
    Private CalcHum2d(480), CalcHum3d(720), CalcHum5d(240), CalcHum7d(336), CalcHum14d(336), CalcHum30d(360), CalcHum365d(1095) As ValueRecord
    Private CalcAirP1s(1), CalcAirP1h(60), CalcAirP2h(60), CalcAirP4h(60), CalcAirP6h(60), CalcAirP8h(80), CalcAirP12h(120), CalcAirP24h(240) As ValueRecord
    Private CalcAirP2d(480), CalcAirP3d(720), CalcAirP5d(240), CalcAirP7d(336), CalcAirP14d(336), CalcAirP30d(360), CalcAirP365d(1095) As ValueRecord
    Private CalcWC1s(1), CalcWC1h(60), CalcWC2h(60), CalcWC4h(60), CalcWC6h(60), CalcWC8h(80), CalcWC12h(120), CalcWC24h(240) As ValueRecord
    Private CalcWC2d(480), CalcWC3d(720), CalcWC5d(240), CalcWC7d(336), CalcWC14d(336), CalcWC30d(360), CalcWC365d(1095) As ValueRecord
    Private CalcWindS1s(1), CalcWindS1h(60), CalcWindS2h(60), CalcWindS4h(60), CalcWindS6h(60), CalcWindS8h(80), CalcWindS12h(120), CalcWindS24h(240) As ValueRecord
    Private CalcWindS2d(480), CalcWindS3d(720), CalcWindS5d(240), CalcWindS7d(336), CalcWindS14d(336), CalcWindS30d(360), CalcWindS365d(1095) As ValueRecord
    Private CalcWindDir1s(1), CalcWindDir1h(60), CalcWindDir2h(60), CalcWindDir4h(60), CalcWindDir6h(60), CalcWindDir8h(80), CalcWindDir12h(120), CalcWindDir24h(240) As ValueRecord
    Private CalcWindDir2d(480), CalcWindDir3d(720), CalcWindDir5d(240), CalcWindDir7d(336), CalcWindDir14d(336), CalcWindDir30d(360), CalcWindDir365d(1095) As ValueRecord
    Private CalcSonne1s(1), CalcSonne1h(60), CalcSonne2h(60), CalcSonne4h(60), CalcSonne6h(60), CalcSonne8h(80), CalcSonne12h(120), CalcSonne24h(240) As ValueRecord
    Private CalcSonne2d(480), CalcSonne3d(720), CalcSonne5d(240), CalcSonne7d(336), CalcSonne14d(336), CalcSonne30d(360), CalcSonne365d(1095) As ValueRecord

    ''' <summary>
    ''' The wind chill of the outside temperature (°C) and wind speed (km/h), after the formula of
    ''' the North American weather services; above 10 °C or below 4.8 km/h it is the temperature.
    ''' </summary>
    Private Sub CalcWind()
        If temp_out <= 10 AndAlso windg > 4.8 Then
            Dim v As Double = Math.Pow(windg, 0.16)
            WindChill = CSng(13.12 + 0.6215 * temp_out - 11.37 * v + 0.3965 * temp_out * v)
        Else
            WindChill = temp_out
        End If
    End Sub

#End Region

End Class
