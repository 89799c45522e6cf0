' Converts raw integer readings from the weather sensor into scaled measurements and publishes
' them into house-base entries. Each Recieve method except rain rounds its scaled value to one
' decimal, stores it in a field, raises its received flag and hands it to WriteValue with a unit,
' labels, a vertical offset and an icon type. Rain instead updates _rainActive and defers to
' CalculateRain. WriteValue refreshes the value and timestamp on every call but fills the
' descriptive fields only once, partly from _houseBase02. Failures are reported through
' _errorPointer and returned as False.
Imports InterfacesAndClasses

Partial Public Class RenleVex_Wetter_A
    Inherits UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

#Region "Error Event"

#End Region

#Region "Sensor Input Processors"

    Public Function RecieveProtoWind(ByVal Value As Integer) As Boolean
        Try
            ' The raw value counts half-units, so 37 becomes 18.5 km/h. Formatting with "0.0" and
            ' converting back rounds to one decimal. Offset 100 places the wind entry lowest of
            ' the stacked entries.
            _measuredValue06 = CSng((Value / 2).ToString("0.0"))
            _stateFlag09 = True
            WriteValue(_houseBase08, _measuredValue06, "km/h", ResourceLookup.LocalizedStrings.GetString(52056), ResourceLookup.LocalizedStrings.GetString(52070), 100, "Wind")
            Return True
        Catch ex As Exception
            _errorPointer.RaiseError("RenleVex_Wetter_A.RecieveProtoWind", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function
    Public Function RecieveProtoRain(ByVal Value As Integer) As Boolean
        Try
            ' Any positive count means rain, and zero or negative clears it. _rainReceived is set
            ' only after CalculateRain returns, so an exception there leaves the flag unchanged.
            _rainActive = (Value > 0)
            CalculateRain()
            _rainReceived = True
            Return True
        Catch ex As Exception
            _errorPointer.RaiseError("RenleVex_Wetter_A.RecieveProtoRain", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function
    Public Function RecieveProtoTemp(ByVal Value As Integer) As Boolean
        Try
            ' The raw value is in quarter-degree steps with a -20 base, so 170 gives 42.5 - 20 =
            ' 22.5 °C.
            _measuredValue01 = CSng((Value / 4 - 20).ToString("0.0"))

            ' Adds a correction stored as text in _houseBase01. Val yields 0 for a blank or
            ' non-numeric entry, which leaves the reading uncorrected.
            _measuredValue01 = CSng(_measuredValue01 + Val(_houseBase01.ReadText(ResourceLookup.LocalizedStrings.GetString(52300), ResourceLookup.LocalizedStrings.GetString(52316))))

            _stateFlag04 = True
            WriteValue(_houseBase03, _measuredValue01, "°C", ResourceLookup.LocalizedStrings.GetString(52330), ResourceLookup.LocalizedStrings.GetString(52342), 0, "Temp")
            Return True
        Catch ex As Exception
            _errorPointer.RaiseError("RenleVex_Wetter_A.RecieveProtoTemp", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function
    Public Function RecieveProtoSunS(ByVal Value As Integer) As Boolean

        Try
            ' The raw value is in fifths of a kilolux, so 123 gives 24.6 Klux. The three sun
            ' sensors share this scale and differ only in target entry, labels and offsets 20, 40
            ' and 60.
            _measuredValue02 = CSng((Value / 5).ToString("0.0"))
            _stateFlag05 = True
            WriteValue(_houseBase04, _measuredValue02, "Klux", ResourceLookup.LocalizedStrings.GetString(52506), ResourceLookup.LocalizedStrings.GetString(52516), 20, "Sonne")
            Return True
        Catch ex As Exception
            _errorPointer.RaiseError("RenleVex_Wetter_A.RecieveProtoSunS", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try

    End Function
    Public Function RecieveProtoSunW(ByVal Value As Integer) As Boolean
        Try
            _measuredValue03 = CSng((Value / 5).ToString("0.0"))
            _stateFlag06 = True
            WriteValue(_houseBase05, _measuredValue03, "Klux", ResourceLookup.LocalizedStrings.GetString(52682), ResourceLookup.LocalizedStrings.GetString(52692), 40, "Sonne")
            Return True
        Catch ex As Exception
            _errorPointer.RaiseError("RenleVex_Wetter_A.RecieveProtoSunW", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function
    Public Function RecieveProtoSunO(ByVal Value As Integer) As Boolean
        Try
            _measuredValue04 = CSng((Value / 5).ToString("0.0"))
            _stateFlag07 = True
            WriteValue(_houseBase06, _measuredValue04, "Klux", ResourceLookup.LocalizedStrings.GetString(52858), ResourceLookup.LocalizedStrings.GetString(52868), 60, "Sonne")
            Return True
        Catch ex As Exception
            _errorPointer.RaiseError("RenleVex_Wetter_A.RecieveProtoSunO", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function
    Public Function RecieveProtoLum(ByVal Value As Integer) As Boolean

        Try
            ' Scaled by ten, then formatted with a format string from the resource table before
            ' conversion back to Single.
            _luminanceValue = CSng((Value * 10).ToString(ResourceLookup.LocalizedStrings.GetString(53012)))
            _luminanceReceived = True
            WriteValue(_houseBase07, _luminanceValue, "Lux", ResourceLookup.LocalizedStrings.GetString(53028), ResourceLookup.LocalizedStrings.GetString(53038), 80, "Sonne")
            Return True

        Catch ex As Exception
            _errorPointer.RaiseError("RenleVex_Wetter_A.RecieveProtoLum", Err.Number, ex.ToString, ex.Source)
            Return False
        End Try
    End Function
#End Region

#Region "Write Values"
    ''' <summary>
    ''' Schreiben eines Errechneten Wertes
    ''' </summary>
    ''' <param name="tHacc">HouseBaseAcces wohin Geschrieben werden soll.</param>
    ''' <param name="Value">Zu Schreibender Wert.</param>
    ''' <param name="Unit">Einheit des Wertes.</param>
    ''' <param name="ValueType">Typ des wertes.</param>
    ''' <param name="ValueDescription">Art des Wertes.</param>
    Public Sub WriteValue(ByVal tHacc As HouseBaseAccess, ByVal Value As Single, ByVal Unit As String, ByVal ValueType As String, ByVal ValueDescription As String, ByVal OffsetY As Integer, ByVal SmartIconType As String)
        Try
            ' Value and the timestamp below are overwritten on every call. Every other field is
            ' written only while it is empty or whitespace, so labels edited elsewhere survive
            ' later readings.
            tHacc.WriteText("Value", Value.ToString())

            If tHacc.ReadText("Unit", "").Trim = "" Then tHacc.WriteText("Unit", Unit)
            If tHacc.ReadText("ValueType", "").Trim = "" Then tHacc.WriteText("ValueType", ValueType)
            If tHacc.ReadText("ValueDescription", "").Trim = "" Then tHacc.WriteText("ValueDescription", ValueDescription)
            tHacc.WriteText("Zeitstempel", Now)
            ' The name joins a prefix read from _houseBase02 with the value description.
            If tHacc.ReadText("ValueName", "").Trim = "" Then tHacc.WriteText("ValueName", _houseBase02.ReadText(ResourceLookup.LocalizedStrings.GetString(53414), "") & ValueDescription)
            If tHacc.ReadText("ValueRoom", "").Trim = "" Then tHacc.WriteText("ValueRoom", _houseBase02.ReadText("Room", ""))
            If tHacc.ReadText("ValueHouse", "").Trim = "" Then tHacc.WriteText("ValueHouse", _houseBase02.ReadText("House", ""))
            ' Places the entry below _houseBase02's position: a base of (200, 50) with offset 100
            ' gives (200, 150).
            If tHacc.ReadText("Position", "").Trim = "" Then tHacc.WritePosXY(New Point(_houseBase02.ReadPosXY().X, _houseBase02.ReadPosXY().Y + OffsetY))
            If tHacc.ReadText("SmartIconType", "").Trim = "" Then tHacc.WriteText("SmartIconType", SmartIconType)

        Catch ex As Exception
            ' Errors are reported and swallowed here, so the calling Recieve method still returns
            ' True.
            _errorPointer.RaiseError("RenleVex_Wetter_A.WriteValue", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub
#End Region


End Class
