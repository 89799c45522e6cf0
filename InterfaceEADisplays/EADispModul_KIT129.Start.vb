' Initializes the control from the settings store at the given base path: it reads a row code,
' thresholds, display mode, blink count and auto-refresh flag, then registers RecieveProto as a
' receive callback on the passed communication object. It collects stores for the subdirectories
' of two folders into the shared _houseList and records which entries match configured names.
' Counters are then seeded before the first display refresh.
Imports System.IO

Partial Public Class EADispModul_KIT129
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    '''  Öffnet alle Verzeichnisse, Liest alle Dateien
    ''' und füllt die Textfelder mit Inhalt
    ''' </summary>
    Public Sub start(ByVal HouseBasePath As String, ByVal ComInterface As Object)
        Dim Index As Integer

        _comInterface = ComInterface

        _houseAccess = New InterfacesAndClasses.HouseBaseAccess(HouseBasePath)
        ' Val returns 0 for text that does not start with a number, so such a setting becomes 0.
        _firstRowCode = CInt(Val(_houseAccess.ReadText(StringCatalog.LookupTable.GetString(8118), StringCatalog.LookupTable.GetString(8136))))
        DescriptionLabel.Text = CStr(_firstRowCode)
        _firstThreshold = CInt(Val(_houseAccess.ReadText(KeySecCat, KeySecTx)))
        _displayMode = CInt(Val(_houseAccess.ReadText(HeadSecCat, HeadSecTxt)))
        _blinkCount = CInt(Val(_houseAccess.ReadText(ListcorsorPositionSecCat, ListcorsorPositionSecTxt)))
        _autoRefresh = CBool(Val(_houseAccess.ReadBooleanText(LiveEnableSecCat, LiveEnableSecTxt)))

        ' When LesenRecieved returns False, the label turns red and the LED comes on, but start
        ' still continues.
        If Not _comInterface.LesenRecieved(_firstRowCode, New RecDeleg(AddressOf RecieveProto)) Then
            DescriptionLabel.BackColor = Color.Red
            LedPower.LEDValue = True
        End If

        ' This stays -1 when no directory name matches the configured name; names are compared
        ' trimmed and case-insensitively.
        _fallbackSeconds = -1
        For Each dir As String In Directory.GetDirectories(_houseAccess.HauseBasePath & StringCatalog.LookupTable.GetString(8338))
            Index = _houseList.Add(New InterfacesAndClasses.HouseBaseAccess(dir))
            If Path.GetFileName(dir).Trim().ToLower = _houseAccess.ReadText(StringCatalog.LookupTable.GetString(8356), "").Trim.ToLower Then
                _fallbackSeconds = Index
            End If
        Next

        _pageCount = 0
        ' Both loops add to the same _houseList, so indices continue from the first loop. For
        ' example, if the first loop added three entries to an empty list, the first directory
        ' here gets index 3. With no match, the value stays 0.
        For Each dir As String In Directory.GetDirectories(_houseAccess.HauseBasePath & StringCatalog.LookupTable.GetString(8386))
            Index = _houseList.Add(New InterfacesAndClasses.HouseBaseAccess(dir))
            If Path.GetFileName(dir).Trim().ToLower = _houseAccess.ReadText(StringCatalog.LookupTable.GetString(8404), "").Trim.ToLower Then
                _pageCount = Index
            End If
        Next

        _secondsLeft = _firstThreshold
        _panelIndex = _displayMode

        RefreshDisplay()

    End Sub

End Class
