' Runs once per CalcTimerMin tick, turning the current measured values into stored series and
' readouts for this weather control. Each tick adds to a rain total in _measuredValue07 while
' _rainActive is set, resets that total when the stored day number changes, and saves it through
' _houseBase09. It then feeds seven measured values into series of growing span, each paired with
' its own _houseBase store. A static tick counter that runs from 1 to 60 throttles the longer
' spans and the min/max readouts, and a static first-run flag forces every block to run on the
' first successful tick. The day check must read the stored day before the new day is written, or
' the reset could never fire.
Imports InterfacesAndClasses
Imports InterfacesAndClasses2
Imports Rappo
Imports System.Resources


Partial Public Class RenleVex_Wetter_A
    Inherits System.Windows.Forms.UserControl
    Implements ModuleFilter.IModule

    ''' <summary>
    ''' Handles CalcTimerMin.Tick, so each timer tick runs one full pass; the second parameter is
    ''' the escaped keyword [as] used as an ordinary EventArgs name, and neither parameter is read.
    ''' The whole pass sits in one Try, so a failure in any store or series call skips every step
    ''' after it for that tick.
    ''' </summary>
    Private Sub UpdateWeather(ByVal o As Object, ByVal [as] As EventArgs) Handles CalcTimerMin.Tick
        ' Tick counter kept across calls by Static; it is typed Object, so the += and Mod below
        ' run late-bound on the boxed Integer. After the increment it holds 1..60, because the
        ' check near the end sets it back to 0 once it passes 59.
        Static _staticCache As Object = 0
        ' First-run flag, True only until the first pass that reaches the end of the Try; while
        ' True, every throttled block runs regardless of the counter.
        Static _staticReady As Boolean = True

        Try

            ' Turns the LED on for the length of the pass; it is switched off only on the success
            ' path at the end, so a caught exception leaves it lit.
            LedCalc.LEDValue = True
            ' Counts this tick before any throttle test, so the first tick tests with 1, the tenth
            ' with 10, and so on.
            _staticCache += 1

            ' Adds one sixtieth per tick while _rainActive is True; for example 90 ticks with rain
            ' active raise the total by 1.5. Ticks without rain leave it unchanged.
            If _rainActive = True Then
                Me._measuredValue07 = Me._measuredValue07 + (1 / 60)
            End If

            ' Runs every tick, before any value is stored, so everything it refreshes is current
            ' when the series calls below read fields.
            UpdateSolarValues()

            ' Parses the day number saved on an earlier tick with Val and compares it with today's
            ' day of year. Any difference resets the rain total, so the total restarts after
            ' midnight: stored 45 on day 46 gives 0. Only the day of year is compared, not the
            ' year.
            If Val(_houseBase09.ReadText("0100020801FF", "101F030000FF")) <> Now.DayOfYear Then
                ' Clears only the running total; the series already holding earlier values are
                ' left alone, and the 1-second series gets this 0 later in the same pass.
                Me._measuredValue07 = 0
            End If

            ' Saves today's day number only after the comparison above. Saving it first would make
            ' the comparison always match, and the total would never reset.
            _houseBase09.WriteText("0100020801FF", Now.DayOfYear)

            ' Stores the rain total rounded to two decimals, e.g. 0.41666 becomes 0.42, while the
            ' unrounded value stays in _measuredValue07 for the next tick to add to. The keys and
            ' 120 are passed through as WriteValue expects them.
            WriteValue(_houseBase09, Math.Round(_measuredValue07, 2), "0100280100FF", "101F030000FF", "0100020801FF", 120, "010001080000")


            ' Feeds every value on every tick with a one-second span and the last flag False. Each
            ' value always goes with the same store: 07 with _houseBase09, 01 to 04 with
            ' _houseBase03 to _houseBase06, luminance with _houseBase07 and 06 with _houseBase08.
            ' The longer spans below keep the same pairs, so a new value needs its store reused at
            ' every span.
            AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(0, 0, 1), _houseBase09, _pairSeries07, False)
            AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(0, 0, 1), _houseBase03, _pairSeries01, False)
            AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(0, 0, 1), _houseBase04, _pairSeries02, False)
            AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(0, 0, 1), _houseBase05, _pairSeries03, False)
            AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(0, 0, 1), _houseBase06, _pairSeries04, False)
            AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(0, 0, 1), _houseBase07, _pairSeries05, False)
            AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(0, 0, 1), _houseBase08, _pairSeries06, False)

            ' Runs on counter values 10, 20, 30, 40, 50 and 60, which is six times per 60-tick
            ' cycle, plus the first pass. `Or` evaluates both sides, and that is harmless here
            ' because neither side has effects.
            If _staticCache Mod 10 = 0 Or _staticReady Then

                ' Each value gets seven hour spans here: 1, 2, 4, 6, 8, 12 and 24. The
                ' three-argument TimeSpan is hours, minutes and seconds, so TimeSpan(2, 0, 0) is
                ' two hours. Only the 1-hour and 24-hour calls pass True as the last flag.
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(1, 0, 0), _houseBase03, _dailySeries01, True)

                ' Series numbering steps by seven per span, so _dailySeries01 to 07 hold the
                ' 1-hour span, 08 to 14 the 2-hour span, and so on up to 22 to 28 for 6 hours,
                ' with the index inside each span following the value.
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(2, 0, 0), _houseBase03, _dailySeries08, False)
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(4, 0, 0), _houseBase03, _dailySeries15, False)
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(6, 0, 0), _houseBase03, _dailySeries22, False)
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(8, 0, 0), _houseBase03, _extendedSeries01, False)

                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(12, 0, 0), _houseBase03, _wideSeries01, False)

                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(24, 0, 0), _houseBase03, _mediumSeries01, True)

                ' Same seven spans and flag pattern for _measuredValue02, always with
                ' _houseBase04.
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(1, 0, 0), _houseBase04, _dailySeries02, True)

                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(2, 0, 0), _houseBase04, _dailySeries09, False)
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(4, 0, 0), _houseBase04, _dailySeries16, False)
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(6, 0, 0), _houseBase04, _dailySeries23, False)
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(8, 0, 0), _houseBase04, _extendedSeries02, False)

                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(12, 0, 0), _houseBase04, _wideSeries02, False)

                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(24, 0, 0), _houseBase04, _mediumSeries02, True)

                ' Same pattern for _measuredValue03 with _houseBase05; its series carry index 03
                ' within each span group.
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(1, 0, 0), _houseBase05, _dailySeries03, True)

                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(2, 0, 0), _houseBase05, _dailySeries10, False)
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(4, 0, 0), _houseBase05, _dailySeries17, False)
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(6, 0, 0), _houseBase05, _dailySeries24, False)
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(8, 0, 0), _houseBase05, _extendedSeries03, False)

                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(12, 0, 0), _houseBase05, _wideSeries03, False)

                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(24, 0, 0), _houseBase05, _mediumSeries03, True)

                ' Same pattern for _measuredValue04 with _houseBase06, taking index 04 (and 11,
                ' 18, 25 in the daily groups).
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(1, 0, 0), _houseBase06, _dailySeries04, True)

                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(2, 0, 0), _houseBase06, _dailySeries11, False)
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(4, 0, 0), _houseBase06, _dailySeries18, False)
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(6, 0, 0), _houseBase06, _dailySeries25, False)
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(8, 0, 0), _houseBase06, _extendedSeries04, False)

                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(12, 0, 0), _houseBase06, _wideSeries04, False)

                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(24, 0, 0), _houseBase06, _mediumSeries04, True)

                ' Luminance takes slot 05 in every span group and is stored through _houseBase07.
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(1, 0, 0), _houseBase07, _dailySeries05, True)

                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(2, 0, 0), _houseBase07, _dailySeries12, False)
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(4, 0, 0), _houseBase07, _dailySeries19, False)
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(6, 0, 0), _houseBase07, _dailySeries26, False)
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(8, 0, 0), _houseBase07, _extendedSeries05, False)

                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(12, 0, 0), _houseBase07, _wideSeries05, False)

                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(24, 0, 0), _houseBase07, _mediumSeries05, True)

                ' _measuredValue06 takes slot 06 in every span group and goes through
                ' _houseBase08.
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(1, 0, 0), _houseBase08, _dailySeries06, True)

                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(2, 0, 0), _houseBase08, _dailySeries13, False)
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(4, 0, 0), _houseBase08, _dailySeries20, False)
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(6, 0, 0), _houseBase08, _dailySeries27, False)
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(8, 0, 0), _houseBase08, _extendedSeries06, False)

                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(12, 0, 0), _houseBase08, _wideSeries06, False)

                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(24, 0, 0), _houseBase08, _mediumSeries06, True)


                ' The rain total takes slot 07. After a day reset these hour series receive 0 on
                ' the next throttled pass, not the total from before the reset.
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(1, 0, 0), _houseBase09, _dailySeries07, True)

                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(2, 0, 0), _houseBase09, _dailySeries14, False)
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(4, 0, 0), _houseBase09, _dailySeries21, False)
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(6, 0, 0), _houseBase09, _dailySeries28, False)
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(8, 0, 0), _houseBase09, _extendedSeries07, False)

                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(12, 0, 0), _houseBase09, _wideSeries07, False)

                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(24, 0, 0), _houseBase09, _mediumSeries07, True)
            End If

            ' Runs once per 60-tick cycle, when the counter is 1, plus whenever the first-run flag
            ' is still set. On the very first tick both sides are true, since the counter is then
            ' 1.
            If _staticCache = 1 Or _staticReady Then

                ' The four-argument TimeSpan is days, hours, minutes and seconds, so TimeSpan(2,
                ' 0, 0, 0) is two days, unlike the three-argument hour spans above. Each value
                ' gets spans of 2, 3, 5, 7, 14, 30 and 365 days, and only 7, 30 and 365 days pass
                ' True.
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(2, 0, 0, 0), _houseBase03, _largeSeries01, False)
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(3, 0, 0, 0), _houseBase03, _xlSeries01, False)
                ' _mediumSeries08 to 14 hold the 5-day span, continuing the numbering after 01 to
                ' 07, which the 24-hour calls use.
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(5, 0, 0, 0), _houseBase03, _mediumSeries08, False)
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(7, 0, 0, 0), _houseBase03, _sampleSeries01, True)

                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(14, 0, 0, 0), _houseBase03, _sampleSeries08, False)
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(30, 0, 0, 0), _houseBase03, _extraSeries01, True)
                Me.AddSeriesValue(_measuredValue01, "01001F0700FF", New TimeSpan(365, 0, 0, 0), _houseBase03, _longSeries01, True)


                ' Same day spans for _measuredValue02 through _houseBase04.
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(2, 0, 0, 0), _houseBase04, _largeSeries02, False)
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(3, 0, 0, 0), _houseBase04, _xlSeries02, False)
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(5, 0, 0, 0), _houseBase04, _mediumSeries09, False)
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(7, 0, 0, 0), _houseBase04, _sampleSeries02, True)

                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(14, 0, 0, 0), _houseBase04, _sampleSeries09, False)
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(30, 0, 0, 0), _houseBase04, _extraSeries02, True)
                Me.AddSeriesValue(_measuredValue02, "01001F0700FF", New TimeSpan(365, 0, 0, 0), _houseBase04, _longSeries02, True)

                ' Same day spans for _measuredValue03 through _houseBase05.
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(2, 0, 0, 0), _houseBase05, _largeSeries03, False)
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(3, 0, 0, 0), _houseBase05, _xlSeries03, False)
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(5, 0, 0, 0), _houseBase05, _mediumSeries10, False)
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(7, 0, 0, 0), _houseBase05, _sampleSeries03, True)

                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(14, 0, 0, 0), _houseBase05, _sampleSeries10, False)
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(30, 0, 0, 0), _houseBase05, _extraSeries03, True)
                Me.AddSeriesValue(_measuredValue03, "01001F0700FF", New TimeSpan(365, 0, 0, 0), _houseBase05, _longSeries03, True)


                ' Same day spans for _measuredValue04 through _houseBase06.
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(2, 0, 0, 0), _houseBase06, _largeSeries04, False)
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(3, 0, 0, 0), _houseBase06, _xlSeries04, False)
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(5, 0, 0, 0), _houseBase06, _mediumSeries11, False)
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(7, 0, 0, 0), _houseBase06, _sampleSeries04, True)

                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(14, 0, 0, 0), _houseBase06, _sampleSeries11, False)
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(30, 0, 0, 0), _houseBase06, _extraSeries04, True)
                Me.AddSeriesValue(_measuredValue04, "01001F0700FF", New TimeSpan(365, 0, 0, 0), _houseBase06, _longSeries04, True)

                ' Luminance day spans, stored through _houseBase07 like its hour spans.
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(2, 0, 0, 0), _houseBase07, _largeSeries05, False)
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(3, 0, 0, 0), _houseBase07, _xlSeries05, False)
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(5, 0, 0, 0), _houseBase07, _mediumSeries12, False)
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(7, 0, 0, 0), _houseBase07, _sampleSeries05, True)

                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(14, 0, 0, 0), _houseBase07, _sampleSeries12, False)
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(30, 0, 0, 0), _houseBase07, _extraSeries05, True)
                Me.AddSeriesValue(_luminanceValue, "01001F0700FF", New TimeSpan(365, 0, 0, 0), _houseBase07, _longSeries05, True)

                ' _measuredValue06 day spans through _houseBase08.
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(2, 0, 0, 0), _houseBase08, _largeSeries06, False)
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(3, 0, 0, 0), _houseBase08, _xlSeries06, False)
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(5, 0, 0, 0), _houseBase08, _mediumSeries13, False)
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(7, 0, 0, 0), _houseBase08, _sampleSeries06, True)

                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(14, 0, 0, 0), _houseBase08, _sampleSeries13, False)
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(30, 0, 0, 0), _houseBase08, _extraSeries06, True)
                Me.AddSeriesValue(_measuredValue06, "01001F0700FF", New TimeSpan(365, 0, 0, 0), _houseBase08, _longSeries06, True)

                ' Rain total day spans through _houseBase09; like the hour spans they receive the
                ' total as it stands when this block runs.
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(2, 0, 0, 0), _houseBase09, _largeSeries07, False)
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(3, 0, 0, 0), _houseBase09, _xlSeries07, False)
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(5, 0, 0, 0), _houseBase09, _mediumSeries14, False)
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(7, 0, 0, 0), _houseBase09, _sampleSeries07, True)

                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(14, 0, 0, 0), _houseBase09, _sampleSeries14, False)
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(30, 0, 0, 0), _houseBase09, _extraSeries07, True)
                Me.AddSeriesValue(_measuredValue07, "01001F0700FF", New TimeSpan(365, 0, 0, 0), _houseBase09, _longSeries07, True)
            End If





            ' Runs only when the counter is 50, because the reset at 60 means 100 is never
            ' reached, so this is once per 60-tick cycle plus the first pass. Each call passes a
            ' store, two keys, a control type name, an entry name and three numbers.
            If _staticCache Mod 50 = 0 Or _staticReady Then
                ' Every store gets eight named entries, and all eight calls for one store share
                ' the same three numbers; here _houseBase03 uses -20, 40, 5.
                WriteMinMax(_houseBase03, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanBatteryComponents24h", -20, 40, 5)
                WriteMinMax(_houseBase03, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MaxMeanBatteryComponents24h", -20, 40, 5)
                WriteMinMax(_houseBase03, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Station_Temp_24", -20, 40, 5)
                WriteMinMax(_houseBase03, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Air_Temp_24", -20, 40, 5)

                WriteMinMax(_houseBase03, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinBatCurrent_24h", -20, 40, 5)
                WriteMinMax(_houseBase03, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MaxBatCurrent_24h", -20, 40, 5)

                WriteMinMax(_houseBase03, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanVoltage_Net", -20, 40, 5)
                WriteMinMax(_houseBase03, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanBatteryResistor", -20, 40, 5)

                ' _houseBase04 entries share 0, 50, 5.
                WriteMinMax(_houseBase04, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Total_Hours_Gen_ON", 0, 50, 5)
                WriteMinMax(_houseBase04, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Gen_PWR_Act_L1_24", 0, 50, 5)
                WriteMinMax(_houseBase04, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Gen_PWR_Act_L2_24", 0, 50, 5)
                WriteMinMax(_houseBase04, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Gen_PWR_Act_L3_24", 0, 50, 5)
                WriteMinMax(_houseBase04, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Gen_fuel_level_24", 0, 50, 5)
                WriteMinMax(_houseBase04, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Gen_RPM_24h", 0, 50, 5)
                WriteMinMax(_houseBase04, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Gen_Hr_Meter", 0, 50, 5)
                WriteMinMax(_houseBase04, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Gen_V_L1_24h", 0, 50, 5)

                ' _houseBase05 entries also use 0, 50, 5.
                WriteMinMax(_houseBase05, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Grid_Hours_OK", 0, 50, 5)
                WriteMinMax(_houseBase05, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Grid_PWR_Act_Total_24h", 0, 50, 5)
                WriteMinMax(_houseBase05, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Grid_PWR_Act_L1_24h", 0, 50, 5)
                WriteMinMax(_houseBase05, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Grid_PWR_Act_L2_24h", 0, 50, 5)
                WriteMinMax(_houseBase05, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Grid_PWR_Act_L3_24h", 0, 50, 5)
                WriteMinMax(_houseBase05, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Grid_Hours_Fault", 0, 50, 5)
                WriteMinMax(_houseBase05, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Grid_Watt_ON", 0, 50, 5)
                WriteMinMax(_houseBase05, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Grid_V_L1_24h", 0, 50, 5)

                ' _houseBase06 entries use 0, 50, 5 as well, so 04 to 06 match.
                WriteMinMax(_houseBase06, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Hours_Grid_ON_24", 0, 50, 5)
                WriteMinMax(_houseBase06, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Inverter_Hours_OFF", 0, 50, 5)
                WriteMinMax(_houseBase06, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Inverter_Hours_Overload", 0, 50, 5)
                WriteMinMax(_houseBase06, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Inverter_Hours_Hard_Charge", 0, 50, 5)
                WriteMinMax(_houseBase06, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Inverter_Hours_Fault", 0, 50, 5)
                WriteMinMax(_houseBase06, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Inverter_Hours_Grid_Connected", 0, 50, 5)
                WriteMinMax(_houseBase06, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Inverter_Hours_MPP", 0, 50, 5)
                WriteMinMax(_houseBase06, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Inverter_Hours_Error", 0, 50, 5)

                ' _houseBase07 entries use the widest triple, 0, 2500, 250.
                WriteMinMax(_houseBase07, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Consumption_24h_EM6400_P_act_total", 0, 2500, 250)
                WriteMinMax(_houseBase07, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Consumption_24h_EM6400_P_react_total", 0, 2500, 250)
                WriteMinMax(_houseBase07, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Consumption_24h_EM6400_P_app_total", 0, 2500, 250)
                WriteMinMax(_houseBase07, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Consumption_24h_EM6400_P_act_L1", 0, 2500, 250)
                WriteMinMax(_houseBase07, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Consumption_24h_EM6400_P_react_L1", 0, 2500, 250)
                WriteMinMax(_houseBase07, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Consumption_24h_EM6400_P_app_L1", 0, 2500, 250)
                WriteMinMax(_houseBase07, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Consumption_24h_EM6400_P_act_L2", 0, 2500, 250)
                WriteMinMax(_houseBase07, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Avg_Consumption_24h_EM6400_P_react_L2", 0, 2500, 250)

                ' _houseBase08 entries use 0, 100, 10.
                WriteMinMax(_houseBase08, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanPressure", 0, 100, 10)
                WriteMinMax(_houseBase08, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanFeuchte", 0, 100, 10)
                WriteMinMax(_houseBase08, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanWindspeed", 0, 100, 10)
                WriteMinMax(_houseBase08, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanSunCurrent", 0, 100, 10)
                WriteMinMax(_houseBase08, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanSunVoltage", 0, 100, 10)
                WriteMinMax(_houseBase08, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanWindCurrent", 0, 100, 10)
                WriteMinMax(_houseBase08, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanWindVoltage", 0, 100, 10)
                WriteMinMax(_houseBase08, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "MinMeanCharger_activ_current", 0, 100, 10)

                ' _houseBase09 entries use 0, 24, 2.
                WriteMinMax(_houseBase09, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Solar_Start_Min_24", 0, 24, 2)
                WriteMinMax(_houseBase09, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Solar_Start_Hours_ON_24", 0, 24, 2)
                WriteMinMax(_houseBase09, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Solar_Start_Cycles_ON_24", 0, 24, 2)
                WriteMinMax(_houseBase09, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Solar_Start_KWHr_24", 0, 24, 2)
                WriteMinMax(_houseBase09, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Solar_Start_Total_KWHr", 0, 24, 2)
                WriteMinMax(_houseBase09, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Solar_Start_Out_Power_24h", 0, 24, 2)
                WriteMinMax(_houseBase09, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Solar_Start_Elevation_Min_24", 0, 24, 2)
                WriteMinMax(_houseBase09, "01001F07", "01001F0700FF", "System.Windows.Forms.TextBox", "Solar_Start_Elevation_Max_24", 0, 24, 2)
            End If

            ' Wraps the counter after 60, so the next tick increments it to 1 and fires the
            ' once-per-cycle day-span block again. Without this reset, the block that tests for 1
            ' would run only once.
            If _staticCache > 59 Then
                _staticCache = 0
            End If

            ' Cleared only when the whole pass succeeds. An exception leaves it True, so the next
            ' tick runs every throttled block again, while the counter keeps the value it was
            ' given.
            _staticReady = False
            LedCalc.LEDValue = False

        Catch ex As Exception
            ' Reports the failure under the fixed code "9116" with the VB error number, the full
            ' exception text and its source. The LED and the first-run flag are not reset on this
            ' path.
            _errorPointer.RaiseError("9116", Err.Number, ex.ToString(), ex.Source)
        End Try


    End Sub

End Class
