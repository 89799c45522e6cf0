' Runs the control's periodic weather calculations from one timer. Each tick of CalcTimerMin
' updates the running sunshine total, calls CalcWind, and passes the current temperature,
' humidity, air pressure, wind chill, wind speed, wind direction and sunshine values to
' CalcZeitraum for a set of time windows. A static tick counter cycles through 1 to 60 and spreads
' the work out: the one-second windows run on every tick, the hour windows on every tenth count,
' the day windows once per cycle at count 1, and the CalcMinMax pass once per cycle at count 50. A
' static first-run flag forces every group to run on the very first tick. Each input is paired
' with one target object (tHaccTemp, Hum, AirP, WC, tHaccWind, WindDir, SonnenSchein), and
' CalcMinMax later receives that same target, so the two stages share state through it.
Imports InterfacesAndClasses2
Imports Rappo.RappService
Imports Interface_Renlevex_TS.Helper

Partial Public Class RenleVex_TS_Wetter_A
	Inherits UserControl
	Implements ModuleFilter.IModule


#Region " Calc"

	''' <summary>
	''' One pass per tick, in a fixed order: sunshine bookkeeping first, then the one-second
	''' windows, then whichever hour, day and min/max groups the counter selects, and last the
	''' counter wrap and the flag and LED resets.
	''' </summary>
	Private Sub CalcTimerMin_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles CalcTimerMin.Tick

		' Static, so the count survives between ticks. It is raised before any check and wrapped
		' at the end of the Try block, so the checks below only ever see 1 to 60 on ticks that
		' complete.
		Static lngCalc = 0
		' Stays True until the first tick that gets through the whole Try block. If an exception
		' ends a tick before the flag is cleared below, the next tick again runs every group.
		Static bolInit As Boolean = True

		Try

			' Lit while the calculation runs and switched off only at the end of the Try block, so
			' a tick that throws leaves it lit.
			LedCalc.LEDValue = True

			lngCalc += 1

			' Each sunny tick adds 1/600, so 600 sunny ticks add 1.0 to the total. This increment
			' happens before the day check below, so on the first tick of a new day it is cleared
			' together with the old total.
			If SonneScheint Then
				SonnenScheinStunden += 1 / 600
			End If

			' Called before every CalcZeitraum call on this tick, so whatever it updates is
			' already in place when windg, WindChill and WindRichtungSMW are read below.
			Me.CalcWind()


			' Compares the stored day number with today's day of year; for example, a stored 41 on
			' day 42 resets the total to 0. Val turns non-numeric text into 0, which no day of
			' year (1 to 366) matches, so unreadable stored text also causes a reset.
			If Val(SonnenSchein.ReadText(NameDB_JahrBilanz, FieldSongNr)) <> Now.DayOfYear() Then
				SonnenScheinStunden = 0
			End If
			' Written on every tick, and only after the comparison above, so this tick's check
			' sees what an earlier tick left rather than today's number.
			SonnenSchein.WriteText(NameDB_JahrBilanz, CStr(Now.DayOfYear()))
			' The total is rounded to two decimals only for this write; for example, 1885 sunny
			' ticks give 3.141666…, which is stored as 3.14. SonnenScheinStunden keeps full
			' precision, and CalcZeitraum receives that unrounded value.
			WriteValue(SonnenSchein, Math.Round(SonnenScheinStunden, 2), SensorNameDB_SonnenSchein, "", "", 120, NameDB_JahrBilanz)
			'== Calcs Sonnenschein 
			Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(0, 0, 1), SonnenSchein, CalcSonne1s, False)
			'== Calcs Temperatur °C
			Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(0, 0, 1), tHaccTemp, CalcTemp1s, False)
			'== Calcs Luftfeuchte %
			Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(0, 0, 1), Hum, CalcHum1s, False)
			'== Calcs Luftdruck
			Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(0, 0, 1), AirP, CalcAirP1s, False)
			'== Calcs Wind Chill
			Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(0, 0, 1), WC, CalcWC1s, False)
			'== Calcs Wind Geschw
			Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(0, 0, 1), tHaccWind, CalcWindS1s, False)
			'== Calcs Wind Richtung
			Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(0, 0, 1), WindDir, CalcWindDir1s, False)

			' Hour windows from 1h to 24h. With the counter running 1 to 60, this condition is
			' true at 10, 20, 30, 40, 50 and 60, so six times per cycle, plus the first tick
			' through bolInit. Within each quantity the last argument is True only for the 1-hour
			' and 24-hour windows.
			If ((lngCalc Mod 10) = 0) Or bolInit Then
				'== Calcs Temperatur °C
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(1, 0, 0), tHaccTemp, CalcTemp1h, True)
				' Each row passes the live input, the sensor name, the window length, the target
				' object and the control for that window. Within a quantity only the TimeSpan, the
				' control and the final flag change from row to row.
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(2, 0, 0), tHaccTemp, CalcTemp2h, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(4, 0, 0), tHaccTemp, CalcTemp4h, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(6, 0, 0), tHaccTemp, CalcTemp6h, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(8, 0, 0), tHaccTemp, CalcTemp8h, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(12, 0, 0), tHaccTemp, CalcTemp12h, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(24, 0, 0), tHaccTemp, CalcTemp24h, True)
				'== Calcs Luftfeuchte %
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(1, 0, 0), Hum, CalcHum1h, True)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(2, 0, 0), Hum, CalcHum2h, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(4, 0, 0), Hum, CalcHum4h, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(6, 0, 0), Hum, CalcHum6h, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(8, 0, 0), Hum, CalcHum8h, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(12, 0, 0), Hum, CalcHum12h, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(24, 0, 0), Hum, CalcHum24h, True)
				'== Calcs Luftdruck
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(1, 0, 0), AirP, CalcAirP1h, True)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(2, 0, 0), AirP, CalcAirP2h, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(4, 0, 0), AirP, CalcAirP4h, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(6, 0, 0), AirP, CalcAirP6h, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(8, 0, 0), AirP, CalcAirP8h, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(12, 0, 0), AirP, CalcAirP12h, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(24, 0, 0), AirP, CalcAirP24h, True)
				'== Calcs Wind Chill
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(1, 0, 0), WC, CalcWC1h, True)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(2, 0, 0), WC, CalcWC2h, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(4, 0, 0), WC, CalcWC4h, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(6, 0, 0), WC, CalcWC6h, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(8, 0, 0), WC, CalcWC8h, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(12, 0, 0), WC, CalcWC12h, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(24, 0, 0), WC, CalcWC24h, True)
				'== Calcs Wind Geschw
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(1, 0, 0), tHaccWind, CalcWindS1h, True)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(2, 0, 0), tHaccWind, CalcWindS2h, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(4, 0, 0), tHaccWind, CalcWindS4h, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(6, 0, 0), tHaccWind, CalcWindS6h, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(8, 0, 0), tHaccWind, CalcWindS8h, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(12, 0, 0), tHaccWind, CalcWindS12h, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(24, 0, 0), tHaccWind, CalcWindS24h, True)
				'== Calcs Wind Richtung
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(1, 0, 0), WindDir, CalcWindDir1h, True)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(2, 0, 0), WindDir, CalcWindDir2h, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(4, 0, 0), WindDir, CalcWindDir4h, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(6, 0, 0), WindDir, CalcWindDir6h, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(8, 0, 0), WindDir, CalcWindDir8h, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(12, 0, 0), WindDir, CalcWindDir12h, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(24, 0, 0), WindDir, CalcWindDir24h, True)
				'== Calcs Sonnenschein 
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(1, 0, 0), SonnenSchein, CalcSonne1h, True)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(2, 0, 0), SonnenSchein, CalcSonne2h, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(4, 0, 0), SonnenSchein, CalcSonne4h, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(6, 0, 0), SonnenSchein, CalcSonne6h, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(8, 0, 0), SonnenSchein, CalcSonne8h, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(12, 0, 0), SonnenSchein, CalcSonne12h, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(24, 0, 0), SonnenSchein, CalcSonne24h, True)
			End If

			' Day windows from 2 to 365 days, run once per cycle when the counter is 1: on the
			' first tick and on the tick after each wrap to 0. On the first tick lngCalc is
			' already 1, so bolInit adds nothing to this condition. The last argument is True only
			' for the 7, 30 and 365 day windows.
			If lngCalc = 1 Or bolInit Then
				'== Calcs Temperatur °C
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(2, 0, 0, 0), tHaccTemp, CalcTemp2d, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(3, 0, 0, 0), tHaccTemp, CalcTemp3d, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(5, 0, 0, 0), tHaccTemp, CalcTemp5d, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(7, 0, 0, 0), tHaccTemp, CalcTemp7d, True)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(14, 0, 0, 0), tHaccTemp, CalcTemp14d, False)
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(30, 0, 0, 0), tHaccTemp, CalcTemp30d, True)
				' TimeSpan(365, 0, 0, 0) is a fixed 365 days, not a calendar year, so in a leap
				' year this window ends one day short of a full year.
				Call CalcZeitraum(temp_out, SensorNameDB_Temp, New TimeSpan(365, 0, 0, 0), tHaccTemp, CalcTemp365d, True)
				'== Calcs Luftfeuchte %
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(2, 0, 0, 0), Hum, CalcHum2d, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(3, 0, 0, 0), Hum, CalcHum3d, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(5, 0, 0, 0), Hum, CalcHum5d, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(7, 0, 0, 0), Hum, CalcHum7d, True)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(14, 0, 0, 0), Hum, CalcHum14d, False)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(30, 0, 0, 0), Hum, CalcHum30d, True)
				Call CalcZeitraum(Luftfeuchte, SensorNameDB_Hum, New TimeSpan(365, 0, 0, 0), Hum, CalcHum365d, True)
				'== Calcs Luftdruck
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(2, 0, 0, 0), AirP, CalcAirP2d, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(3, 0, 0, 0), AirP, CalcAirP3d, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(5, 0, 0, 0), AirP, CalcAirP5d, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(7, 0, 0, 0), AirP, CalcAirP7d, True)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(14, 0, 0, 0), AirP, CalcAirP14d, False)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(30, 0, 0, 0), AirP, CalcAirP30d, True)
				Call CalcZeitraum(Luftdruck, SensorNameDB_AirP, New TimeSpan(365, 0, 0, 0), AirP, CalcAirP365d, True)
				'== Calcs Wind Chill
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(2, 0, 0, 0), WC, CalcWC2d, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(3, 0, 0, 0), WC, CalcWC3d, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(5, 0, 0, 0), WC, CalcWC5d, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(7, 0, 0, 0), WC, CalcWC7d, True)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(14, 0, 0, 0), WC, CalcWC14d, False)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(30, 0, 0, 0), WC, CalcWC30d, True)
				Call CalcZeitraum(WindChill, SensorNameDB_WC, New TimeSpan(365, 0, 0, 0), WC, CalcWC365d, True)
				'== Calcs Wind Geschw
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(2, 0, 0, 0), tHaccWind, CalcWindS2d, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(3, 0, 0, 0), tHaccWind, CalcWindS3d, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(5, 0, 0, 0), tHaccWind, CalcWindS5d, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(7, 0, 0, 0), tHaccWind, CalcWindS7d, True)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(14, 0, 0, 0), tHaccWind, CalcWindS14d, False)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(30, 0, 0, 0), tHaccWind, CalcWindS30d, True)
				Call CalcZeitraum(windg, SensorNameDB_WindS, New TimeSpan(365, 0, 0, 0), tHaccWind, CalcWindS365d, True)
				'== Calcs Wind Richtung
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(2, 0, 0, 0), WindDir, CalcWindDir2d, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(3, 0, 0, 0), WindDir, CalcWindDir3d, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(5, 0, 0, 0), WindDir, CalcWindDir5d, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(7, 0, 0, 0), WindDir, CalcWindDir7d, True)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(14, 0, 0, 0), WindDir, CalcWindDir14d, False)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(30, 0, 0, 0), WindDir, CalcWindDir30d, True)
				Call CalcZeitraum(WindRichtungSMW, SensorNameDB_WindDir, New TimeSpan(365, 0, 0, 0), WindDir, CalcWindDir365d, True)
				'== Calcs Sonnenschein 
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(2, 0, 0, 0), SonnenSchein, CalcSonne2d, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(3, 0, 0, 0), SonnenSchein, CalcSonne3d, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(5, 0, 0, 0), SonnenSchein, CalcSonne5d, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(7, 0, 0, 0), SonnenSchein, CalcSonne7d, True)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(14, 0, 0, 0), SonnenSchein, CalcSonne14d, False)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(30, 0, 0, 0), SonnenSchein, CalcSonne30d, True)
				Call CalcZeitraum(SonnenScheinStunden, SensorNameDB_SonnenSchein, New TimeSpan(365, 0, 0, 0), SonnenSchein, CalcSonne365d, True)
			End If

			' The counter reaches 50 but never 100 before wrapping, so this pass runs once per
			' 60-tick cycle, plus the first tick. On tick 50 the hour-window calls above have
			' already run in the same tick, before this pass starts.
			If ((lngCalc Mod 50) = 0) Or bolInit Then

				'== SammelCalcs Min/Max

				Call CalcMinMax(tHaccTemp, FieldMaximumValue, FieldMaximumValueTimestamp, FieldMinimumValue, FieldMinimumValueTimestamp, -20, 40, 5)
				' Each target gets eight calls in the same order. The first uses the current field
				' set, the next four use the Pre1 to Pre4 field sets, and the last three pass ""
				' for all four field names. The three numeric arguments stay the same across all
				' eight calls for one target.
				Call CalcMinMax(tHaccTemp, FieldMaximumValuePre1, FieldMaximumValuePre1Timestamp, FieldMinimumValuePre1, FieldMinimumValuePre1Timestamp, -20, 40, 5)
				Call CalcMinMax(tHaccTemp, FieldMaximumValuePre2, FieldMaximumValuePre2Timestamp, FieldMinimumValuePre2, FieldMinimumValuePre2Timestamp, -20, 40, 5)
				Call CalcMinMax(tHaccTemp, FieldMaximumValuePre3, FieldMaximumValuePre3Timestamp, FieldMinimumValuePre3, FieldMinimumValuePre3Timestamp, -20, 40, 5)
				Call CalcMinMax(tHaccTemp, FieldMaximumValuePre4, FieldMaximumValuePre4Timestamp, FieldMinimumValuePre4, FieldMinimumValuePre4Timestamp, -20, 40, 5)
				Call CalcMinMax(tHaccTemp, "", "", "", "", -20, 40, 5)
				Call CalcMinMax(tHaccTemp, "", "", "", "", -20, 40, 5)
				Call CalcMinMax(tHaccTemp, "", "", "", "", -20, 40, 5)

				' Hum, AirP and WC all use the numeric arguments 0, 50, 5. The other targets use
				' their own values: tHaccTemp uses -20, 40, 5, tHaccWind uses 0, 2500, 250,
				' WindDir uses 0, 100, 10 and SonnenSchein uses 0, 24, 2.
				Call CalcMinMax(Hum, FieldMaximumValue, FieldMaximumValueTimestamp, FieldMinimumValue, FieldMinimumValueTimestamp, 0, 50, 5)
				Call CalcMinMax(Hum, FieldMaximumValuePre1, FieldMaximumValuePre1Timestamp, FieldMinimumValuePre1, FieldMinimumValuePre1Timestamp, 0, 50, 5)
				Call CalcMinMax(Hum, FieldMaximumValuePre2, FieldMaximumValuePre2Timestamp, FieldMinimumValuePre2, FieldMinimumValuePre2Timestamp, 0, 50, 5)
				Call CalcMinMax(Hum, FieldMaximumValuePre3, FieldMaximumValuePre3Timestamp, FieldMinimumValuePre3, FieldMinimumValuePre3Timestamp, 0, 50, 5)
				Call CalcMinMax(Hum, FieldMaximumValuePre4, FieldMaximumValuePre4Timestamp, FieldMinimumValuePre4, FieldMinimumValuePre4Timestamp, 0, 50, 5)
				Call CalcMinMax(Hum, "", "", "", "", 0, 50, 5)
				Call CalcMinMax(Hum, "", "", "", "", 0, 50, 5)
				Call CalcMinMax(Hum, "", "", "", "", 0, 50, 5)

				Call CalcMinMax(AirP, FieldMaximumValue, FieldMaximumValueTimestamp, FieldMinimumValue, FieldMinimumValueTimestamp, 0, 50, 5)
				Call CalcMinMax(AirP, FieldMaximumValuePre1, FieldMaximumValuePre1Timestamp, FieldMinimumValuePre1, FieldMinimumValuePre1Timestamp, 0, 50, 5)
				Call CalcMinMax(AirP, FieldMaximumValuePre2, FieldMaximumValuePre2Timestamp, FieldMinimumValuePre2, FieldMinimumValuePre2Timestamp, 0, 50, 5)
				Call CalcMinMax(AirP, FieldMaximumValuePre3, FieldMaximumValuePre3Timestamp, FieldMinimumValuePre3, FieldMinimumValuePre3Timestamp, 0, 50, 5)
				Call CalcMinMax(AirP, FieldMaximumValuePre4, FieldMaximumValuePre4Timestamp, FieldMinimumValuePre4, FieldMinimumValuePre4Timestamp, 0, 50, 5)
				Call CalcMinMax(AirP, "", "", "", "", 0, 50, 5)
				Call CalcMinMax(AirP, "", "", "", "", 0, 50, 5)
				Call CalcMinMax(AirP, "", "", "", "", 0, 50, 5)

				Call CalcMinMax(WC, FieldMaximumValue, FieldMaximumValueTimestamp, FieldMinimumValue, FieldMinimumValueTimestamp, 0, 50, 5)
				Call CalcMinMax(WC, FieldMaximumValuePre1, FieldMaximumValuePre1Timestamp, FieldMinimumValuePre1, FieldMinimumValuePre1Timestamp, 0, 50, 5)
				Call CalcMinMax(WC, FieldMaximumValuePre2, FieldMaximumValuePre2Timestamp, FieldMinimumValuePre2, FieldMinimumValuePre2Timestamp, 0, 50, 5)
				Call CalcMinMax(WC, FieldMaximumValuePre3, FieldMaximumValuePre3Timestamp, FieldMinimumValuePre3, FieldMinimumValuePre3Timestamp, 0, 50, 5)
				Call CalcMinMax(WC, FieldMaximumValuePre4, FieldMaximumValuePre4Timestamp, FieldMinimumValuePre4, FieldMinimumValuePre4Timestamp, 0, 50, 5)
				Call CalcMinMax(WC, "", "", "", "", 0, 50, 5)
				Call CalcMinMax(WC, "", "", "", "", 0, 50, 5)
				Call CalcMinMax(WC, "", "", "", "", 0, 50, 5)

				' tHaccWind is the same target the wind speed windows above write through, so on
				' tick 50 this pass follows both the one-second and the hour-window calls for it.
				Call CalcMinMax(tHaccWind, FieldMaximumValue, FieldMaximumValueTimestamp, FieldMinimumValue, FieldMinimumValueTimestamp, 0, 2500, 250)
				Call CalcMinMax(tHaccWind, FieldMaximumValuePre1, FieldMaximumValuePre1Timestamp, FieldMinimumValuePre1, FieldMinimumValuePre1Timestamp, 0, 2500, 250)
				Call CalcMinMax(tHaccWind, FieldMaximumValuePre2, FieldMaximumValuePre2Timestamp, FieldMinimumValuePre2, FieldMinimumValuePre2Timestamp, 0, 2500, 250)
				Call CalcMinMax(tHaccWind, FieldMaximumValuePre3, FieldMaximumValuePre3Timestamp, FieldMinimumValuePre3, FieldMinimumValuePre3Timestamp, 0, 2500, 250)
				Call CalcMinMax(tHaccWind, FieldMaximumValuePre4, FieldMaximumValuePre4Timestamp, FieldMinimumValuePre4, FieldMinimumValuePre4Timestamp, 0, 2500, 250)
				Call CalcMinMax(tHaccWind, "", "", "", "", 0, 2500, 250)
				Call CalcMinMax(tHaccWind, "", "", "", "", 0, 2500, 250)
				Call CalcMinMax(tHaccWind, "", "", "", "", 0, 2500, 250)

				Call CalcMinMax(WindDir, FieldMaximumValue, FieldMaximumValueTimestamp, FieldMinimumValue, FieldMinimumValueTimestamp, 0, 100, 10)
				Call CalcMinMax(WindDir, FieldMaximumValuePre1, FieldMaximumValuePre1Timestamp, FieldMinimumValuePre1, FieldMinimumValuePre1Timestamp, 0, 100, 10)
				Call CalcMinMax(WindDir, FieldMaximumValuePre2, FieldMaximumValuePre2Timestamp, FieldMinimumValuePre2, FieldMinimumValuePre2Timestamp, 0, 100, 10)
				Call CalcMinMax(WindDir, FieldMaximumValuePre3, FieldMaximumValuePre3Timestamp, FieldMinimumValuePre3, FieldMinimumValuePre3Timestamp, 0, 100, 10)
				Call CalcMinMax(WindDir, FieldMaximumValuePre4, FieldMaximumValuePre4Timestamp, FieldMinimumValuePre4, FieldMinimumValuePre4Timestamp, 0, 100, 10)
				Call CalcMinMax(WindDir, "", "", "", "", 0, 100, 10)
				Call CalcMinMax(WindDir, "", "", "", "", 0, 100, 10)
				Call CalcMinMax(WindDir, "", "", "", "", 0, 100, 10)

				' SonnenSchein is the object that received the daily total through WriteValue
				' earlier in this tick, so this pass runs after that write.
				Call CalcMinMax(SonnenSchein, FieldMaximumValue, FieldMaximumValueTimestamp, FieldMinimumValue, FieldMinimumValueTimestamp, 0, 24, 2)
				Call CalcMinMax(SonnenSchein, FieldMaximumValuePre1, FieldMaximumValuePre1Timestamp, FieldMinimumValuePre1, FieldMinimumValuePre1Timestamp, 0, 24, 2)
				Call CalcMinMax(SonnenSchein, FieldMaximumValuePre2, FieldMaximumValuePre2Timestamp, FieldMinimumValuePre2, FieldMinimumValuePre2Timestamp, 0, 24, 2)
				Call CalcMinMax(SonnenSchein, FieldMaximumValuePre3, FieldMaximumValuePre3Timestamp, FieldMinimumValuePre3, FieldMinimumValuePre3Timestamp, 0, 24, 2)
				Call CalcMinMax(SonnenSchein, FieldMaximumValuePre4, FieldMaximumValuePre4Timestamp, FieldMinimumValuePre4, FieldMinimumValuePre4Timestamp, 0, 24, 2)
				Call CalcMinMax(SonnenSchein, "", "", "", "", 0, 24, 2)
				Call CalcMinMax(SonnenSchein, "", "", "", "", 0, 24, 2)
				Call CalcMinMax(SonnenSchein, "", "", "", "", 0, 24, 2)
			End If


			' The counter wraps after 60. It reaches 60, the hour group runs for that value, then
			' it drops to 0; the next tick counts 1 and starts the day group, which makes the
			' cycle 60 ticks long. A tick that throws skips this wrap, so the counter can pass 60
			' before a later tick resets it.
			If lngCalc > 59 Then lngCalc = 0
			' Cleared only after every group has finished without an exception, so the full set of
			' calculations runs on at least the first successful tick.
			bolInit = False
			' Turned off only on the normal path; the Catch block leaves the LED as it was.
			LedCalc.LEDValue = False

		Catch ex As Exception
			' The VB runtime fills Err.Number from the caught exception. All calls after the
			' failing one are skipped for this tick, and so are the counter wrap and the flag and
			' LED resets.
			ErrorHandler.RaiseError("Calc", Err.Number, ex.ToString, ex.Source)

		End Try

	End Sub

#End Region

End Class
