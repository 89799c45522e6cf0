' Starts the weather module when the host calls Start: it opens house-base accessors rooted at the
' given path, keeps the host's interface object, and skips the rest of setup if a stored
' background flag is true. Otherwise it builds one accessor per data subfolder and reads the
' current values from them. It then loads the protocol series, initializes one trigger form per
' accessor, and registers seven receive callbacks with the host object. Finally it starts the
' timers. Any exception along this path goes to the error reporter, and every step after the
' failing one is skipped.
Imports InterfacesAndClasses2.ModuleFilter
Imports InterfacesAndClasses

Partial Public Class RenleVex_Wetter_A
    Inherits System.Windows.Forms.UserControl
    Implements IModule

 ''' <summary>
 ''' ComInterface is declared ByRef but is only read here; its reference is stored in _cachedObject
 ''' so the later callback registrations can use it.
 ''' </summary>
 Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object) Implements InterfacesAndClasses2.ModuleFilter.IModule.Start

    ' One Try covers the whole setup, so an exception at any step skips the remaining steps,
    ' including callback registration and the timer starts.
    Try

      ' _houseBase01 serves only the background check just below, and _houseBase02 supplies
      ' HauseBasePath for the subfolder accessors. Both are built from the same HouseBasePath.
      _houseBase01 = New HouseBaseAccess(HouseBasePath)       'Haus Wetter Aktuell
      _houseBase02 = New HouseBaseAccess(HouseBasePath)
      _cachedObject = ComInterface

      ' When this flag reads True the method returns here. No subfolder accessors are created, no
      ' series are loaded, no callbacks are registered and neither timer is started.
      If _houseBase01.ReadBooleanText("Haus\01_Daten\Sonne\Lt.Sta", "Hintergrund") = True Then Exit Sub
			'Messwerte initialisieren
			_houseBase03 = New HouseBaseAccess(_houseBase02.HauseBasePath & "")
			' Each subfolder accessor appends a backslash-prefixed relative path to the base path.
			' For example, a base of C:\Haus gives C:\Haus\01_Daten\Sonne\Süd.
			_houseBase04 = New HouseBaseAccess(_houseBase02.HauseBasePath & "\01_Daten\Sonne\Süd")
			_houseBase05 = New HouseBaseAccess(_houseBase02.HauseBasePath & "\01_Daten\Sonne\West")
			_houseBase06 = New HouseBaseAccess(_houseBase02.HauseBasePath & "\01_Daten\Sonne\Ost")
			_houseBase07 = New HouseBaseAccess(_houseBase02.HauseBasePath & "\01_Daten\Sonne\Tageslicht")
			_houseBase08 = New HouseBaseAccess(_houseBase02.HauseBasePath & "\01_Daten\Wetter\Wind")
			_houseBase09 = New HouseBaseAccess(_houseBase02.HauseBasePath & "\01_Daten\Regen")
			' Val parses the leading numeric part of the text and returns 0 when there is none. So
			' "12.5 m/s" becomes 12.5, and empty or non-numeric text becomes 0 rather than raising
			' an error.
			_measuredValue01 = Val(_houseBase03.ReadText("Wind", "Start"))
			_measuredValue02 = Val(_houseBase04.ReadText("Sonne-Süd", "Ist"))
			_measuredValue03 = Val(_houseBase05.ReadText("Sonne-West", "Ist"))
			_measuredValue04 = Val(_houseBase06.ReadText("Sonne-Ost", "Ist"))
			_luminanceValue = Val(_houseBase07.ReadText("Wind", "Ist"))
			_measuredValue06 = Val(_houseBase08.ReadText("Außen-Temp", "Ist"))
			_measuredValue07 = Val(_houseBase09.ReadText("Regen", "Ist"))
			'Protokolle einlesen
			GetParPro("Sonne-Süd", _houseBase03, _pairSeries01) 'Analog-Protokolle einlesen
			GetParPro("Sonne-West", _houseBase03, _dailySeries01)
			GetParPro("Sonne-Ost", _houseBase03, _dailySeries08)
			GetParPro("Wind", _houseBase03, _dailySeries15)
			GetParPro("Außen-Temp", _houseBase03, _dailySeries22)
			GetParPro("Regen", _houseBase03, _extendedSeries01)
			GetParPro("Tageslicht", _houseBase03, _wideSeries01)
			GetParPro("IA-TaglichtOst.MomLicht", _houseBase03, _mediumSeries01)
			GetParPro("IA-TaglichtSüd.MomLicht", _houseBase04, _pairSeries02)
			GetParPro("IA-TaglichtWest.MomLicht", _houseBase04, _dailySeries02)
			GetParPro("Lichtstatus", _houseBase04, _dailySeries09)
			GetParPro("Protokoll-12", _houseBase04, _dailySeries16)
			GetParPro("Protokoll-13", _houseBase04, _dailySeries23)
			GetParPro("Protokoll-14", _houseBase04, _extendedSeries02)
			GetParPro("Protokoll-15", _houseBase04, _wideSeries02)
			GetParPro("Protokoll-16", _houseBase04, _mediumSeries02)
			GetParPro("Protokoll-17", _houseBase05, _pairSeries03)
			GetParPro("Protokoll-18", _houseBase05, _dailySeries03)
			GetParPro("Protokoll-19", _houseBase05, _dailySeries10)
			GetParPro("Protokoll-20", _houseBase05, _dailySeries17)
			GetParPro("Protokoll-21", _houseBase05, _dailySeries24)
			GetParPro("Protokoll-22", _houseBase05, _extendedSeries03)
			GetParPro("Protokoll-23", _houseBase05, _wideSeries03)
			GetParPro("Protokoll-24", _houseBase05, _mediumSeries03)
			GetParPro("Protokoll-25", _houseBase06, _pairSeries04)
			GetParPro("Protokoll-26", _houseBase06, _dailySeries04)
			GetParPro("Protokoll-27", _houseBase06, _dailySeries11)
			GetParPro("Protokoll-28", _houseBase06, _dailySeries18)
			GetParPro("Protokoll-29", _houseBase06, _dailySeries25)
			GetParPro("Protokoll-30", _houseBase06, _extendedSeries04)
			GetParPro("Protokoll-31", _houseBase06, _wideSeries04)
			GetParPro("Protokoll-32", _houseBase06, _mediumSeries04)
			GetParPro("Protokoll-33", _houseBase07, _pairSeries05)
			GetParPro("Protokoll-34", _houseBase07, _dailySeries05)
			GetParPro("Protokoll-35", _houseBase07, _dailySeries12)
			GetParPro("Protokoll-36", _houseBase07, _dailySeries19)
			GetParPro("Protokoll-37", _houseBase07, _dailySeries26)
			GetParPro("Protokoll-38", _houseBase07, _extendedSeries05)
			GetParPro("Protokoll-39", _houseBase07, _wideSeries05)
			GetParPro("Protokoll-40", _houseBase07, _mediumSeries05)
			GetParPro("Protokoll-41", _houseBase08, _pairSeries06)
			GetParPro("Protokoll-42", _houseBase08, _dailySeries06)
			GetParPro("Protokoll-43", _houseBase08, _dailySeries13)
			GetParPro("Protokoll-44", _houseBase08, _dailySeries20)
			GetParPro("Protokoll-45", _houseBase08, _dailySeries27)
			GetParPro("Protokoll-46", _houseBase08, _extendedSeries06)
			GetParPro("Protokoll-47", _houseBase08, _wideSeries06)
			GetParPro("Protokoll-48", _houseBase08, _mediumSeries06)
			' The second part goes accessor by accessor from _houseBase03 to _houseBase09, with
			' seven series per accessor.
			GetParPro("Protokoll-49", _houseBase03, _largeSeries01)
			GetParPro("Protokoll-50", _houseBase03, _xlSeries01)
			GetParPro("Protokoll-51", _houseBase03, _mediumSeries08)
			GetParPro("Protokoll-52", _houseBase03, _sampleSeries01)
			GetParPro("Protokoll-53", _houseBase03, _sampleSeries08)
			GetParPro("Protokoll-54", _houseBase03, _extraSeries01)
			GetParPro("Protokoll-55", _houseBase03, _longSeries01)
			GetParPro("Protokoll-56", _houseBase04, _largeSeries02)
			GetParPro("Protokoll-57", _houseBase04, _xlSeries02)
			GetParPro("Protokoll-58", _houseBase04, _mediumSeries09)
			GetParPro("Protokoll-59", _houseBase04, _sampleSeries02)
			GetParPro("Protokoll-60", _houseBase04, _sampleSeries09)
			GetParPro("Protokoll-61", _houseBase04, _extraSeries02)
			GetParPro("Protokoll-62", _houseBase04, _longSeries02)
			GetParPro("Protokoll-63", _houseBase05, _largeSeries03)
			GetParPro("Protokoll-64", _houseBase05, _xlSeries03)
			GetParPro("Protokoll-65", _houseBase05, _mediumSeries10)
			GetParPro("Protokoll-66", _houseBase05, _sampleSeries03)
			GetParPro("Protokoll-67", _houseBase05, _sampleSeries10)
			GetParPro("Protokoll-68", _houseBase05, _extraSeries03)
			GetParPro("Protokoll-69", _houseBase05, _longSeries03)
			GetParPro("Protokoll-70", _houseBase06, _largeSeries04)
			GetParPro("Protokoll-71", _houseBase06, _xlSeries04)
			GetParPro("Protokoll-72", _houseBase06, _mediumSeries11)
			GetParPro("Protokoll-73", _houseBase06, _sampleSeries04)
			GetParPro("Protokoll-74", _houseBase06, _sampleSeries11)
			GetParPro("Protokoll-75", _houseBase06, _extraSeries04)
			GetParPro("Protokoll-76", _houseBase06, _longSeries04)
			GetParPro("Protokoll-77", _houseBase07, _largeSeries05)
			GetParPro("Protokoll-78", _houseBase07, _xlSeries05)
			GetParPro("Protokoll-79", _houseBase07, _mediumSeries12)
			GetParPro("Protokoll-80", _houseBase07, _sampleSeries05)
			GetParPro("Protokoll-81", _houseBase07, _sampleSeries12)
			GetParPro("Protokoll-82", _houseBase07, _extraSeries05)
			GetParPro("Protokoll-83", _houseBase07, _longSeries05)
			GetParPro("Protokoll-84", _houseBase08, _largeSeries06)
			GetParPro("Protokoll-85", _houseBase08, _xlSeries06)
			GetParPro("Protokoll-86", _houseBase08, _mediumSeries13)
			GetParPro("Protokoll-87", _houseBase08, _sampleSeries06)
			GetParPro("Protokoll-88", _houseBase08, _sampleSeries13)
			GetParPro("Protokoll-89", _houseBase08, _extraSeries06)
			GetParPro("Protokoll-90", _houseBase08, _longSeries06)
			GetParPro("Protokoll-91", _houseBase09, _largeSeries07)
			GetParPro("Protokoll-92", _houseBase09, _xlSeries07)
			GetParPro("Protokoll-93", _houseBase09, _mediumSeries14)
			GetParPro("Protokoll-94", _houseBase09, _sampleSeries07)
			GetParPro("Protokoll-95", _houseBase09, _sampleSeries14)
			GetParPro("Protokoll-96", _houseBase09, _extraSeries07)
			GetParPro("Protokoll-97", _houseBase09, _longSeries07)

			' Each of the seven trigger forms is initialized with its own accessor, from
			' _houseBase03 to _houseBase09, after all series have been loaded.
			_triggerForm01.InitTriggers(_houseBase03)
			_triggerForm02.InitTriggers(_houseBase04)
			_triggerForm03.InitTriggers(_houseBase05)
			_triggerForm04.InitTriggers(_houseBase06)
			_triggerForm05.InitTriggers(_houseBase07)
			_triggerForm06.InitTriggers(_houseBase08)
			_triggerForm07.InitTriggers(_houseBase09)

			'####### Neu - Tageslicht Ein/Aus zu bestimmten Tageszeiten
			If Val(_houseBase04.ReadText("IA-TaglichtSüd", "Auto")) = 0 Then
				_houseBase04.WriteText("IA-TaglichtSüd", "1")
			End If
			' The label text is read after the Auto check above, so it reflects the accessor's
			' state once any write has happened. The same pattern repeats for West and Ost with
			' their own accessors.
			IA_SonneSued.Text = _houseBase04.ReadText("IA-TaglichtSüd", "Süd1")
			If Val(_houseBase05.ReadText("IA-TaglichtWest", "Auto")) = 0 Then
				_houseBase05.WriteText("IA-TaglichtWest", "1")
			End If
			IA_SonneWest.Text = _houseBase05.ReadText("IA-TaglichtWest", "Süd1")
			If Val(_houseBase06.ReadText("IA-TaglichtOst", "Auto")) = 0 Then
				_houseBase06.WriteText("IA-TaglichtOst", "1")
			End If
			IA_SonneOst.Text = _houseBase06.ReadText("IA-TaglichtOst", "Süd1")


			' The call on _cachedObject is late-bound and resolved at run time. If the object has
			' no matching RegisterWr, the resulting exception is caught below and the remaining
			' registrations are skipped.
			If Not CType(_cachedObject, Object).RegisterWr("Wetter", New RecDeleg(AddressOf RecieveProtoWind)) Then
				Me.TxV_Wind.BackColor = Color.Red
				Me.LedErr.LEDValue = True
			End If
			' All seven registrations use the same "Wetter" key with a different delegate. A False
			' result from one only marks that value's display field red and sets the error LED;
			' the next registration is still attempted.
			If Not CType(_cachedObject, Object).RegisterWr("Wetter", New RecDeleg(AddressOf RecieveProtoRain)) Then
				Me.TxV_Regen.BackColor = Color.Red
				Me.LedErr.LEDValue = True
			End If
			If Not CType(_cachedObject, Object).RegisterWr("Wetter", New RecDeleg(AddressOf RecieveProtoTemp)) Then
				Me.TxV_ATemp.BackColor = Color.Red
				Me.LedErr.LEDValue = True
			End If
			If Not CType(_cachedObject, Object).RegisterWr("Wetter", New RecDeleg(AddressOf RecieveProtoSunS)) Then
				Me.TxV_SonneSued.BackColor = Color.Red
				Me.LedErr.LEDValue = True
			End If
			If Not CType(_cachedObject, Object).RegisterWr("Wetter", New RecDeleg(AddressOf RecieveProtoSunW)) Then
				Me.TxV_SonneWest.BackColor = Color.Red
				Me.LedErr.LEDValue = True
			End If
			If Not CType(_cachedObject, Object).RegisterWr("Wetter", New RecDeleg(AddressOf RecieveProtoSunO)) Then
				Me.TxV_SonneOst.BackColor = Color.Red
				Me.LedErr.LEDValue = True
			End If
			If Not CType(_cachedObject, Object).RegisterWr("Wetter", New RecDeleg(AddressOf RecieveProtoLum)) Then
				Me.TxV_Tageslicht.BackColor = Color.Red
				Me.LedErr.LEDValue = True
			End If

			'Timer: CalcTimerMin setzen
			CalcTimerMin.Interval = 6000
      ' The interval is in milliseconds, so 6000 makes CalcTimerMin tick every 6 seconds once
      ' started.
      CalcTimerMin.Start()

      ' DisplayTimer is started with whatever interval it already has, because none is set in this
      ' method.
      DisplayTimer.Start()

    Catch ex As Exception
      ' Err.Number is taken from the VB Err object, which is filled when the exception is caught.
      ' ex.ToString passes the message together with the stack trace.
      _errorPointer.RaiseError("RenleVex.Wetter_A.vb(Start)", Err.Number, ex.ToString, ex.Source)
    End Try
  End Sub
End Class
