Imports InterfacesAndClasses
Imports Welsavel

Partial Public Class RenleVexTS_RGBColorDimmerA
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    Private WithEvents AutoOffTimer As System.Timers.Timer

    ' wird benötigt um auf die Datenbank zuzugreifen
    Private TimerHouseBase As HouseBaseAccess
    ' Interface des Base-Moduls
    Private PV_ComInterface
    ' Adressen aller 3 Kanäle
    Private AdsBlue, AdsGreen, AdsRed As String
    ' benötigte "Working-Variables"
    Private WVHeight, WVColocolor, WVCounter, WVBlue, WVGreen, WVRed As Integer
    Private WVBlueAB, WVGreenAB, WVRedAB As Integer
    ' Start Sub des Interface-Moduls, die Funktionalität ist drin
    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object) Implements InterfacesAndClasses2.ModuleFilter.IModule.Start
        ' Started before the Try so that errors raised in it are not caught here.
        errpointer.Start()
        Try
            ' ermittelt die eigene Datenbankadresse
            TimerHouseBase = New HouseBaseAccess(HouseBasePath)
            ' Namen und Interface an die Funktionen übergeben
            PV_ComInterface = ComInterface
            ' eigene Datenbank anzeigen
            DBName.Text = IO.Path.GetFileName(HouseBasePath)
            ' Pfad ausschneiden und anzeigen
            DBPath.Text = Mid(HouseBasePath, GlobalParameters.HousBaseRoot.Length + 1)
            ' zeigt die anderen Datenbanken in diesem Verzeichnis an
            DBAttributes.Text = TimerHouseBase.ListAll()
            ' Laden aller Parameter
            Title.Text = TimerHouseBase.ReadText(LangLib.GetText(50), DBName.Text) ' Fader Typ B
            AdsBlue = TimerHouseBase.ReadText(LangLib.GetText(51), "") ' Empfangsadresse Blau
            ' Falls back to the shared send/receive address when no separate blue address is
            ' stored.
            If AdsBlue = "" Then AdsBlue = TimerHouseBase.ReadText(LangLib.GetText(3), "") ' Sende/Empfangsadresse
            AdsGreen = TimerHouseBase.ReadText(LangLib.GetText(52), "") ' Empfangsadresse Grün
            AdsRed = TimerHouseBase.ReadText(LangLib.GetText(53), "") ' Empfangsadresse Rot

            ' Prüfen und in Register-Adresse umwandeln, ROT
            WVHeight = Val(Mid(AdsBlue, 1, 1))
            ' A failed check only colours the label red. Parsing, registration and SetFB still go
            ' ahead with the out-of-range value.
            If WVHeight > 2 Or WVHeight < 1 Then TxAds_R.BackColor = Color.Red
            ' After this step an invalid height of 0 becomes -1 and still enters the index.
            WVHeight = WVHeight - 1 ' 0 basiert
            WVColocolor = InStr(LangLib.GetText(54), Mid(AdsBlue.ToUpper(), 2, 1)) ' Bereich lt LangLib !
            If WVColocolor < 1 Then TxAds_R.BackColor = Color.Red
            WVColocolor = WVColocolor - 1 ' 0 basiert
            ' Val returns 0 for missing or non-numeric text, so such an address fails the range
            ' check.
            WVCounter = Val(Mid(AdsBlue, 3))
            If WVCounter > 16 Or WVCounter < 1 Then TxAds_R.BackColor = Color.Red
            WVCounter = WVCounter - 1 ' 0 basiert
            'rechnen auf Index um
            WVBlue = &H101 + WVCounter + 8 * WVColocolor + 64 * WVHeight
            ' Same offsets on a base of 6557. For the example above this gives 6567. This value is
            ' only shown in TxRegister.
            WVBlueAB = 6557 + WVCounter + 8 * WVColocolor + 64 * WVHeight
            ' Each channel registers its own index, and all three channels share the one
            ' RecieveProto handler.
            Dim result = PV_ComInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_OR, WVBlue, New RecDeleg(AddressOf RecieveProto))
            ' The error LED is only ever switched on here, never reset.
            If Not result Then LedRegErr.LEDValue = True
            'Für Sende/Empfangsadresse (R:)
            If AdsGreen = "" Then AdsGreen = CStr(WVHeight + 1) & Mid(AdsBlue.ToUpper, 2, 1) & CStr(WVCounter + 2)

            ' Prüfen und in Register-Adresse umwandeln, Grün
            WVHeight = Val(Mid(AdsGreen, 1, 1))
            ' An empty green address was built from the blue height and letter with the counter
            ' plus one. A blue counter of 16 therefore gives 17 and is marked red.
            If WVHeight > 2 Or WVHeight < 1 Then TxAds_G.BackColor = Color.Red
            WVHeight = WVHeight - 1 ' 0 basiert
            WVColocolor = InStr(LangLib.GetText(54), Mid(AdsGreen.ToUpper, 2, 1)) 'Sonderbereich P
            If WVColocolor < 1 Then TxAds_G.BackColor = Color.Red
            WVColocolor = WVColocolor - 1 ' 0 basiert
            WVCounter = Val(Mid(AdsGreen, 3))
            If WVCounter > 16 Or WVCounter < 1 Then TxAds_G.BackColor = Color.Red
            WVCounter = WVCounter - 1 ' 0 basiert
            'rechnen auf Index um
            WVGreen = &H101 + WVCounter + 8 * WVColocolor + 64 * WVHeight
            WVGreenAB = 6557 + WVCounter + 8 * WVColocolor + 64 * WVHeight
            result = PV_ComInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_OR, WVGreen, New RecDeleg(AddressOf RecieveProto))
            If Not result Then LedRegErr.LEDValue = True
            'Für Empfangsadresse (R:)
            If AdsRed = "" Then AdsRed = CStr(WVHeight + 1) & Mid(AdsBlue.ToUpper, 2, 1) & CStr(WVCounter + 2)

            ' Prüfen und in Register-Adresse umwandeln, Blau
            WVHeight = Val(Mid(AdsRed, 1, 1))
            ' An empty red address takes the blue letter but the green height and counter plus
            ' one, because those working variables hold the green values at that point.
            If WVHeight > 2 Or WVHeight < 1 Then TxAds_B.BackColor = Color.Red
            WVHeight = WVHeight - 1 ' 0 basiert
            WVColocolor = InStr(LangLib.GetText(54), Mid(AdsRed.ToUpper, 2, 1)) 'Sonderbereich P
            If WVColocolor < 1 Then TxAds_B.BackColor = Color.Red
            WVColocolor = WVColocolor - 1 ' 0 basiert
            WVCounter = Val(Mid(AdsRed, 3))
            If WVCounter > 16 Or WVCounter < 1 Then TxAds_B.BackColor = Color.Red
            WVCounter = WVCounter - 1 ' 0 basiert
            'rechnen auf Index um
            WVRed = &H101 + WVCounter + 8 * WVColocolor + 64 * WVHeight
            WVRedAB = 6557 + WVCounter + 8 * WVColocolor + 64 * WVHeight
            result = PV_ComInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_OR, WVRed, New RecDeleg(AddressOf RecieveProto))
            If Not result Then LedRegErr.LEDValue = True

            ' Duplizieren auf Tx-Feld
            TxAds_R.Text = AdsBlue
            TxAds_G.Text = AdsGreen
            TxAds_B.Text = AdsRed
            TxRegister.Text = "Register B,G,R:" & WVBlue & "/" & WVBlueAB & " " & WVGreen & "/" & WVGreenAB & " " & WVRed & "/" & WVRedAB

            ' Anmeldung jetzt via CLI Version!!
            PV_ComInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_OR, WVBlue)
            PV_ComInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_OR, WVGreen)
            PV_ComInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_OR, WVRed)

            ReadModulValue()

            ' alle möglichen Ereignisse für die Datei Blue müssen konfiguriert werden
            FileSystemWatchTimer.Enabled = True
            ' The path must be set before EnableRaisingEvents, since raising events needs a valid
            ' directory.
            FileSystemWatcher.Path = TimerHouseBase.HauseBasePath
            FileSystemWatcher.EnableRaisingEvents = True
            AutoOffTimer.Enabled = True

        Catch ex As Exception
            errpointer.RaiseError("RenleVexTS_RGBColorDimmerA.Start", Err.Number, ex.ToString, ex.Source & "Name: " & If(TimerHouseBase Is Nothing, HouseBasePath, TimerHouseBase.EntryName) & " Pfad: " & If(TimerHouseBase Is Nothing, HouseBasePath, TimerHouseBase.HauseBasePath))
        End Try

    End Sub

End Class
