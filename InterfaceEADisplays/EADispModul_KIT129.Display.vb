' RefreshDisplay rebuilds the command lines for the house entry at _currentIndex and sends them
' through _comInterface.ShowText. It reads settings from _houseAccess and the entry's own store,
' picks a panel object from the stored panel type, and evaluates formulas in the F1 to F6
' subfolders and the Info folder, writing their results back. It then calls SendStatusText, which
' reuses the shared _displayLines list for a second send: panel interval output, a keyboard info
' screen, or a date and time screen while the buzzer is on. Each builder clears _displayLines
' first, so a send must happen before the next builder runs.
Imports InterfacesAndClasses

Partial Public Class EADispModul_KIT129
  Inherits UserControl



  Private Sub RefreshDisplay()

    ' Static keeps one ScriptRunner alive across calls, so every formula evaluation here reuses
    ' the same instance.
    Static runner As New ScriptRunner
    ' If the index is out of range, nothing is read, built or sent.
    If _currentIndex >= 0 And _currentIndex < _houseList.Count Then

      Dim EaCtrl As HouseBaseAccess = CType(_houseList(_currentIndex), HouseBaseAccess)

      TxPanelName.Text = IO.Path.GetFileName(EaCtrl.HauseBasePath)
      TxPanelNr.Text = CStr(_currentIndex)
      ' Val turns missing or non-numeric text into 0, so absent settings become 0 or False.
      _firstThreshold = CInt(Val(_houseAccess.ReadText(KeySecCat, KeySecTx)))
      _displayMode = CInt(Val(_houseAccess.ReadText(HeadSecCat, HeadSecTxt)))
      _autoRefresh = CBool(Val(_houseAccess.ReadBooleanText(LiveEnableSecCat, LiveEnableSecTxt)))

      _displayLines.Clear()
      BuildDisplayLines(EaCtrl.ReadText(EaTypeAsSecCat, IO.Path.GetFileName(EaCtrl.HauseBasePath)))

      ' Cleared first so that an unmatched panel type leaves no panel, and the later panel calls
      ' are skipped.
      _activePanel = Nothing

      Dim Ptyp As String = EaCtrl.ReadText(PanelTyp, "")
      ' The stored type is trimmed and upper-cased, and so are the constants, so matching ignores
      ' case and surrounding spaces. The nine input-field variants share one class and differ only
      ' by the number 1 to 9.
      Select Case Ptyp.Trim.ToUpper
        Case PanelTypes.Eingabefeld_FarbigerHintegrund.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 1)

        Case PanelTypes.Eingabefeld_1_2_3.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 2)

        Case PanelTypes.Eingabefeld_4_5_6.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 3)

        Case PanelTypes.Eingabefeld_7_8_9.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 4)

        Case PanelTypes.Eingabefeld_10_11_12.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 5)

        Case PanelTypes.ClockDate.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 6)

        Case PanelTypes.Eingabefeld_13_14_15.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 7)

        Case PanelTypes.Formeingabe.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 8)

        Case PanelTypes.Buzzerfunktion.ToUpper
          _activePanel = New Panel_Switch_Simple_1(EaCtrl, _firstRowCode, 9)

        Case PanelTypes.Mediareceiver.ToUpper
          _activePanel = New Panel_Media(EaCtrl, _firstRowCode, Panel_Media.ePaneltype.Tube)

        Case PanelTypes.RadioControl.ToUpper
          _activePanel = New Panel_Media(EaCtrl, _firstRowCode, Panel_Media.ePaneltype.Radio)

        Case PanelTypes.CDPlayer.ToUpper
          _activePanel = New Panel_Media(EaCtrl, _firstRowCode, Panel_Media.ePaneltype.Playlist)

        Case PanelTypes.Weckfunktion.ToUpper
          _activePanel = New Panel_WakeUp(EaCtrl, _firstRowCode)

      End Select


      ' zgz shifts the command codes by 12 while the buzzer is on, for example 106 becomes 118 and
      ' 112 becomes 124.
      Dim zgz As Integer = 0
      Dim vgn As String
      If Not Panel_BaseClass.KeyboardOn Then

        If _isBuzzerOn Then zgz = 12
        ' i gives folder names F1 to F6 and a row offset of (i - 1) * 11, so F3 uses row 22.
        For i As Object = 1 To 6


          If System.IO.Directory.Exists(_houseAccess.HauseBasePath & "\F" & i.ToString.Trim) Then

            Dim Fsb As New HouseBaseAccess(_houseAccess.HauseBasePath & "\F" & i.ToString.Trim)
            Dim Formel As String = Fsb.ReadText(FormelSecCatText, "")
            Dim Formelanswer As String = Fsb.ReadText(FormelSecCatTextResult, "")
            ' A blank formula keeps the stored result. Otherwise the result is recomputed and
            ' written back.
            If Not Formel.Trim = "" Then
              Formelanswer = CStr(runner.Eval(Formel))
              Fsb.WriteText(FormelSecCatTextResult, Formelanswer)

            End If

            Dim Ftyp As String = Fsb.ReadText(FootTyp, "").ToUpper

            Select Case Ftyp
              Case FootCmds.Rundruf.ToUpper
                ' The picture is chosen by the numeric value of the result. A result of "2"
                ' selects PictureOne2.png, and non-numeric text selects PictureOne0.png.
                If IO.File.Exists(Fsb.HauseBasePath & "\PictureOne" & Val(Formelanswer).ToString.Trim & ".png") Then
                  Using Bmp As New Bitmap(Fsb.HauseBasePath & "\PictureOne" & Val(Formelanswer).ToString.Trim & ".png")
                    EAHelperClass.SendPicture(CByte(106 + zgz), CByte((i - 1) * 11), Bmp, _displayLines)
                  End Using
                End If

              Case FootCmds.LiveMedia.ToUpper
                _displayLines.Add("HS")
                ' Row code, row offset and text are sent as one string ended by a zero character.
                _displayLines.Add("" & Chr(112 + zgz) & Chr(CInt((i - 1) * 11)) & Formelanswer & Chr(&H0))

            End Select


          End If

        Next

        Dim InfoBase As New HouseBaseAccess(_houseAccess.HauseBasePath & "\Info")
        vgn = InfoBase.ReadText(InfoSecCatTextLiveIsOn, "")
        ' The stored lock flag is used unless a live formula exists. In that case the evaluated
        ' value replaces it and is saved as "True" or "False".
        _enabledFlag = InfoBase.ReadBooleanText(InfoSecCatTextFootIsLocked, "")

        If Not vgn.Trim = "" Then
          _enabledFlag = CBool(runner.Eval(vgn))
          InfoBase.WriteText(InfoSecCatTextFootIsLocked, _enabledFlag.ToString)
        End If

      End If

      ' Panel content is added only when neither the buzzer nor the keyboard is active.
      If Not (_isBuzzerOn Or Panel_BaseClass.KeyboardOn) Then

        If Not _activePanel Is Nothing Then

          Call _activePanel.DisplayRefresh(_displayLines)
        End If

      End If
      ' The LED is lit only for the duration of the send.
      LedReady.LEDValue = True
      _comInterface.ShowText(_firstRowCode, _displayLines)
      LedReady.LEDValue = False

      ' SendStatusText clears _displayLines, which is why it runs only after the send above.
      Call SendStatusText()
      _blinkCount = CInt(Val((_houseAccess.ReadText(ListcorsorPositionSecCat, ListcorsorPositionSecTxt))))

    End If
  End Sub

  Private Sub SendStatusText()

    If Not _isBuzzerOn Then

      If Not Panel_BaseClass.KeyboardOn Then

        If _currentIndex >= 0 And _currentIndex < _houseList.Count Then

          ' The input buffer is emptied only on this normal path. The keyboard branch below keeps
          ' it.
          _inputBuffer = ""

          Dim EACtrlbase As HouseBaseAccess
          EACtrlbase = CType(_houseList(_currentIndex), HouseBaseAccess)
          _displayLines.Clear()
          Dim DispStyle As String = EACtrlbase.ReadText(CorsorPositionSecCat, "").Trim.ToUpper

          ' A blinking style sets the timer to 2 s and a fixed style to 5 s. Any other style
          ' leaves the timer as it was.
          Select Case DispStyle
            Case CoursorStyles.Blinkend.ToUpper
              RefreshTimer.Interval = 2000
              RefreshTimer.Start()

            Case CoursorStyles.Fixed.ToUpper

              RefreshTimer.Interval = 5000
              RefreshTimer.Start()
          End Select

          If Not _activePanel Is Nothing Then


            Call _activePanel.DisplayInterval(_displayLines)

            ' Nothing is sent if the panel added no interval lines.
            If _displayLines.Count > 0 Then

              LedReady.LEDValue = True

              Call _comInterface.ShowText(_firstRowCode, _displayLines)

              LedReady.LEDValue = False
            End If
          End If

        End If
      Else

        _displayLines.Clear()
        _displayLines.Add("Info")

        ' Row codes are _firstRowCode plus an offset, with hardware text on +&HA and status on
        ' +&HD.
        _displayLines.Add("SO" & Chr(_firstRowCode + &HA) & "Hardware")

        _displayLines.Add("S[" & Chr(_firstRowCode + &HD) & "Not Connected")

        _displayLines.Add("SK" & Chr(_firstRowCode + &HB) & "")

        _displayLines.Add("S" & Chr(_firstRowCode + &H1) & "")
        _displayLines.Add("S" & Chr(_firstRowCode + &H2) & "Version no 1")

        _displayLines.Add("S" & Chr(_firstRowCode + &H3) & "")

        _displayLines.Add("S" & Chr(_firstRowCode + &H4) & "")
        _displayLines.Add("S" & Chr(_firstRowCode + &H5) & "")
        _displayLines.Add("S" & Chr(_firstRowCode + &H6) & "")
        _displayLines.Add("S" & Chr(_firstRowCode + &H7) & "")
        _displayLines.Add("S" & Chr(_firstRowCode + &H8) & "")
        _displayLines.Add("S" & Chr(_firstRowCode + &H9) & "")

        _displayLines.Add("")
        ' The panel formats the current input buffer for the keyboard line, ended by a zero
        ' character.
        If Not _activePanel Is Nothing Then _displayLines.Add("" & _activePanel.KBOutputRule(_inputBuffer) & Chr(0))

        LedReady.LEDValue = True
        Call _comInterface.ShowText(_firstRowCode, _displayLines)
        LedReady.LEDValue = False

      End If
    Else

      _displayLines.Clear()
      ' While the buzzer is on, only date and time are shown, formatted as "dd MM yyyy" and "HH mm
      ' ss".
      _displayLines.Add("" & Chr(_firstRowCode + &HD) & "")
      _displayLines.Add("")
      _displayLines.Add("" & Now.ToString("dd MM yyyy") & "")
      _displayLines.Add("")
      _displayLines.Add("" & Now.ToString("HH mm ss") & "")
      _displayLines.Add("")
      _displayLines.Add("")

      Call _comInterface.ShowText(_firstRowCode, _displayLines)

    End If

  End Sub


End Class
