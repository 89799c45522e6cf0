Partial Class EADispModul_KIT129
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EADispModul_KIT129))
        Me.Background = New InterfacesAndClasses.ModulBackground()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.ValueLabel = New System.Windows.Forms.Label()
        Me.LedPower = New InterfacesAndClasses.LED()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.NextButton = New System.Windows.Forms.Button()
        Me.PrevButton = New System.Windows.Forms.Button()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.TestButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.ErrorLabel = New System.Windows.Forms.Label()
        Me.IconPicture = New System.Windows.Forms.PictureBox()
        Me.BadgePicture = New System.Windows.Forms.PictureBox()
        Me.AlertPicture = New System.Windows.Forms.PictureBox()
        Me.LedReady = New InterfacesAndClasses.LED()
        Me.LedBusy = New InterfacesAndClasses.LED()
        Me.LedError = New InterfacesAndClasses.LED()
        Me.LedWarning = New InterfacesAndClasses.LED()
        Me.LedOnline = New InterfacesAndClasses.LED()
        Me.LedOffline = New InterfacesAndClasses.LED()
        Me.LedStandby = New InterfacesAndClasses.LED()
        Me.LedMaintenance = New InterfacesAndClasses.LED()
        Me.LedAlarm = New InterfacesAndClasses.LED()
        Me.LedLink = New InterfacesAndClasses.LED()
        Me.LedRun = New InterfacesAndClasses.LED()
        Me.SerialLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.LedTest = New InterfacesAndClasses.LED()
        Me.LED23 = New InterfacesAndClasses.LED()
        Me.ModeLabel = New System.Windows.Forms.Label()
        Me.LedPlayback = New InterfacesAndClasses.LED()
        Me.LedHold = New InterfacesAndClasses.LED()
        Me.LedOut3 = New InterfacesAndClasses.LED()
        Me.LedOut4 = New InterfacesAndClasses.LED()
        Me.CbOut1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CbOut3 = New System.Windows.Forms.CheckBox()
        Me.CbOut4 = New System.Windows.Forms.CheckBox()
        Me.LedBuzz = New InterfacesAndClasses.LED()
        Me.Label431 = New System.Windows.Forms.Label()
        Me.CbBuzz = New System.Windows.Forms.CheckBox()
        Me.CbBell = New System.Windows.Forms.CheckBox()
        Me.CbDisplay = New System.Windows.Forms.CheckBox()
        Me.LedDisplay = New InterfacesAndClasses.LED()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Indicator1 = New System.Windows.Forms.PictureBox()
        Me.Indicator2 = New System.Windows.Forms.PictureBox()
        Me.Indicator3 = New System.Windows.Forms.PictureBox()
        Me.BtRefresh = New System.Windows.Forms.Button()
        Me.LinkPrgAds = New System.Windows.Forms.LinkLabel()
        Me.TxPanelNr = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxPanelName = New System.Windows.Forms.Label()
        Me.TxFallbackTimer = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SecondTimer = New System.Windows.Forms.Timer(Me._components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.TxLightTimer = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BadgePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlertPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Indicator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Indicator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Indicator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Background
        '
        Me.Background.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Background.HouseBase = True
        Me.Background.Location = New System.Drawing.Point(0, 0)
        Me.Background.Name = "ModulBackground1"
        Me.Background.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Zentraleinheit
        Me.Background.Size = New System.Drawing.Size(800, 328)
        Me.Background.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(572, 75)
        Me.TitleLabel.Name = "Label3"
        Me.TitleLabel.Size = New System.Drawing.Size(217, 249)
        Me.TitleLabel.TabIndex = 35
        Me.TitleLabel.Text = "Label3"
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(572, 51)
        Me.StatusLabel.Name = "Label4"
        Me.StatusLabel.Size = New System.Drawing.Size(216, 24)
        Me.StatusLabel.TabIndex = 34
        Me.StatusLabel.Text = "Label4"
        '
        'ValueLabel
        '
        Me.ValueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel.Location = New System.Drawing.Point(572, 32)
        Me.ValueLabel.Name = "Label24"
        Me.ValueLabel.Size = New System.Drawing.Size(215, 16)
        Me.ValueLabel.TabIndex = 33
        Me.ValueLabel.Text = "EA-DISPLAY"
        '
        'LedPower
        '
        Me.LedPower.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedPower.LEDColor = System.Drawing.Color.Red
        Me.LedPower.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedPower.LEDText = "KIT129-R"
        Me.LedPower.LEDValue = False
        Me.LedPower.Location = New System.Drawing.Point(172, 62)
        Me.LedPower.Name = "LED48"
        Me.LedPower.Size = New System.Drawing.Size(35, 16)
        Me.LedPower.TabIndex = 32
        Me.LedPower.Tooltip = ""
        '
        'LogoPicture
        '
        Me.LogoPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LogoPicture.Location = New System.Drawing.Point(356, 40)
        Me.LogoPicture.Name = "PictureBox2"
        Me.LogoPicture.Size = New System.Drawing.Size(128, 256)
        Me.LogoPicture.TabIndex = 36
        Me.LogoPicture.TabStop = False
        '
        'UnitLabel
        '
        Me.UnitLabel.BackColor = System.Drawing.Color.Silver
        Me.UnitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabel.Location = New System.Drawing.Point(100, 20)
        Me.UnitLabel.Name = "Label7"
        Me.UnitLabel.Size = New System.Drawing.Size(399, 15)
        Me.UnitLabel.TabIndex = 37
        Me.UnitLabel.Text = "DISPLAY KIT129-R"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.BackColor = System.Drawing.Color.White
        Me.DescriptionLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DescriptionLabel.Location = New System.Drawing.Point(112, 58)
        Me.DescriptionLabel.Name = "Label175"
        Me.DescriptionLabel.Size = New System.Drawing.Size(52, 20)
        Me.DescriptionLabel.TabIndex = 60
        Me.DescriptionLabel.Text = "10,00 V"
        Me.DescriptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameLabel
        '
        Me.NameLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.NameLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NameLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NameLabel.Location = New System.Drawing.Point(112, 42)
        Me.NameLabel.Name = "Label399"
        Me.NameLabel.Size = New System.Drawing.Size(52, 16)
        Me.NameLabel.TabIndex = 59
        Me.NameLabel.Text = "Ubat"
        '
        'ConfirmButton
        '
        Me.ConfirmButton.BackColor = System.Drawing.Color.Gainsboro
        Me.ConfirmButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmButton.Location = New System.Drawing.Point(443, 91)
        Me.ConfirmButton.Name = "btnOPTION"
        Me.ConfirmButton.Size = New System.Drawing.Size(35, 45)
        Me.ConfirmButton.TabIndex = 66
        Me.ConfirmButton.Text = "OPT"
        Me.ConfirmButton.UseVisualStyleBackColor = False
        Me.ConfirmButton.Visible = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(403, 91)
        Me.CancelButton.Name = "btnDISP"
        Me.CancelButton.Size = New System.Drawing.Size(35, 45)
        Me.CancelButton.TabIndex = 65
        Me.CancelButton.UseVisualStyleBackColor = False
        Me.CancelButton.Visible = False
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.Color.Gainsboro
        Me.ResetButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.Location = New System.Drawing.Point(362, 91)
        Me.ResetButton.Name = "btnPROGUP"
        Me.ResetButton.Size = New System.Drawing.Size(35, 45)
        Me.ResetButton.TabIndex = 64
        Me.ResetButton.UseVisualStyleBackColor = False
        Me.ResetButton.Visible = False
        '
        'NextButton
        '
        Me.NextButton.BackColor = System.Drawing.Color.Gainsboro
        Me.NextButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextButton.Location = New System.Drawing.Point(443, 143)
        Me.NextButton.Name = "btnPROGDOWN"
        Me.NextButton.Size = New System.Drawing.Size(35, 45)
        Me.NextButton.TabIndex = 69
        Me.NextButton.Text = ""
        Me.NextButton.UseVisualStyleBackColor = False
        Me.NextButton.Visible = False
        '
        'PrevButton
        '
        Me.PrevButton.BackColor = System.Drawing.Color.Gainsboro
        Me.PrevButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrevButton.Location = New System.Drawing.Point(403, 143)
        Me.PrevButton.Name = "btnTEST"
        Me.PrevButton.Size = New System.Drawing.Size(35, 45)
        Me.PrevButton.TabIndex = 68
        Me.PrevButton.UseVisualStyleBackColor = False
        Me.PrevButton.Visible = False
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.Color.Gainsboro
        Me.StartButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.Location = New System.Drawing.Point(362, 143)
        Me.StartButton.Name = "btnCLR"
        Me.StartButton.Size = New System.Drawing.Size(35, 45)
        Me.StartButton.TabIndex = 67
        Me.StartButton.UseVisualStyleBackColor = False
        Me.StartButton.Visible = False
        '
        'StopButton
        '
        Me.StopButton.BackColor = System.Drawing.Color.Gainsboro
        Me.StopButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopButton.Location = New System.Drawing.Point(443, 195)
        Me.StopButton.Name = "btnSTO"
        Me.StopButton.Size = New System.Drawing.Size(35, 45)
        Me.StopButton.TabIndex = 72
        Me.StopButton.Text = "STO"
        Me.StopButton.UseVisualStyleBackColor = False
        Me.StopButton.Visible = False
        '
        'TestButton
        '
        Me.TestButton.BackColor = System.Drawing.Color.Gainsboro
        Me.TestButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestButton.Location = New System.Drawing.Point(403, 195)
        Me.TestButton.Name = "btnENTER"
        Me.TestButton.Size = New System.Drawing.Size(35, 45)
        Me.TestButton.TabIndex = 71
        Me.TestButton.UseVisualStyleBackColor = False
        Me.TestButton.Visible = False
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.Color.Gainsboro
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(362, 195)
        Me.SaveButton.Name = "btnESC"
        Me.SaveButton.Size = New System.Drawing.Size(35, 45)
        Me.SaveButton.TabIndex = 70
        Me.SaveButton.UseVisualStyleBackColor = False
        Me.SaveButton.Visible = False
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OkButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(443, 245)
        Me.OkButton.Name = "btnQUITT"
        Me.OkButton.Size = New System.Drawing.Size(35, 45)
        Me.OkButton.TabIndex = 75
        Me.OkButton.Text = "^"
        Me.OkButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(403, 245)
        Me.CloseButton.Name = "btnTA"
        Me.CloseButton.Size = New System.Drawing.Size(35, 45)
        Me.CloseButton.TabIndex = 74
        Me.CloseButton.Text = ""
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(362, 245)
        Me.HelpButton.Name = "btnAS"
        Me.HelpButton.Size = New System.Drawing.Size(35, 45)
        Me.HelpButton.TabIndex = 73
        Me.HelpButton.Text = "v"
        Me.HelpButton.UseVisualStyleBackColor = False
        '
        'ErrorLabel
        '
        Me.ErrorLabel.BackColor = System.Drawing.Color.LightGray
        Me.ErrorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel.Location = New System.Drawing.Point(360, 44)
        Me.ErrorLabel.Name = "Label396"
        Me.ErrorLabel.Size = New System.Drawing.Size(120, 20)
        Me.ErrorLabel.TabIndex = 76
        Me.ErrorLabel.Text = "TASTATUR"
        Me.ErrorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IconPicture
        '
        Me.IconPicture.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.IconPicture.Location = New System.Drawing.Point(463, 68)
        Me.IconPicture.Name = "PictureBox4"
        Me.IconPicture.Size = New System.Drawing.Size(16, 16)
        Me.IconPicture.TabIndex = 77
        Me.IconPicture.TabStop = False
        '
        'BadgePicture
        '
        Me.BadgePicture.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BadgePicture.Location = New System.Drawing.Point(443, 68)
        Me.BadgePicture.Name = "PictureBox5"
        Me.BadgePicture.Size = New System.Drawing.Size(16, 16)
        Me.BadgePicture.TabIndex = 78
        Me.BadgePicture.TabStop = False
        '
        'AlertPicture
        '
        Me.AlertPicture.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AlertPicture.Location = New System.Drawing.Point(423, 68)
        Me.AlertPicture.Name = "PictureBox6"
        Me.AlertPicture.Size = New System.Drawing.Size(16, 16)
        Me.AlertPicture.TabIndex = 79
        Me.AlertPicture.TabStop = False
        '
        'LedReady
        '
        Me.LedReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedReady.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedReady.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedReady.LEDText = "EP.LINK"
        Me.LedReady.LEDValue = False
        Me.LedReady.Location = New System.Drawing.Point(108, 188)
        Me.LedReady.Name = "LED46"
        Me.LedReady.Size = New System.Drawing.Size(16, 16)
        Me.LedReady.TabIndex = 81
        Me.LedReady.Tooltip = ""
        '
        'LedBusy
        '
        Me.LedBusy.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusy.LEDColor = System.Drawing.Color.Lime
        Me.LedBusy.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusy.LEDText = "KL.30"
        Me.LedBusy.LEDValue = False
        Me.LedBusy.Location = New System.Drawing.Point(108, 124)
        Me.LedBusy.Name = "LED45"
        Me.LedBusy.Size = New System.Drawing.Size(16, 16)
        Me.LedBusy.TabIndex = 80
        Me.LedBusy.Tooltip = ""
        '
        'LedError
        '
        Me.LedError.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedError.LEDColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LedError.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedError.LEDText = "KL.15"
        Me.LedError.LEDValue = False
        Me.LedError.Location = New System.Drawing.Point(172, 42)
        Me.LedError.Name = "LED44"
        Me.LedError.Size = New System.Drawing.Size(35, 16)
        Me.LedError.TabIndex = 82
        Me.LedError.Tooltip = ""
        '
        'LedWarning
        '
        Me.LedWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedWarning.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedWarning.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedWarning.LEDText = "VELOCITY"
        Me.LedWarning.LEDValue = False
        Me.LedWarning.Location = New System.Drawing.Point(312, 280)
        Me.LedWarning.Name = "LED43"
        Me.LedWarning.Size = New System.Drawing.Size(35, 16)
        Me.LedWarning.TabIndex = 83
        Me.LedWarning.Tooltip = ""
        '
        'LedOnline
        '
        Me.LedOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOnline.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedOnline.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOnline.LEDText = "PARAM.1"
        Me.LedOnline.LEDValue = False
        Me.LedOnline.Location = New System.Drawing.Point(312, 260)
        Me.LedOnline.Name = "LED42"
        Me.LedOnline.Size = New System.Drawing.Size(35, 16)
        Me.LedOnline.TabIndex = 84
        Me.LedOnline.Tooltip = ""
        '
        'LedOffline
        '
        Me.LedOffline.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOffline.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedOffline.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOffline.LEDText = "rpm ENG."
        Me.LedOffline.LEDValue = False
        Me.LedOffline.Location = New System.Drawing.Point(312, 240)
        Me.LedOffline.Name = "LED41"
        Me.LedOffline.Size = New System.Drawing.Size(35, 16)
        Me.LedOffline.TabIndex = 85
        Me.LedOffline.Tooltip = ""
        '
        'LedStandby
        '
        Me.LedStandby.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStandby.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedStandby.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStandby.LEDText = "PWR TURBO"
        Me.LedStandby.LEDValue = False
        Me.LedStandby.Location = New System.Drawing.Point(312, 220)
        Me.LedStandby.Name = "LED39"
        Me.LedStandby.Size = New System.Drawing.Size(35, 16)
        Me.LedStandby.TabIndex = 86
        Me.LedStandby.Tooltip = ""
        '
        'LedMaintenance
        '
        Me.LedMaintenance.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedMaintenance.LEDColor = System.Drawing.Color.Blue
        Me.LedMaintenance.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedMaintenance.LEDText = "FUE.LOW"
        Me.LedMaintenance.LEDValue = False
        Me.LedMaintenance.Location = New System.Drawing.Point(272, 280)
        Me.LedMaintenance.Name = "LED38"
        Me.LedMaintenance.Size = New System.Drawing.Size(35, 16)
        Me.LedMaintenance.TabIndex = 87
        Me.LedMaintenance.Tooltip = ""
        '
        'LedAlarm
        '
        Me.LedAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedAlarm.LEDColor = System.Drawing.Color.Blue
        Me.LedAlarm.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedAlarm.LEDText = "OIL LEV"
        Me.LedAlarm.LEDValue = False
        Me.LedAlarm.Location = New System.Drawing.Point(272, 260)
        Me.LedAlarm.Name = "LED37"
        Me.LedAlarm.Size = New System.Drawing.Size(35, 16)
        Me.LedAlarm.TabIndex = 88
        Me.LedAlarm.Tooltip = ""
        '
        'LedLink
        '
        Me.LedLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedLink.LEDColor = System.Drawing.Color.Blue
        Me.LedLink.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedLink.LEDText = "BATT.L"
        Me.LedLink.LEDValue = False
        Me.LedLink.Location = New System.Drawing.Point(272, 240)
        Me.LedLink.Name = "LED36"
        Me.LedLink.Size = New System.Drawing.Size(35, 16)
        Me.LedLink.TabIndex = 89
        Me.LedLink.Tooltip = ""
        '
        'LedRun
        '
        Me.LedRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRun.LEDColor = System.Drawing.Color.Blue
        Me.LedRun.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRun.LEDText = "HYD.LOW"
        Me.LedRun.LEDValue = False
        Me.LedRun.Location = New System.Drawing.Point(272, 220)
        Me.LedRun.Name = "LED35"
        Me.LedRun.Size = New System.Drawing.Size(35, 16)
        Me.LedRun.TabIndex = 90
        Me.LedRun.Tooltip = ""
        '
        'SerialLabel
        '
        Me.SerialLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SerialLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SerialLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SerialLabel.Location = New System.Drawing.Point(272, 200)
        Me.SerialLabel.Name = "Label56"
        Me.SerialLabel.Size = New System.Drawing.Size(76, 16)
        Me.SerialLabel.TabIndex = 91
        Me.SerialLabel.Text = "WARNUNGEN"
        '
        'VersionLabel
        '
        Me.VersionLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VersionLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VersionLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VersionLabel.Location = New System.Drawing.Point(272, 78)
        Me.VersionLabel.Name = "Label55"
        Me.VersionLabel.Size = New System.Drawing.Size(76, 16)
        Me.VersionLabel.TabIndex = 92
        Me.VersionLabel.Text = "ALARM"
        '
        'LedTest
        '
        Me.LedTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedTest.LEDColor = System.Drawing.Color.Yellow
        Me.LedTest.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedTest.LEDText = "STOP"
        Me.LedTest.LEDValue = False
        Me.LedTest.Location = New System.Drawing.Point(312, 98)
        Me.LedTest.Name = "LED24"
        Me.LedTest.Size = New System.Drawing.Size(35, 34)
        Me.LedTest.TabIndex = 93
        Me.LedTest.Tooltip = ""
        '
        'LED23
        '
        Me.LED23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LED23.LEDColor = System.Drawing.Color.Fuchsia
        Me.LED23.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LED23.LEDText = "ALARM"
        Me.LED23.LEDValue = False
        Me.LED23.Location = New System.Drawing.Point(272, 98)
        Me.LED23.Name = "LED23"
        Me.LED23.Size = New System.Drawing.Size(35, 16)
        Me.LED23.TabIndex = 94
        Me.LED23.Tooltip = ""
        '
        'ModeLabel
        '
        Me.ModeLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ModeLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ModeLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ModeLabel.Location = New System.Drawing.Point(200, 200)
        Me.ModeLabel.Name = "Label404"
        Me.ModeLabel.Size = New System.Drawing.Size(64, 16)
        Me.ModeLabel.TabIndex = 100
        Me.ModeLabel.Text = "Test 3"
        '
        'LedPlayback
        '
        Me.LedPlayback.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedPlayback.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedPlayback.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedPlayback.LEDText = "F"
        Me.LedPlayback.LEDValue = False
        Me.LedPlayback.Location = New System.Drawing.Point(220, 220)
        Me.LedPlayback.Name = "LED22"
        Me.LedPlayback.Size = New System.Drawing.Size(42, 16)
        Me.LedPlayback.TabIndex = 99
        Me.LedPlayback.Tooltip = ""
        '
        'LedHold
        '
        Me.LedHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedHold.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedHold.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedHold.LEDText = "BCDE"
        Me.LedHold.LEDValue = False
        Me.LedHold.Location = New System.Drawing.Point(220, 240)
        Me.LedHold.Name = "LED21"
        Me.LedHold.Size = New System.Drawing.Size(42, 16)
        Me.LedHold.TabIndex = 98
        Me.LedHold.Tooltip = ""
        '
        'LedOut3
        '
        Me.LedOut3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut3.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedOut3.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut3.LEDText = "TASTATUR"
        Me.LedOut3.LEDValue = False
        Me.LedOut3.Location = New System.Drawing.Point(220, 260)
        Me.LedOut3.Name = "LED20"
        Me.LedOut3.Size = New System.Drawing.Size(42, 16)
        Me.LedOut3.TabIndex = 97
        Me.LedOut3.Tooltip = ""
        '
        'LedOut4
        '
        Me.LedOut4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut4.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedOut4.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut4.LEDText = "STATUS"
        Me.LedOut4.LEDValue = False
        Me.LedOut4.Location = New System.Drawing.Point(220, 280)
        Me.LedOut4.Name = "LED19"
        Me.LedOut4.Size = New System.Drawing.Size(42, 16)
        Me.LedOut4.TabIndex = 96
        Me.LedOut4.Tooltip = ""
        '
        'CbOut1
        '
        Me.CbOut1.AutoSize = True
        Me.CbOut1.BackColor = System.Drawing.Color.LightGray
        Me.CbOut1.Checked = True
        Me.CbOut1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CbOut1.Location = New System.Drawing.Point(200, 221)
        Me.CbOut1.Name = "CheckBox8"
        Me.CbOut1.Size = New System.Drawing.Size(15, 14)
        Me.CbOut1.TabIndex = 101
        Me.CbOut1.ThreeState = True
        Me.CbOut1.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.LightGray
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CheckBox7.Location = New System.Drawing.Point(200, 241)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 102
        Me.CheckBox7.ThreeState = True
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CbOut3
        '
        Me.CbOut3.AutoSize = True
        Me.CbOut3.BackColor = System.Drawing.Color.LightGray
        Me.CbOut3.Checked = True
        Me.CbOut3.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CbOut3.Location = New System.Drawing.Point(200, 261)
        Me.CbOut3.Name = "CheckBox6"
        Me.CbOut3.Size = New System.Drawing.Size(15, 14)
        Me.CbOut3.TabIndex = 103
        Me.CbOut3.ThreeState = True
        Me.CbOut3.UseVisualStyleBackColor = False
        '
        'CbOut4
        '
        Me.CbOut4.AutoSize = True
        Me.CbOut4.BackColor = System.Drawing.Color.LightGray
        Me.CbOut4.Checked = True
        Me.CbOut4.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CbOut4.Location = New System.Drawing.Point(200, 281)
        Me.CbOut4.Name = "CheckBox5"
        Me.CbOut4.Size = New System.Drawing.Size(15, 14)
        Me.CbOut4.TabIndex = 104
        Me.CbOut4.ThreeState = True
        Me.CbOut4.UseVisualStyleBackColor = False
        '
        'LedBuzz
        '
        Me.LedBuzz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBuzz.LEDColor = System.Drawing.Color.Fuchsia
        Me.LedBuzz.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBuzz.LEDText = "BLITZERGERÄT"
        Me.LedBuzz.LEDValue = False
        Me.LedBuzz.Location = New System.Drawing.Point(292, 156)
        Me.LedBuzz.Name = "LED49"
        Me.LedBuzz.Size = New System.Drawing.Size(55, 16)
        Me.LedBuzz.TabIndex = 106
        Me.LedBuzz.Tooltip = ""
        '
        'Label431
        '
        Me.Label431.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label431.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label431.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label431.Location = New System.Drawing.Point(272, 138)
        Me.Label431.Name = "Label431"
        Me.Label431.Size = New System.Drawing.Size(76, 16)
        Me.Label431.TabIndex = 105
        Me.Label431.Text = "DZM"
        '
        'CbBuzz
        '
        Me.CbBuzz.AutoSize = True
        Me.CbBuzz.BackColor = System.Drawing.Color.LightGray
        Me.CbBuzz.Checked = True
        Me.CbBuzz.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CbBuzz.Location = New System.Drawing.Point(272, 158)
        Me.CbBuzz.Name = "CheckBox12"
        Me.CbBuzz.Size = New System.Drawing.Size(15, 14)
        Me.CbBuzz.TabIndex = 107
        Me.CbBuzz.ThreeState = True
        Me.CbBuzz.UseVisualStyleBackColor = False
        '
        'CbBell
        '
        Me.CbBell.AutoSize = True
        Me.CbBell.BackColor = System.Drawing.Color.LightGray
        Me.CbBell.Checked = True
        Me.CbBell.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CbBell.Location = New System.Drawing.Point(272, 118)
        Me.CbBell.Name = "CheckBox11"
        Me.CbBell.Size = New System.Drawing.Size(15, 14)
        Me.CbBell.TabIndex = 108
        Me.CbBell.ThreeState = True
        Me.CbBell.UseVisualStyleBackColor = False
        '
        'CbDisplay
        '
        Me.CbDisplay.AutoSize = True
        Me.CbDisplay.BackColor = System.Drawing.Color.LightGray
        Me.CbDisplay.Checked = True
        Me.CbDisplay.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CbDisplay.Location = New System.Drawing.Point(272, 60)
        Me.CbDisplay.Name = "CheckBox10"
        Me.CbDisplay.Size = New System.Drawing.Size(15, 14)
        Me.CbDisplay.TabIndex = 111
        Me.CbDisplay.ThreeState = True
        Me.CbDisplay.UseVisualStyleBackColor = False
        '
        'LedDisplay
        '
        Me.LedDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDisplay.LEDColor = System.Drawing.Color.Lime
        Me.LedDisplay.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDisplay.LEDText = "ZDM READY"
        Me.LedDisplay.LEDValue = False
        Me.LedDisplay.Location = New System.Drawing.Point(292, 58)
        Me.LedDisplay.Name = "LED72"
        Me.LedDisplay.Size = New System.Drawing.Size(55, 16)
        Me.LedDisplay.TabIndex = 110
        Me.LedDisplay.Tooltip = ""
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Location = New System.Drawing.Point(272, 40)
        Me.Label7.Name = "Label438"
        Me.Label7.Size = New System.Drawing.Size(76, 16)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "ARBITER"
        '
        'Indicator1
        '
        Me.Indicator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Indicator1.Location = New System.Drawing.Point(363, 68)
        Me.Indicator1.Name = "PictureBox1"
        Me.Indicator1.Size = New System.Drawing.Size(16, 16)
        Me.Indicator1.TabIndex = 114
        Me.Indicator1.TabStop = False
        '
        'Indicator2
        '
        Me.Indicator2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Indicator2.Location = New System.Drawing.Point(383, 68)
        Me.Indicator2.Name = "PictureBox7"
        Me.Indicator2.Size = New System.Drawing.Size(16, 16)
        Me.Indicator2.TabIndex = 113
        Me.Indicator2.TabStop = False
        '
        'Indicator3
        '
        Me.Indicator3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Indicator3.Location = New System.Drawing.Point(403, 68)
        Me.Indicator3.Name = "PictureBox8"
        Me.Indicator3.Size = New System.Drawing.Size(16, 16)
        Me.Indicator3.TabIndex = 112
        Me.Indicator3.TabStop = False
        '
        'BtRefresh
        '
        Me.BtRefresh.BackColor = System.Drawing.Color.Gainsboro
        Me.BtRefresh.Image = CType(resources.GetObject("btnDistanz_I.Image"), System.Drawing.Image)
        Me.BtRefresh.Location = New System.Drawing.Point(222, 116)
        Me.BtRefresh.Name = "btnDistanz_I"
        Me.BtRefresh.Size = New System.Drawing.Size(38, 20)
        Me.BtRefresh.TabIndex = 115
        Me.BtRefresh.UseVisualStyleBackColor = False
        '
        'LinkPrgAds
        '
        Me.LinkPrgAds.ActiveLinkColor = System.Drawing.Color.Blue
        Me.LinkPrgAds.AutoSize = True
        Me.LinkPrgAds.BackColor = System.Drawing.Color.Gainsboro
        Me.LinkPrgAds.LinkColor = System.Drawing.Color.Blue
        Me.LinkPrgAds.Location = New System.Drawing.Point(112, 84)
        Me.LinkPrgAds.Name = "btnREF"
        Me.LinkPrgAds.Size = New System.Drawing.Size(23, 13)
        Me.LinkPrgAds.TabIndex = 116
        Me.LinkPrgAds.TabStop = True
        Me.LinkPrgAds.Text = "REF"
        Me.LinkPrgAds.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'TxPanelNr
        '
        Me.TxPanelNr.BackColor = System.Drawing.Color.White
        Me.TxPanelNr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxPanelNr.Location = New System.Drawing.Point(144, 116)
        Me.TxPanelNr.Name = "Label341"
        Me.TxPanelNr.Size = New System.Drawing.Size(28, 20)
        Me.TxPanelNr.TabIndex = 118
        Me.TxPanelNr.Text = "120"
        Me.TxPanelNr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Location = New System.Drawing.Point(144, 100)
        Me.Label8.Name = "Label360"
        Me.Label8.Size = New System.Drawing.Size(116, 16)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "EINGANGS-COD"
        '
        'TxPanelName
        '
        Me.TxPanelName.BackColor = System.Drawing.Color.White
        Me.TxPanelName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxPanelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxPanelName.Location = New System.Drawing.Point(144, 136)
        Me.TxPanelName.Name = "Label3342"
        Me.TxPanelName.Size = New System.Drawing.Size(116, 16)
        Me.TxPanelName.TabIndex = 119
        Me.TxPanelName.Text = "0000 0058"
        Me.TxPanelName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxFallbackTimer
        '
        Me.TxFallbackTimer.BackColor = System.Drawing.Color.White
        Me.TxFallbackTimer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxFallbackTimer.Location = New System.Drawing.Point(136, 216)
        Me.TxFallbackTimer.Name = "Label654"
        Me.TxFallbackTimer.Size = New System.Drawing.Size(52, 20)
        Me.TxFallbackTimer.TabIndex = 121
        Me.TxFallbackTimer.Text = "123 456"
        Me.TxFallbackTimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Location = New System.Drawing.Point(136, 200)
        Me.Label9.Name = "Label54672"
        Me.Label9.Size = New System.Drawing.Size(52, 16)
        Me.Label9.TabIndex = 120
        Me.Label9.Text = "Psto"
        '
        'SecondTimer
        '
        Me.SecondTimer.Enabled = True
        Me.SecondTimer.Interval = 1000
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 1000
        '
        'TxLightTimer
        '
        Me.TxLightTimer.BackColor = System.Drawing.Color.White
        Me.TxLightTimer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxLightTimer.Location = New System.Drawing.Point(136, 256)
        Me.TxLightTimer.Name = "Label49"
        Me.TxLightTimer.Size = New System.Drawing.Size(52, 20)
        Me.TxLightTimer.TabIndex = 123
        Me.TxLightTimer.Text = "678 99"
        Me.TxLightTimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Location = New System.Drawing.Point(136, 240)
        Me.Label10.Name = "Label76"
        Me.Label10.Size = New System.Drawing.Size(52, 16)
        Me.Label10.TabIndex = 122
        Me.Label10.Text = "PVST"
        '
        'EADispModul_KIT129
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TxLightTimer)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxFallbackTimer)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxPanelName)
        Me.Controls.Add(Me.TxPanelNr)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LinkPrgAds)
        Me.Controls.Add(Me.BtRefresh)
        Me.Controls.Add(Me.Indicator1)
        Me.Controls.Add(Me.Indicator2)
        Me.Controls.Add(Me.Indicator3)
        Me.Controls.Add(Me.CbDisplay)
        Me.Controls.Add(Me.LedDisplay)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CbBell)
        Me.Controls.Add(Me.CbBuzz)
        Me.Controls.Add(Me.LedBuzz)
        Me.Controls.Add(Me.Label431)
        Me.Controls.Add(Me.CbOut4)
        Me.Controls.Add(Me.CbOut3)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CbOut1)
        Me.Controls.Add(Me.ModeLabel)
        Me.Controls.Add(Me.LedPlayback)
        Me.Controls.Add(Me.LedHold)
        Me.Controls.Add(Me.LedOut3)
        Me.Controls.Add(Me.LedOut4)
        Me.Controls.Add(Me.LED23)
        Me.Controls.Add(Me.LedTest)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.SerialLabel)
        Me.Controls.Add(Me.LedRun)
        Me.Controls.Add(Me.LedLink)
        Me.Controls.Add(Me.LedAlarm)
        Me.Controls.Add(Me.LedMaintenance)
        Me.Controls.Add(Me.LedStandby)
        Me.Controls.Add(Me.LedOffline)
        Me.Controls.Add(Me.LedOnline)
        Me.Controls.Add(Me.LedWarning)
        Me.Controls.Add(Me.LedError)
        Me.Controls.Add(Me.LedReady)
        Me.Controls.Add(Me.LedBusy)
        Me.Controls.Add(Me.AlertPicture)
        Me.Controls.Add(Me.BadgePicture)
        Me.Controls.Add(Me.IconPicture)
        Me.Controls.Add(Me.ErrorLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.StopButton)
        Me.Controls.Add(Me.TestButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.NextButton)
        Me.Controls.Add(Me.PrevButton)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.UnitLabel)
        Me.Controls.Add(Me.LogoPicture)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ValueLabel)
        Me.Controls.Add(Me.LedPower)
        Me.Controls.Add(Me.Background)
        Me.Name = "EADispModul_KIT129"
        Me.Size = New System.Drawing.Size(800, 328)
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BadgePicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlertPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Indicator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Indicator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Indicator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
