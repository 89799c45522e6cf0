' Partial user-control code that turns incoming key protocols, button clicks and timer ticks into
' navigation, keyboard input and display refreshes. RecieveProto either moves _currentIndex
' through _houseList or forwards the key to the late-bound _activePanel; while the shared
' Panel_BaseClass.KeyboardOn flag is set, it collects digits in _inputBuffer instead. Every
' protocol then clears _isBuzzerOn, refreshes and restarts two countdowns, _secondsLeft and
' _panelIndex. Each timer tick runs those countdowns down, falls back to another index, clears
' _isInitialized and fires periodic refreshes. BuildDisplayLines appends command strings to
' _displayLines and sets LEDs from the bell checkbox.
Partial Public Class EADispModul_KIT129
    Inherits System.Windows.Forms.UserControl

    Public Delegate Function RecDeleg(ByVal Protocol As String) As Boolean

    ''' <summary>
    ''' Reloaded from _blinkCount when it reaches zero or below; a refresh fires when it counts down
    ''' to exactly zero.
    ''' </summary>
    Dim _blinkCounter As Integer
    ''' <summary>
    ''' Grows by one every tick and is reset only when the idle refresh in OnTimerTick fires.
    ''' </summary>
    Dim _cycleCounter As Integer

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtRefresh.Click
        Me.RefreshDisplay()
    End Sub

    ''' <summary>
    ''' Only appends and never clears _displayLines, so the caller decides when old lines are
    ''' dropped.
    ''' </summary>
    Private Sub BuildDisplayLines(ByVal keyText As String)

        Me._displayLines.Add("00")
        Me._displayLines.Add("A1")

        Me._displayLines.Add("A4")
        Me._displayLines.Add("A4")
        ' While the buzzer is on or keyboard mode is active, the text lines are skipped and only
        ' the fixed command strings are added.
        If Me._isBuzzerOn Or Panel_BaseClass.KeyboardOn Then
        Else
            Me._displayLines.Add("4" & Chr(128) & "Schlüsselkastenöffnung")
            Me._displayLines.Add("1")
            Me._displayLines.Add("5" & keyText & "betätigen")
            Me.ErrorLabel.Text = keyText

        End If


        Me._displayLines.Add("O")
        Me._displayLines.Add("A3")
        Me._displayLines.Add("A4")
        If Me._isBuzzerOn Or Panel_BaseClass.KeyboardOn Then

        Else
            Me._displayLines.Add("1" & Chr(Me._firstRowCode + 12) & "aus")
            Me._displayLines.Add("1" & Chr(Me._firstRowCode + 13) & "ein")
            Me._displayLines.Add("1" & Chr(Me._firstRowCode + 14) & "beide")
        End If


        Dim isChecked As Boolean
        ' An indeterminate bell checkbox counts as checked only while _isInitialized holds, which
        ' is after a protocol and before the _panelIndex countdown expires.
        Select Case Me.CbBell.CheckState
            Case CheckState.Checked
                isChecked = True
            Case CheckState.Unchecked
                isChecked = False
            Case CheckState.Indeterminate
                isChecked = Me._isInitialized
        End Select

        ' Either the reset line is shown with LED23 lit, or the bell state goes out as Chr(1) or
        ' Chr(0) with LedTest mirroring it.
        If Me._enabledFlag And Not isChecked Then
            Me.LED23.LEDValue = True
            Me.LedTest.LEDValue = False

            Me._displayLines.Add("1Reset " & Chr(128))

        Else
            Me._displayLines.Add("H" & Chr(128) & "e" & IIf(isChecked, Chr(1), Chr(0)))
            Me.LedTest.LEDValue = isChecked
            Me.LED23.LEDValue = False
        End If


    End Sub

    Public Function RecieveProto(ByVal Protocol As String) As Boolean
        Me.LedBusy.LEDValue = True


        Me._isInitialized = True

        ' With the buzzer on, the key itself is ignored, but the state reset after the Select
        ' still runs.
        If Not Me._isBuzzerOn Then
            If Not Panel_BaseClass.KeyboardOn Then
                Select Case Protocol
                    Case "14"
                        Me._currentIndex += 1
                        ' Forward navigation wraps: with three houses, index 2 becomes 3 and is
                        ' reset to 0.
                        If Me._currentIndex > Me._houseList.Count - 1 Then
                            Me._currentIndex = 0

                        End If
                    Case "13"
                        ' A _pageCount of -1 leaves the index unchanged.
                        If Me._pageCount > -1 Then
                            Me._currentIndex = Me._pageCount
                        End If

                    Case "12"
                        Me._currentIndex -= 1
                        ' Backward navigation wraps from 0 to Count - 1; with an empty list this
                        ' gives -1.
                        If Me._currentIndex < 0 Then
                            Me._currentIndex = Me._houseList.Count - 1

                        End If
                    Case Else
                        ' GotoPanel is cleared first so a value from an earlier key cannot select an
                        ' entry. _activePanel is Object, so these calls bind late.
                        Me._activePanel.GotoPanel = ""
                        Me._activePanel.KeyEvent(Protocol)
                        If Me._activePanel.GotoPanel <> "" Then
                            Dim filename As String
                            ' Only the trimmed, lower-cased directory name is compared with
                            ' GotoPanel, and the index returned by ArrayList.Add is used. If
                            ' several names match, the last one wins.
                            For Each filename In System.IO.Directory.GetDirectories(Me._houseAccess.HauseBasePath & "\LAM")

                                Dim i As Integer = Me._houseList.Add(New InterfacesAndClasses.HouseBaseAccess(filename))

                                If System.IO.Path.GetFileName(filename).Trim.ToLower = Me._activePanel.GotoPanel.Trim.ToLower Then
                                    Me._currentIndex = i

                                End If
                            Next
                        End If
                End Select
            Else


                ' Codes not listed here are ignored, and "11" hands the buffer over without
                ' emptying it.
                Select Case Protocol
                    Case "13"
                        Me._inputBuffer &= "¹"
                    Case "1"
                        Me._inputBuffer &= "1"
                    Case "2"
                        Me._inputBuffer &= "2"
                    Case "3"

                        Me._inputBuffer &= "3"

                    Case "4"
                        Me._inputBuffer &= "4"
                    Case "5"
                        Me._inputBuffer &= "5"
                    Case "6"
                        Me._inputBuffer &= "6"
                    Case "7"
                        Me._inputBuffer &= "7"
                    Case "8"
                        Me._inputBuffer &= "8"
                    Case "9"
                        Me._inputBuffer &= "9"

                    Case "10"
                        Me._inputBuffer = ""

                    Case "11"
                        Panel_BaseClass.KeyboardOn = False
                        If Not Me._activePanel Is Nothing Then Me._activePanel.KeyboardOutput(Me._inputBuffer)

                End Select

            End If
        End If

        ' This runs for every protocol, including ignored ones, so both countdowns measure time
        ' since the last key.
        Me._isBuzzerOn = False
        Me.RefreshDisplay()

        Me._secondsLeft = Me._firstThreshold
        Me._panelIndex = Me._displayMode


        Me.LedBusy.LEDValue = False

        Return True

    End Function

    Private Sub OnTimerTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondTimer.Tick
        If Me._secondsLeft > 0 Then
            Me._secondsLeft -= 1
            ' This runs only on the tick where _secondsLeft drops from 1 to 0, because of the > 0
            ' guard above.
            If Me._secondsLeft < 1 And Me._fallbackSeconds > -1 Then

                Me._currentIndex = Me._fallbackSeconds

                Me.RefreshDisplay()

            End If

        End If
        Me.TxFallbackTimer.Text = CStr(Me._secondsLeft)
        If Me._panelIndex > 0 Then
            Me._panelIndex -= 1

            ' When the countdown expires, the display counts as uninitialized and, with
            ' _autoRefresh set, the buzzer flag is raised.
            If Me._panelIndex < 1 Then
                Me._isInitialized = False
                If Me._autoRefresh Then
                    Me._isBuzzerOn = True
                End If
                Me.RefreshDisplay()
            End If
        End If
        Me.TxLightTimer.Text = CStr(Me._panelIndex)
        If Not Me._isInitialized Then
            If Me._autoRefresh Then
                _isBuzzerOn = True
            End If

        End If

        _cycleCounter += 1

        ' While the display is uninitialized and enabled, every fifth tick clears the buzzer flag
        ' and refreshes. The block at 189 raises the flag again on the next tick.
        If Not Me._isInitialized And Me._enabledFlag And _cycleCounter > 4 Then
            Me._isBuzzerOn = False

            _cycleCounter = 0
            Me.RefreshDisplay()

        End If


        ' With _blinkCount 3, a refresh fires every third tick; with 1, every tick; with 0 or
        ' less, the counter goes to -1 and never reaches zero.
        If _blinkCounter <= 0 Then
            _blinkCounter = Me._blinkCount
        End If

        _blinkCounter -= 1

        If _blinkCounter = 0 Then


            Me.RefreshDisplay()

        End If

    End Sub

    ''' <summary>
    ''' Stops itself first, so each Start sends the status text once.
    ''' </summary>
    Private Sub OnStopTimerElapsed(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        Me.RefreshTimer.Stop()
        Me.SendStatusText()

    End Sub

    ''' <summary>
    ''' The on-screen buttons reuse the key codes: this one sends 12 (back), the next 13 (jump) and
    ''' then 14 (forward).
    ''' </summary>
    Private Sub OnPrevClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        Me.RecieveProto("12")
    End Sub

    Private Sub OnSelectClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.RecieveProto("13")
    End Sub

    Private Sub OnNextClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.RecieveProto("14")
    End Sub

    Private Sub OnRefreshRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkPrgAds.LinkClicked
        Me.RefreshDisplay()
    End Sub

End Class
