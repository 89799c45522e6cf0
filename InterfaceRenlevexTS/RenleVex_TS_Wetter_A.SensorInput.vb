' Receives raw 16-bit sensor readings for one weather station: wind, rain, temperature, three sun
' directions and luminosity. Each handler briefly pulses the bus-input LED, scales the raw value
' and keeps it in a field. Each handler except rain then stores the value through WriteValue in
' that sensor's HouseBaseAccess. Option Strict Off is needed because the handlers assign formatted
' strings straight to Single fields. Errors go to ErrorContext with a per-handler code, and the
' handler then returns False.
Option Strict Off
Option Explicit On

Imports InterfacesAndClasses
Imports InterfacesAndClasses2
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Math

Partial Public Class RenleVex_TS_Wetter_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    ''' <summary>
    ''' Set only by RecieveProtoRain, from whether the raw value is nonzero, before ChangeRainStat
    ''' is called.
    ''' </summary>
    Private RainStat As Boolean
    ''' <summary>
    ''' Per-sensor storage targets passed to WriteValue; they must be assigned before readings
    ''' arrive, otherwise WriteValue raises error 41220.
    ''' </summary>
    Private tHaccTemp As HouseBaseAccess
    Private tHaccSunS As HouseBaseAccess
    Private tHaccSunW As HouseBaseAccess
    Private tHaccSunO As HouseBaseAccess
    Private tHaccLum As HouseBaseAccess
    Private tHaccWind As HouseBaseAccess
    ''' <summary>
    ''' Last scaled reading per sensor, rounded through a format string and converted back to
    ''' Single.
    ''' </summary>
    Private temp_out As Single
    Private sun_s As Single
    Private sun_w As Single
    Private sun_o As Single
    Private lum As Single
    Private windg As Single
    ''' <summary>
    ''' Each flag is set once its handler has converted a value, even if the following WriteValue
    ''' fails, because WriteValue handles its own errors.
    ''' </summary>
    Private RecieveProtoTempRun As Boolean
    Private RecieveProtoSunSRun As Boolean
    Private RecieveProtoSunWRun As Boolean
    Private RecieveProtoSunORun As Boolean
    Private RecieveProtoLumRun As Boolean
    Private RecieveProtoWindRun As Boolean
    Private RecieveProtoRainRun As Boolean

    Public Function RecieveProtoWind(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean
        Try
            LedBusIn.LEDValue = True
            LedBusIn.LEDValue = False
            ' Raw units are half km/h, rounded to whole km/h, e.g. Value 30 gives 15.
            windg = (Value / 2.0#).ToString("0")
            RecieveProtoWindRun = True
            Call WriteValue(tHaccWind, windg, "", "Info", "Windgeschwindigkeit km/h (Kuppel)", 100, "WIND")
            RecieveProtoWind = True
        Catch ex As Exception
            ErrorContext.RaiseError("39000", Err.Number, ex.ToString, ex.Source)
            RecieveProtoWind = False
        End Try
    End Function
    Public Function RecieveProtoRain(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean

        Try
            LedBusIn.LEDValue = True
            LedBusIn.LEDValue = False

            ' Any nonzero raw value counts as rain; zero clears the state.
            RainStat = Value > 0
            Call ChangeRainStat()
            RecieveProtoRainRun = True
            RecieveProtoRain = True
        Catch ex As Exception
            ErrorContext.RaiseError("39300", Err.Number, ex.ToString, ex.Source)
            RecieveProtoRain = False
        End Try
    End Function
    Public Function RecieveProtoTemp(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean
        Try
            LedBusIn.LEDValue = True
            LedBusIn.LEDValue = False
            ' Quarter-degree steps offset by -20 °C, e.g. Value 180 gives 45 - 20 = 25.0.
            temp_out = (Value / 4.0# - 20.0#).ToString("0.0")
            ' The configured offset is added after rounding, so an offset of 1.5 turns 25.0 into
            ' 26.5; Val yields 0 for a missing or non-numeric setting.
            temp_out = temp_out + Val(HB.ReadText("Offset_Wert", "0"))
            RecieveProtoTempRun = True
            Call WriteValue(tHaccTemp, temp_out, "°C", "Info", "Temperatur (Kuppel)", 0, "TEMP")
            RecieveProtoTemp = True
        Catch ex As Exception
            ErrorContext.RaiseError("39600", Err.Number, ex.ToString, ex.Source)
            RecieveProtoTemp = False
        End Try
    End Function
    Public Function RecieveProtoSunS(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean
        Try
            LedBusIn.LEDValue = True
            LedBusIn.LEDValue = False
            ' The raw value is divided by 5 and rounded, e.g. Value 253 gives 50.6, shown as 51;
            ' the west and east sensors use the same scale.
            sun_s = (Value / 5.0#).ToString("0")
            RecieveProtoSunSRun = True
            ' The OffsetY values 0, 20, 40, 60, 80 and 100 stack the sensor entries vertically
            ' below this control's position.
            Call WriteValue(tHaccSunS, sun_s, "", "Info", "Sonnen-Süd-Sensor", 20, "SUN")
            RecieveProtoSunS = True
        Catch ex As Exception
            ErrorContext.RaiseError("39900", Err.Number, ex.ToString, ex.Source)
            RecieveProtoSunS = False
        End Try
    End Function
    Public Function RecieveProtoSunW(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean
        Try
            LedBusIn.LEDValue = True
            LedBusIn.LEDValue = False
            sun_w = (Value / 5.0#).ToString("0")
            RecieveProtoSunWRun = True
            Call WriteValue(tHaccSunW, sun_w, "", "Info", "Sonnen-West-Sensor", 40, "SUN")
            RecieveProtoSunW = True
        Catch ex As Exception
            ErrorContext.RaiseError("40200", Err.Number, ex.ToString, ex.Source)
            RecieveProtoSunW = False
        End Try
    End Function
    Public Function RecieveProtoSunO(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean
        Try
            LedBusIn.LEDValue = True
            LedBusIn.LEDValue = False
            sun_o = (Value / 5.0#).ToString("0")
            RecieveProtoSunORun = True
            Call WriteValue(tHaccSunO, sun_o, "", "Info", "Sonnen-Ost-Sensor", 60, "SUN")
            RecieveProtoSunO = True
        Catch ex As Exception
            ErrorContext.RaiseError("40500", Err.Number, ex.ToString, ex.Source)
            RecieveProtoSunO = False
        End Try
    End Function
    Public Function RecieveProtoLum(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean
        Try
            LedBusIn.LEDValue = True
            LedBusIn.LEDValue = False
            ' UInt16 times an Integer literal is computed as Integer, so the maximum 65535 × 10 =
            ' 655350 does not overflow, e.g. Value 12 gives 120.
            lum = (Value * 10).ToString("0")
            RecieveProtoLumRun = True
            Call WriteValue(tHaccLum, lum, "", "Info", "Lichttiefsensor", 80, "SUN")
            RecieveProtoLum = True
        Catch ex As Exception
            ErrorContext.RaiseError("40800", Err.Number, ex.ToString, ex.Source)
            RecieveProtoLum = False
        End Try
    End Function

    ''' <summary>
    ''' Stores one reading: the value and the current time are overwritten on every call, while the
    ''' other fields are only filled while still blank. This means edits made to them later survive
    ''' new readings.
    ''' </summary>
    Public Sub WriteValue(ByVal tHacc As HouseBaseAccess, ByVal Value As Single, ByVal Unit As String, ByVal ValueType As String, ByVal ValueDescription As String, ByVal OffsetY As Integer, ByVal SmartIconType As String)
        Try
            tHacc.WriteText("Wert", Value.ToString)
            If tHacc.ReadText("Einheit", "").Trim = "" Then tHacc.WriteText("Einheit", Unit)
            If tHacc.ReadText("Typ", "").Trim = "" Then tHacc.WriteText("Typ", ValueType)
            If tHacc.ReadText("Beschreibung", "").Trim = "" Then tHacc.WriteText("Beschreibung", ValueDescription)
            tHacc.WriteText("Uhrzeit", Now())
            ' The display name is built from this control's DisplayID rather than the target's,
            ' since the target's DisplayID may still be empty at this point.
            If tHacc.ReadText("Displayname", "").Trim = "" Then tHacc.WriteText("Displayname", HB.ReadText("DisplayID", "") & ValueDescription)
            If tHacc.ReadText("DisplayID", "").Trim = "" Then tHacc.WriteText("DisplayID", HB.ReadText("Nr.", ""))
            If tHacc.ReadText("Nr.", "").Trim = "" Then tHacc.WriteText("Nr.", HB.ReadText("Nr.", ""))
            ' Blank PosY means no position yet; the entry is placed at this control's X with the
            ' sensor's vertical offset added to Y.
            If tHacc.ReadText("PosY", "").Trim = "" Then tHacc.WritePosXY(New Point(HB.ReadPosXY.X, HB.ReadPosXY.Y + OffsetY))
            If tHacc.ReadText("SmartIcon", "").Trim = "" Then tHacc.WriteText("SmartIcon", SmartIconType)
        Catch ex As Exception
            ErrorContext.RaiseError("41220", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub


End Class
