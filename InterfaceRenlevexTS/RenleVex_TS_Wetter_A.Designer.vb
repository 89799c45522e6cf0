Partial Class RenleVex_TS_Wetter_A
    Inherits System.Windows.Forms.UserControl

    'NOTE: Das Folgende ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ModulBackground2 = New InterfacesAndClasses.ModulBackground()
        Me.DBAttributes = New System.Windows.Forms.Label()
        Me.DBPath = New System.Windows.Forms.Label()
        Me.DBName = New System.Windows.Forms.Label()
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.LedDataHBIn = New InterfacesAndClasses.LED()
        Me.LedBusIn = New InterfacesAndClasses.LED()
        Me.LedOK = New InterfacesAndClasses.LED()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxV_ATemp = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxV_SonneSued = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxV_SonneWest = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxV_SonneOst = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxV_Tageslicht = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxV_Wind = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxV_Regen = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.CalcTimerMin = New System.Windows.Forms.Timer(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtTriggersTemp = New System.Windows.Forms.Button()
        Me.BtTriggersSonSud = New System.Windows.Forms.Button()
        Me.BtTriggersSonOst = New System.Windows.Forms.Button()
        Me.BtTriggersWest = New System.Windows.Forms.Button()
        Me.BtTriggersLicht = New System.Windows.Forms.Button()
        Me.BtTriggersSonRegen = New System.Windows.Forms.Button()
        Me.BtTriggersSonWind = New System.Windows.Forms.Button()
        Me.TxV_RegenH = New System.Windows.Forms.Label()
        Me.LedRegenPrg = New InterfacesAndClasses.LED()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.IA_Wind = New System.Windows.Forms.Label()
        Me.IA_Regen = New System.Windows.Forms.Label()
        Me.IA_ATemp = New System.Windows.Forms.Label()
        Me.IA_SonneSued = New System.Windows.Forms.Label()
        Me.IA_SonneWest = New System.Windows.Forms.Label()
        Me.IA_Tageslicht = New System.Windows.Forms.Label()
        Me.IA_SonneOst = New System.Windows.Forms.Label()
        Me.DisplayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LedCalc = New InterfacesAndClasses.LED()
        Me.TXRegister_Wind = New System.Windows.Forms.Label()
        Me.TXRegister_Regen = New System.Windows.Forms.Label()
        Me.TXRegister_ATemp = New System.Windows.Forms.Label()
        Me.TXRegister_SonneSued = New System.Windows.Forms.Label()
        Me.TXRegister_SonneWest = New System.Windows.Forms.Label()
        Me.TXRegister_SonneOst = New System.Windows.Forms.Label()
        Me.TXRegister_Tageslicht = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ModulBackground2
        '
        Me.ModulBackground2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground2.HouseBase = True
        Me.ModulBackground2.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground2.Name = "ModulBackground2"
        Me.ModulBackground2.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Heizung
        Me.ModulBackground2.Size = New System.Drawing.Size(800, 260)
        Me.ModulBackground2.TabIndex = 1
        '
        'DBAttributes
        '
        Me.DBAttributes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBAttributes.Location = New System.Drawing.Point(569, 75)
        Me.DBAttributes.Name = "DBAttributes"
        Me.DBAttributes.Size = New System.Drawing.Size(217, 237)
        Me.DBAttributes.TabIndex = 37
        Me.DBAttributes.Text = "DBAtr"
        '
        'DBPath
        '
        Me.DBPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBPath.Location = New System.Drawing.Point(569, 50)
        Me.DBPath.Name = "DBPath"
        Me.DBPath.Size = New System.Drawing.Size(216, 27)
        Me.DBPath.TabIndex = 36
        Me.DBPath.Text = "DBPath"
        '
        'DBName
        '
        Me.DBName.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBName.Location = New System.Drawing.Point(569, 28)
        Me.DBName.Name = "DBName"
        Me.DBName.Size = New System.Drawing.Size(215, 15)
        Me.DBName.TabIndex = 35
        Me.DBName.Text = "DBName"
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = "Err"
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(437, 200)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = "LedErr"
        Me.LedErr.Size = New System.Drawing.Size(27, 16)
        Me.LedErr.TabIndex = 34
        Me.LedErr.Tooltip = ""
        '
        'LedDataHBIn
        '
        Me.LedDataHBIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataHBIn.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataHBIn.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataHBIn.LEDText = "DatIn"
        Me.LedDataHBIn.LEDValue = False
        Me.LedDataHBIn.Location = New System.Drawing.Point(478, 121)
        Me.LedDataHBIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataHBIn.Name = "LedDataHBIn"
        Me.LedDataHBIn.Size = New System.Drawing.Size(16, 16)
        Me.LedDataHBIn.TabIndex = 33
        Me.LedDataHBIn.Tooltip = ""
        '
        'LedBusIn
        '
        Me.LedBusIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusIn.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedBusIn.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusIn.LEDText = "BusIn"
        Me.LedBusIn.LEDValue = False
        Me.LedBusIn.Location = New System.Drawing.Point(69, 75)
        Me.LedBusIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedBusIn.Name = "LedBusIn"
        Me.LedBusIn.Size = New System.Drawing.Size(16, 16)
        Me.LedBusIn.TabIndex = 32
        Me.LedBusIn.Tooltip = ""
        '
        'LedOK
        '
        Me.LedOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOK.LEDColor = System.Drawing.Color.Lime
        Me.LedOK.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOK.LEDText = "AT"
        Me.LedOK.LEDValue = False
        Me.LedOK.Location = New System.Drawing.Point(404, 200)
        Me.LedOK.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOK.Name = "LedOK"
        Me.LedOK.Size = New System.Drawing.Size(27, 16)
        Me.LedOK.TabIndex = 47
        Me.LedOK.Tooltip = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(145, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 18)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Temp. Letzte [°C]:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxV_ATemp
        '
        Me.TxV_ATemp.BackColor = System.Drawing.Color.White
        Me.TxV_ATemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxV_ATemp.Location = New System.Drawing.Point(242, 100)
        Me.TxV_ATemp.Name = "TxV_ATemp"
        Me.TxV_ATemp.Size = New System.Drawing.Size(60, 18)
        Me.TxV_ATemp.TabIndex = 49
        Me.TxV_ATemp.Text = "-"
        Me.TxV_ATemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(112, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(352, 142)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Wetterdaten:                                     Input Register [TS]:"
        '
        'TxV_SonneSued
        '
        Me.TxV_SonneSued.BackColor = System.Drawing.Color.White
        Me.TxV_SonneSued.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxV_SonneSued.Location = New System.Drawing.Point(242, 118)
        Me.TxV_SonneSued.Name = "TxV_SonneSued"
        Me.TxV_SonneSued.Size = New System.Drawing.Size(60, 18)
        Me.TxV_SonneSued.TabIndex = 52
        Me.TxV_SonneSued.Text = "-"
        Me.TxV_SonneSued.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(145, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 18)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Sonne Süd [W/m²]:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxV_SonneWest
        '
        Me.TxV_SonneWest.BackColor = System.Drawing.Color.White
        Me.TxV_SonneWest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxV_SonneWest.Location = New System.Drawing.Point(242, 136)
        Me.TxV_SonneWest.Name = "TxV_SonneWest"
        Me.TxV_SonneWest.Size = New System.Drawing.Size(60, 18)
        Me.TxV_SonneWest.TabIndex = 54
        Me.TxV_SonneWest.Text = "-"
        Me.TxV_SonneWest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(145, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 18)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "Sonne West [W/m²]:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxV_SonneOst
        '
        Me.TxV_SonneOst.BackColor = System.Drawing.Color.White
        Me.TxV_SonneOst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxV_SonneOst.Location = New System.Drawing.Point(242, 154)
        Me.TxV_SonneOst.Name = "TxV_SonneOst"
        Me.TxV_SonneOst.Size = New System.Drawing.Size(60, 18)
        Me.TxV_SonneOst.TabIndex = 56
        Me.TxV_SonneOst.Text = "-"
        Me.TxV_SonneOst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(145, 154)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 18)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Sonne Ost [W/m²]:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxV_Tageslicht
        '
        Me.TxV_Tageslicht.BackColor = System.Drawing.Color.White
        Me.TxV_Tageslicht.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxV_Tageslicht.Location = New System.Drawing.Point(242, 172)
        Me.TxV_Tageslicht.Name = "TxV_Tageslicht"
        Me.TxV_Tageslicht.Size = New System.Drawing.Size(60, 18)
        Me.TxV_Tageslicht.TabIndex = 60
        Me.TxV_Tageslicht.Text = "-"
        Me.TxV_Tageslicht.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(145, 172)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 18)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Tageslicht [lx]:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxV_Wind
        '
        Me.TxV_Wind.BackColor = System.Drawing.Color.White
        Me.TxV_Wind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxV_Wind.Location = New System.Drawing.Point(242, 64)
        Me.TxV_Wind.Name = "TxV_Wind"
        Me.TxV_Wind.Size = New System.Drawing.Size(60, 18)
        Me.TxV_Wind.TabIndex = 62
        Me.TxV_Wind.Text = "-"
        Me.TxV_Wind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Location = New System.Drawing.Point(145, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 18)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "Wind [km/h]:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxV_Regen
        '
        Me.TxV_Regen.BackColor = System.Drawing.Color.White
        Me.TxV_Regen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxV_Regen.Location = New System.Drawing.Point(208, 82)
        Me.TxV_Regen.Name = "TxV_Regen"
        Me.TxV_Regen.Size = New System.Drawing.Size(15, 18)
        Me.TxV_Regen.TabIndex = 69
        Me.TxV_Regen.Text = "0"
        Me.TxV_Regen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Location = New System.Drawing.Point(145, 82)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 18)
        Me.Label24.TabIndex = 68
        Me.Label24.Text = "Regen SE [mm/m² *h]:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label34.Location = New System.Drawing.Point(308, 64)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(155, 18)
        Me.Label34.TabIndex = 87
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Location = New System.Drawing.Point(308, 100)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(155, 18)
        Me.Label36.TabIndex = 89
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label37.Location = New System.Drawing.Point(308, 118)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(155, 18)
        Me.Label37.TabIndex = 90
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Location = New System.Drawing.Point(308, 136)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(155, 18)
        Me.Label38.TabIndex = 91
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Location = New System.Drawing.Point(308, 172)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(155, 18)
        Me.Label41.TabIndex = 93
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label42.Location = New System.Drawing.Point(308, 154)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(155, 18)
        Me.Label42.TabIndex = 92
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CalcTimerMin
        '
        Me.CalcTimerMin.Interval = 6000
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(100, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(400, 14)
        Me.Label7.TabIndex = 103
        Me.Label7.Text = "Wetter-Daten Analog für 'ThermostatSensor'"
        '
        'BtTriggersTemp
        '
        Me.BtTriggersTemp.BackColor = System.Drawing.Color.LightGray
        Me.BtTriggersTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTriggersTemp.Location = New System.Drawing.Point(302, 100)
        Me.BtTriggersTemp.Name = "BtTriggersTemp"
        Me.BtTriggersTemp.Size = New System.Drawing.Size(32, 18)
        Me.BtTriggersTemp.TabIndex = 104
        Me.BtTriggersTemp.Text = "Trigg."
        Me.BtTriggersTemp.UseVisualStyleBackColor = False
        '
        'BtTriggersSonSud
        '
        Me.BtTriggersSonSud.BackColor = System.Drawing.Color.LightGray
        Me.BtTriggersSonSud.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTriggersSonSud.Location = New System.Drawing.Point(302, 118)
        Me.BtTriggersSonSud.Name = "BtTriggersSonSud"
        Me.BtTriggersSonSud.Size = New System.Drawing.Size(32, 18)
        Me.BtTriggersSonSud.TabIndex = 105
        Me.BtTriggersSonSud.Text = "Trigg."
        Me.BtTriggersSonSud.UseVisualStyleBackColor = False
        '
        'BtTriggersSonOst
        '
        Me.BtTriggersSonOst.BackColor = System.Drawing.Color.LightGray
        Me.BtTriggersSonOst.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTriggersSonOst.Location = New System.Drawing.Point(302, 154)
        Me.BtTriggersSonOst.Name = "BtTriggersSonOst"
        Me.BtTriggersSonOst.Size = New System.Drawing.Size(32, 18)
        Me.BtTriggersSonOst.TabIndex = 107
        Me.BtTriggersSonOst.Text = "Trigg."
        Me.BtTriggersSonOst.UseVisualStyleBackColor = False
        '
        'BtTriggersWest
        '
        Me.BtTriggersWest.BackColor = System.Drawing.Color.LightGray
        Me.BtTriggersWest.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTriggersWest.Location = New System.Drawing.Point(302, 136)
        Me.BtTriggersWest.Name = "BtTriggersWest"
        Me.BtTriggersWest.Size = New System.Drawing.Size(32, 18)
        Me.BtTriggersWest.TabIndex = 106
        Me.BtTriggersWest.Text = "Trigg."
        Me.BtTriggersWest.UseVisualStyleBackColor = False
        '
        'BtTriggersLicht
        '
        Me.BtTriggersLicht.BackColor = System.Drawing.Color.LightGray
        Me.BtTriggersLicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTriggersLicht.Location = New System.Drawing.Point(302, 172)
        Me.BtTriggersLicht.Name = "BtTriggersLicht"
        Me.BtTriggersLicht.Size = New System.Drawing.Size(32, 18)
        Me.BtTriggersLicht.TabIndex = 109
        Me.BtTriggersLicht.Text = "Trigg."
        Me.BtTriggersLicht.UseVisualStyleBackColor = False
        '
        'BtTriggersSonRegen
        '
        Me.BtTriggersSonRegen.BackColor = System.Drawing.Color.LightGray
        Me.BtTriggersSonRegen.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTriggersSonRegen.Location = New System.Drawing.Point(302, 82)
        Me.BtTriggersSonRegen.Name = "BtTriggersSonRegen"
        Me.BtTriggersSonRegen.Size = New System.Drawing.Size(32, 18)
        Me.BtTriggersSonRegen.TabIndex = 111
        Me.BtTriggersSonRegen.Text = "Trigg."
        Me.BtTriggersSonRegen.UseVisualStyleBackColor = False
        '
        'BtTriggersSonWind
        '
        Me.BtTriggersSonWind.BackColor = System.Drawing.Color.LightGray
        Me.BtTriggersSonWind.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTriggersSonWind.Location = New System.Drawing.Point(302, 64)
        Me.BtTriggersSonWind.Name = "BtTriggersSonWind"
        Me.BtTriggersSonWind.Size = New System.Drawing.Size(32, 18)
        Me.BtTriggersSonWind.TabIndex = 110
        Me.BtTriggersSonWind.Text = "Trigg."
        Me.BtTriggersSonWind.UseVisualStyleBackColor = False
        '
        'TxV_RegenH
        '
        Me.TxV_RegenH.BackColor = System.Drawing.Color.White
        Me.TxV_RegenH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxV_RegenH.Location = New System.Drawing.Point(242, 82)
        Me.TxV_RegenH.Name = "TxV_RegenH"
        Me.TxV_RegenH.Size = New System.Drawing.Size(60, 18)
        Me.TxV_RegenH.TabIndex = 112
        Me.TxV_RegenH.Text = "-"
        Me.TxV_RegenH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LedRegenPrg
        '
        Me.LedRegenPrg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRegenPrg.LEDColor = System.Drawing.Color.Blue
        Me.LedRegenPrg.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRegenPrg.LEDText = "R"
        Me.LedRegenPrg.LEDValue = False
        Me.LedRegenPrg.Location = New System.Drawing.Point(225, 82)
        Me.LedRegenPrg.Margin = New System.Windows.Forms.Padding(0)
        Me.LedRegenPrg.Name = "LedRegenPrg"
        Me.LedRegenPrg.Size = New System.Drawing.Size(18, 18)
        Me.LedRegenPrg.TabIndex = 114
        Me.LedRegenPrg.Tooltip = ""
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label35.Location = New System.Drawing.Point(308, 82)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(155, 18)
        Me.Label35.TabIndex = 88
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IA_Wind
        '
        Me.IA_Wind.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.IA_Wind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IA_Wind.Location = New System.Drawing.Point(122, 64)
        Me.IA_Wind.Name = "IA_Wind"
        Me.IA_Wind.Size = New System.Drawing.Size(23, 18)
        Me.IA_Wind.TabIndex = 122
        Me.IA_Wind.Text = "0"
        Me.IA_Wind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IA_Regen
        '
        Me.IA_Regen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.IA_Regen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IA_Regen.Location = New System.Drawing.Point(122, 82)
        Me.IA_Regen.Name = "IA_Regen"
        Me.IA_Regen.Size = New System.Drawing.Size(23, 18)
        Me.IA_Regen.TabIndex = 124
        Me.IA_Regen.Text = "0"
        Me.IA_Regen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IA_ATemp
        '
        Me.IA_ATemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.IA_ATemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IA_ATemp.Location = New System.Drawing.Point(122, 100)
        Me.IA_ATemp.Name = "IA_ATemp"
        Me.IA_ATemp.Size = New System.Drawing.Size(23, 18)
        Me.IA_ATemp.TabIndex = 125
        Me.IA_ATemp.Text = "240"
        Me.IA_ATemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IA_SonneSued
        '
        Me.IA_SonneSued.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.IA_SonneSued.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IA_SonneSued.Location = New System.Drawing.Point(122, 118)
        Me.IA_SonneSued.Name = "IA_SonneSued"
        Me.IA_SonneSued.Size = New System.Drawing.Size(23, 18)
        Me.IA_SonneSued.TabIndex = 126
        Me.IA_SonneSued.Text = "200"
        Me.IA_SonneSued.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IA_SonneWest
        '
        Me.IA_SonneWest.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.IA_SonneWest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IA_SonneWest.Location = New System.Drawing.Point(122, 136)
        Me.IA_SonneWest.Name = "IA_SonneWest"
        Me.IA_SonneWest.Size = New System.Drawing.Size(23, 18)
        Me.IA_SonneWest.TabIndex = 127
        Me.IA_SonneWest.Text = "200"
        Me.IA_SonneWest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IA_Tageslicht
        '
        Me.IA_Tageslicht.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.IA_Tageslicht.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IA_Tageslicht.Location = New System.Drawing.Point(122, 172)
        Me.IA_Tageslicht.Name = "IA_Tageslicht"
        Me.IA_Tageslicht.Size = New System.Drawing.Size(23, 18)
        Me.IA_Tageslicht.TabIndex = 128
        Me.IA_Tageslicht.Text = "0"
        Me.IA_Tageslicht.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IA_SonneOst
        '
        Me.IA_SonneOst.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.IA_SonneOst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IA_SonneOst.Location = New System.Drawing.Point(122, 154)
        Me.IA_SonneOst.Name = "IA_SonneOst"
        Me.IA_SonneOst.Size = New System.Drawing.Size(23, 18)
        Me.IA_SonneOst.TabIndex = 129
        Me.IA_SonneOst.Text = "200"
        Me.IA_SonneOst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DisplayTimer
        '
        Me.DisplayTimer.Interval = 10000
        '
        'LedCalc
        '
        Me.LedCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedCalc.LEDColor = System.Drawing.Color.Cyan
        Me.LedCalc.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedCalc.LEDText = "Calc"
        Me.LedCalc.LEDValue = False
        Me.LedCalc.Location = New System.Drawing.Point(358, 200)
        Me.LedCalc.Margin = New System.Windows.Forms.Padding(0)
        Me.LedCalc.Name = "LedCalc"
        Me.LedCalc.Size = New System.Drawing.Size(40, 16)
        Me.LedCalc.TabIndex = 131
        Me.LedCalc.Tooltip = ""
        '
        'TXRegister_Wind
        '
        Me.TXRegister_Wind.BackColor = System.Drawing.Color.Gainsboro
        Me.TXRegister_Wind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TXRegister_Wind.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXRegister_Wind.Location = New System.Drawing.Point(405, 64)
        Me.TXRegister_Wind.Name = "TXRegister_Wind"
        Me.TXRegister_Wind.Size = New System.Drawing.Size(58, 18)
        Me.TXRegister_Wind.TabIndex = 132
        Me.TXRegister_Wind.Text = "0"
        '
        'TXRegister_Regen
        '
        Me.TXRegister_Regen.BackColor = System.Drawing.Color.Gainsboro
        Me.TXRegister_Regen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TXRegister_Regen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXRegister_Regen.Location = New System.Drawing.Point(405, 82)
        Me.TXRegister_Regen.Name = "TXRegister_Regen"
        Me.TXRegister_Regen.Size = New System.Drawing.Size(58, 18)
        Me.TXRegister_Regen.TabIndex = 133
        Me.TXRegister_Regen.Text = "0.0"
        '
        'TXRegister_ATemp
        '
        Me.TXRegister_ATemp.BackColor = System.Drawing.Color.Gainsboro
        Me.TXRegister_ATemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TXRegister_ATemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXRegister_ATemp.Location = New System.Drawing.Point(405, 100)
        Me.TXRegister_ATemp.Name = "TXRegister_ATemp"
        Me.TXRegister_ATemp.Size = New System.Drawing.Size(58, 18)
        Me.TXRegister_ATemp.TabIndex = 134
        Me.TXRegister_ATemp.Text = "0.0"
        '
        'TXRegister_SonneSued
        '
        Me.TXRegister_SonneSued.BackColor = System.Drawing.Color.Gainsboro
        Me.TXRegister_SonneSued.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TXRegister_SonneSued.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXRegister_SonneSued.Location = New System.Drawing.Point(405, 118)
        Me.TXRegister_SonneSued.Name = "TXRegister_SonneSued"
        Me.TXRegister_SonneSued.Size = New System.Drawing.Size(58, 18)
        Me.TXRegister_SonneSued.TabIndex = 135
        Me.TXRegister_SonneSued.Text = "0.0"
        '
        'TXRegister_SonneWest
        '
        Me.TXRegister_SonneWest.BackColor = System.Drawing.Color.Gainsboro
        Me.TXRegister_SonneWest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TXRegister_SonneWest.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXRegister_SonneWest.Location = New System.Drawing.Point(405, 136)
        Me.TXRegister_SonneWest.Name = "TXRegister_SonneWest"
        Me.TXRegister_SonneWest.Size = New System.Drawing.Size(58, 18)
        Me.TXRegister_SonneWest.TabIndex = 136
        Me.TXRegister_SonneWest.Text = "0.0"
        '
        'TXRegister_SonneOst
        '
        Me.TXRegister_SonneOst.BackColor = System.Drawing.Color.Gainsboro
        Me.TXRegister_SonneOst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TXRegister_SonneOst.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXRegister_SonneOst.Location = New System.Drawing.Point(405, 154)
        Me.TXRegister_SonneOst.Name = "TXRegister_SonneOst"
        Me.TXRegister_SonneOst.Size = New System.Drawing.Size(58, 18)
        Me.TXRegister_SonneOst.TabIndex = 137
        Me.TXRegister_SonneOst.Text = "0.0"
        '
        'TXRegister_Tageslicht
        '
        Me.TXRegister_Tageslicht.BackColor = System.Drawing.Color.Gainsboro
        Me.TXRegister_Tageslicht.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TXRegister_Tageslicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXRegister_Tageslicht.Location = New System.Drawing.Point(405, 172)
        Me.TXRegister_Tageslicht.Name = "TXRegister_Tageslicht"
        Me.TXRegister_Tageslicht.Size = New System.Drawing.Size(58, 18)
        Me.TXRegister_Tageslicht.TabIndex = 138
        Me.TXRegister_Tageslicht.Text = "0.0"
        '
        'RenleVex_TS_Wetter_A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TXRegister_Tageslicht)
        Me.Controls.Add(Me.TXRegister_SonneOst)
        Me.Controls.Add(Me.TXRegister_SonneWest)
        Me.Controls.Add(Me.TXRegister_SonneSued)
        Me.Controls.Add(Me.TXRegister_ATemp)
        Me.Controls.Add(Me.TXRegister_Regen)
        Me.Controls.Add(Me.TXRegister_Wind)
        Me.Controls.Add(Me.LedCalc)
        Me.Controls.Add(Me.IA_SonneOst)
        Me.Controls.Add(Me.IA_Tageslicht)
        Me.Controls.Add(Me.IA_SonneWest)
        Me.Controls.Add(Me.IA_SonneSued)
        Me.Controls.Add(Me.IA_ATemp)
        Me.Controls.Add(Me.IA_Regen)
        Me.Controls.Add(Me.IA_Wind)
        Me.Controls.Add(Me.LedRegenPrg)
        Me.Controls.Add(Me.TxV_RegenH)
        Me.Controls.Add(Me.BtTriggersSonRegen)
        Me.Controls.Add(Me.BtTriggersSonWind)
        Me.Controls.Add(Me.BtTriggersLicht)
        Me.Controls.Add(Me.BtTriggersSonOst)
        Me.Controls.Add(Me.BtTriggersWest)
        Me.Controls.Add(Me.BtTriggersSonSud)
        Me.Controls.Add(Me.BtTriggersTemp)
        Me.Controls.Add(Me.TxV_SonneOst)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxV_Regen)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TxV_Wind)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxV_Tageslicht)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxV_SonneWest)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxV_SonneSued)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxV_ATemp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.LedOK)
        Me.Controls.Add(Me.DBAttributes)
        Me.Controls.Add(Me.DBPath)
        Me.Controls.Add(Me.DBName)
        Me.Controls.Add(Me.LedErr)
        Me.Controls.Add(Me.LedDataHBIn)
        Me.Controls.Add(Me.LedBusIn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ModulBackground2)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "RenleVex_TS_Wetter_A"
        Me.Size = New System.Drawing.Size(800, 260)
        Me.ResumeLayout(False)

    End Sub
End Class
