Partial Public Class FS20Modul_StoreA

  Inherits System.Windows.Forms.UserControl

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me._components = New System.ComponentModel.Container()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FS20Modul_StoreA))
    Me.SetTitleLabel(New System.Windows.Forms.Label())
    Me.SetImageList(New System.Windows.Forms.ImageList(Me._components))
    Me.SetLabel22(New System.Windows.Forms.Label())
    Me.SetLedOut(New InterfacesAndClasses.LED())
    Me.SetLedDataRead(New InterfacesAndClasses.LED())
    Me.SetHeightLed1(New InterfacesAndClasses.LED())
    Me.SetHeightLed0(New InterfacesAndClasses.LED())
    Me.SetHeightText(New System.Windows.Forms.Label())
    Me.SetBrightnessText(New System.Windows.Forms.Label())
    Me.SetDeviceCodeLabel(New System.Windows.Forms.Label())
    Me.SetCommandAbortTimer(New System.Timers.Timer())
    Me.SetStatusConnectedLabel(New System.Windows.Forms.Label())
    Me.SetButtonPanel(New System.Windows.Forms.Panel())
    Me.SetRadioButton1(New System.Windows.Forms.RadioButton())
    Me.SetRadioButton2(New System.Windows.Forms.RadioButton())
    Me.SetRadioButton4(New System.Windows.Forms.RadioButton())
    Me.SetRadioButton3(New System.Windows.Forms.RadioButton())
    Me.SetLearnModeLabel(New System.Windows.Forms.Label())
    Me.SetHideDeviceCheckBox(New System.Windows.Forms.CheckBox())
    Me.SetRoomLabel(New System.Windows.Forms.Label())
    Me.SetLedCentral2(New InterfacesAndClasses.LED())
    Me.SetLedCentral1(New InterfacesAndClasses.LED())
    Me.SetLedRoom2(New InterfacesAndClasses.LED())
    Me.SetLedRoom1(New InterfacesAndClasses.LED())
    Me.SetLedNameSender(New InterfacesAndClasses.LED())
    Me.SetLedCaptionLabel(New System.Windows.Forms.Label())
    Me.ProgressHeight = New InterfacesAndClasses.Progress()
    Me.SetProgressBrightness(New InterfacesAndClasses.Progress())
    Me.SetUpPicture(New System.Windows.Forms.PictureBox())
    Me.SetDownPicture(New System.Windows.Forms.PictureBox())
    Me.SetDimPicture(New System.Windows.Forms.PictureBox())
    Me.SetMainMenu(New System.Windows.Forms.ContextMenu())
    Me.SetMenuListModules(New System.Windows.Forms.MenuItem())
    Me.SetMenuSearchModules(New System.Windows.Forms.MenuItem())
    Me.SetMenuInstallModules(New System.Windows.Forms.MenuItem())
    Me.SetMenuDeviceModule(New System.Windows.Forms.MenuItem())
    Me.SetMenuModuleSetup(New System.Windows.Forms.MenuItem())
    Me.SetMenuDeviceSetup(New System.Windows.Forms.MenuItem())
    Me.SetMenuTimerSetup(New System.Windows.Forms.MenuItem())
    Me.SetMenuLogView(New System.Windows.Forms.MenuItem())
    Me.SetMenuAbortSearch(New System.Windows.Forms.MenuItem())
    Me.SetMenuHelp(New System.Windows.Forms.MenuItem())
    Me.SetMenuConfiguration(New System.Windows.Forms.MenuItem())
    Me.SetScanOptionsMenu(New System.Windows.Forms.ContextMenu())
    Me.SetMenuFirstToLast(New System.Windows.Forms.MenuItem())
    Me.SetMenuAsList(New System.Windows.Forms.MenuItem())
    Me.SetMenuSameOrder(New System.Windows.Forms.MenuItem())
    Me.SetMenuSelectFirstLast(New System.Windows.Forms.MenuItem())
    Me.SetMenuByTime(New System.Windows.Forms.MenuItem())
    Me.SetMenuByDate(New System.Windows.Forms.MenuItem())
    Me.SetMenuByNameType(New System.Windows.Forms.MenuItem())
    Me.SetMenuByName(New System.Windows.Forms.MenuItem())
    Me.SetMenuByNameReverse(New System.Windows.Forms.MenuItem())
    Me.SetMenuByError(New System.Windows.Forms.MenuItem())
    Me.SetMenuByStatus(New System.Windows.Forms.MenuItem())
    Me.SetCommandGapTimer(New System.Timers.Timer())
    Me.SetSearchTimer(New System.Timers.Timer())
    Me.SetFileWatcher(New System.IO.FileSystemWatcher())
    Me.SetStatusIdLabel(New System.Windows.Forms.Label())
    Me.SetTempIconLabel(New System.Windows.Forms.Label())
    Me.SetTempValueLabel(New System.Windows.Forms.Label())
    Me.SetStatusId12Label(New System.Windows.Forms.Label())
    Me.SetModulBackground(New InterfacesAndClasses.ModulBackground())
    CType(Me.GetCommandAbortTimer(),System.ComponentModel.ISupportInitialize).BeginInit
    Me.GetButtonPanel().SuspendLayout
    CType(Me.GetCommandGapTimer(),System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.GetSearchTimer(),System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.GetFileWatcher(),System.ComponentModel.ISupportInitialize).BeginInit
    Me.SuspendLayout
    '
    'lStatusError
    '
    Me.GetTitleLabel().BackColor = System.Drawing.Color.Silver
    Me.GetTitleLabel().Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetTitleLabel().Location = New System.Drawing.Point(100, 10)
    Me.GetTitleLabel().Name = "lStatusError"
    Me.GetTitleLabel().Size = New System.Drawing.Size(399, 15)
    Me.GetTitleLabel().TabIndex = 16
    Me.GetTitleLabel().Text = "FS20 Modul StoreA, Error"
    '
    'imageList1
    '
    Me.GetImageList().ImageSize = New System.Drawing.Size(32, 32)
    Me.GetImageList().ImageStream = CType(resources.GetObject("imageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
    Me.GetImageList().TransparentColor = System.Drawing.Color.Transparent
    '
    'lDeviceFunktion
    '
    Me.GetLabel22().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetLabel22().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetLabel22().FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GetLabel22().Location = New System.Drawing.Point(422, 34)
    Me.GetLabel22().Name = "lDeviceFunktion"
    Me.GetLabel22().Size = New System.Drawing.Size(37, 17)
    Me.GetLabel22().TabIndex = 24
    Me.GetLabel22().Text = "Typ"
    '
    'fLed1
    '
    Me.GetLedOut().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedOut().LEDColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
    Me.GetLedOut().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedOut().LEDText = "1"
    Me.GetLedOut().LEDValue = false
    Me.GetLedOut().Location = New System.Drawing.Point(109, 83)
    Me.GetLedOut().Name = "fLed1"
    Me.GetLedOut().Size = New System.Drawing.Size(16, 16)
    Me.GetLedOut().TabIndex = 25
    Me.GetLedOut().Tooltip = ""
    '
    'fLed0
    '
    Me.GetLedDataRead().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedDataRead().LEDColor = System.Drawing.Color.Yellow
    Me.GetLedDataRead().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedDataRead().LEDText = "0"
    Me.GetLedDataRead().LEDValue = false
    Me.GetLedDataRead().Location = New System.Drawing.Point(473, 79)
    Me.GetLedDataRead().Name = "fLed0"
    Me.GetLedDataRead().Size = New System.Drawing.Size(16, 16)
    Me.GetLedDataRead().TabIndex = 26
    Me.GetLedDataRead().Tooltip = ""
    '
    'hLed1
    '
    Me.GetHeightLed1().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetHeightLed1().LEDColor = System.Drawing.Color.Yellow
    Me.GetHeightLed1().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetHeightLed1().LEDText = "0"
    Me.GetHeightLed1().LEDValue = false
    Me.GetHeightLed1().Location = New System.Drawing.Point(473, 58)
    Me.GetHeightLed1().Name = "hLed1"
    Me.GetHeightLed1().Size = New System.Drawing.Size(16, 16)
    Me.GetHeightLed1().TabIndex = 27
    Me.GetHeightLed1().Tooltip = ""
    '
    'hLed0
    '
    Me.GetHeightLed0().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetHeightLed0().LEDColor = System.Drawing.Color.Lime
    Me.GetHeightLed0().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetHeightLed0().LEDText = "000"
    Me.GetHeightLed0().LEDValue = false
    Me.GetHeightLed0().Location = New System.Drawing.Point(462, 115)
    Me.GetHeightLed0().Name = "hLed0"
    Me.GetHeightLed0().Size = New System.Drawing.Size(27, 16)
    Me.GetHeightLed0().TabIndex = 28
    Me.GetHeightLed0().Tooltip = ""
    '
    'tbHeight
    '
    Me.GetHeightText().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetHeightText().Location = New System.Drawing.Point(573, 18)
    Me.GetHeightText().Name = "tbHeight"
    Me.GetHeightText().Size = New System.Drawing.Size(215, 15)
    Me.GetHeightText().TabIndex = 29
    Me.GetHeightText().Text = "Name"
    '
    'tbBrightness
    '
    Me.GetBrightnessText().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetBrightnessText().Location = New System.Drawing.Point(573, 38)
    Me.GetBrightnessText().Name = "tbBrightness"
    Me.GetBrightnessText().Size = New System.Drawing.Size(216, 27)
    Me.GetBrightnessText().TabIndex = 30
    Me.GetBrightnessText().Text = "Name"
    '
    'lDeviceCode
    '
    Me.GetDeviceCodeLabel().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetDeviceCodeLabel().Location = New System.Drawing.Point(573, 64)
    Me.GetDeviceCodeLabel().Name = "lDeviceCode"
    Me.GetDeviceCodeLabel().Size = New System.Drawing.Size(217, 73)
    Me.GetDeviceCodeLabel().TabIndex = 31
    Me.GetDeviceCodeLabel().Text = "Name"
    '
    'tCommandAbort
    '
    Me.GetCommandAbortTimer().AutoReset = false
    Me.GetCommandAbortTimer().Interval = 400
    Me.GetCommandAbortTimer().SynchronizingObject = Me
    '
    'lStatusConnected
    '
    Me.GetStatusConnectedLabel().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetStatusConnectedLabel().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetStatusConnectedLabel().FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GetStatusConnectedLabel().Location = New System.Drawing.Point(190, 85)
    Me.GetStatusConnectedLabel().Name = "lStatusConnected"
    Me.GetStatusConnectedLabel().Size = New System.Drawing.Size(110, 17)
    Me.GetStatusConnectedLabel().TabIndex = 35
    Me.GetStatusConnectedLabel().Text = "0% [OFF]"
    '
    'pnButtons
    '
    Me.GetButtonPanel().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetButtonPanel().Controls.Add(Me.GetRadioButton1())
    Me.GetButtonPanel().Controls.Add(Me.GetRadioButton2())
    Me.GetButtonPanel().Controls.Add(Me.GetRadioButton4())
    Me.GetButtonPanel().Controls.Add(Me.GetRadioButton3())
    Me.GetButtonPanel().Location = New System.Drawing.Point(189, 104)
    Me.GetButtonPanel().Name = "pnButtons"
    Me.GetButtonPanel().Size = New System.Drawing.Size(111, 33)
    Me.GetButtonPanel().TabIndex = 36
    '
    'rb1
    '
    Me.GetRadioButton1().Appearance = System.Windows.Forms.Appearance.Button
    Me.GetRadioButton1().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetRadioButton1().Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetRadioButton1().ForeColor = System.Drawing.Color.Black
    Me.GetRadioButton1().Location = New System.Drawing.Point(25, 0)
    Me.GetRadioButton1().Name = "rb1"
    Me.GetRadioButton1().Size = New System.Drawing.Size(24, 29)
    Me.GetRadioButton1().TabIndex = 3
    Me.GetRadioButton1().Text = "◦"
    Me.GetRadioButton1().TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'rb2
    '
    Me.GetRadioButton2().Appearance = System.Windows.Forms.Appearance.Button
    Me.GetRadioButton2().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetRadioButton2().ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
    Me.GetRadioButton2().Location = New System.Drawing.Point(74, 0)
    Me.GetRadioButton2().Name = "rb2"
    Me.GetRadioButton2().Size = New System.Drawing.Size(36, 29)
    Me.GetRadioButton2().TabIndex = 2
    Me.GetRadioButton2().Text = "—"
    Me.GetRadioButton2().TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'rb4
    '
    Me.GetRadioButton4().Appearance = System.Windows.Forms.Appearance.Button
    Me.GetRadioButton4().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetRadioButton4().ForeColor = System.Drawing.Color.Green
    Me.GetRadioButton4().Image = CType(resources.GetObject("rb4.Image"),System.Drawing.Image)
    Me.GetRadioButton4().Location = New System.Drawing.Point(50, 0)
    Me.GetRadioButton4().Name = "rb4"
    Me.GetRadioButton4().Size = New System.Drawing.Size(24, 29)
    Me.GetRadioButton4().TabIndex = 1
    Me.GetRadioButton4().TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'rb3
    '
    Me.GetRadioButton3().Appearance = System.Windows.Forms.Appearance.Button
    Me.GetRadioButton3().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetRadioButton3().ForeColor = System.Drawing.Color.Red
    Me.GetRadioButton3().Image = CType(resources.GetObject("rb3.Image"),System.Drawing.Image)
    Me.GetRadioButton3().Location = New System.Drawing.Point(0, 0)
    Me.GetRadioButton3().Name = "rb3"
    Me.GetRadioButton3().Size = New System.Drawing.Size(24, 29)
    Me.GetRadioButton3().TabIndex = 0
    Me.GetRadioButton3().TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'tbLearnMode
    '
    Me.GetLearnModeLabel().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetLearnModeLabel().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetLearnModeLabel().FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GetLearnModeLabel().Location = New System.Drawing.Point(304, 85)
    Me.GetLearnModeLabel().Name = "tbLearnMode"
    Me.GetLearnModeLabel().Size = New System.Drawing.Size(44, 17)
    Me.GetLearnModeLabel().TabIndex = 37
    Me.GetLearnModeLabel().Text = "Learn"
    '
    'cbHideDevice
    '
    Me.GetHideDeviceCheckBox().Appearance = System.Windows.Forms.Appearance.Button
    Me.GetHideDeviceCheckBox().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetHideDeviceCheckBox().Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetHideDeviceCheckBox().ForeColor = System.Drawing.Color.Red
    Me.GetHideDeviceCheckBox().Location = New System.Drawing.Point(303, 103)
    Me.GetHideDeviceCheckBox().Name = "cbHideDevice"
    Me.GetHideDeviceCheckBox().Size = New System.Drawing.Size(44, 29)
    Me.GetHideDeviceCheckBox().TabIndex = 38
    Me.GetHideDeviceCheckBox().Text = "Show"
    Me.GetHideDeviceCheckBox().TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'tbRoom
    '
    Me.GetRoomLabel().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetRoomLabel().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetRoomLabel().FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GetRoomLabel().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetRoomLabel().Location = New System.Drawing.Point(422, 98)
    Me.GetRoomLabel().Name = "tbRoom"
    Me.GetRoomLabel().Size = New System.Drawing.Size(37, 17)
    Me.GetRoomLabel().TabIndex = 39
    Me.GetRoomLabel().Text = "Raum"
    '
    'ledZentrale2
    '
    Me.GetLedCentral2().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedCentral2().LEDColor = System.Drawing.Color.Lime
    Me.GetLedCentral2().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedCentral2().LEDText = "2"
    Me.GetLedCentral2().LEDValue = false
    Me.GetLedCentral2().Location = New System.Drawing.Point(386, 116)
    Me.GetLedCentral2().Name = "ledZentrale2"
    Me.GetLedCentral2().Size = New System.Drawing.Size(28, 16)
    Me.GetLedCentral2().TabIndex = 40
    Me.GetLedCentral2().Tooltip = ""
    '
    'ledZentrale1
    '
    Me.GetLedCentral1().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedCentral1().LEDColor = System.Drawing.Color.Lime
    Me.GetLedCentral1().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedCentral1().LEDText = "1"
    Me.GetLedCentral1().LEDValue = false
    Me.GetLedCentral1().Location = New System.Drawing.Point(386, 100)
    Me.GetLedCentral1().Name = "ledZentrale1"
    Me.GetLedCentral1().Size = New System.Drawing.Size(28, 16)
    Me.GetLedCentral1().TabIndex = 41
    Me.GetLedCentral1().Tooltip = ""
    '
    'ledRaum2
    '
    Me.GetLedRoom2().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedRoom2().LEDColor = System.Drawing.Color.Lime
    Me.GetLedRoom2().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedRoom2().LEDText = "2"
    Me.GetLedRoom2().LEDValue = false
    Me.GetLedRoom2().Location = New System.Drawing.Point(386, 84)
    Me.GetLedRoom2().Name = "ledRaum2"
    Me.GetLedRoom2().Size = New System.Drawing.Size(28, 16)
    Me.GetLedRoom2().TabIndex = 42
    Me.GetLedRoom2().Tooltip = ""
    '
    'ledRaum1
    '
    Me.GetLedRoom1().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedRoom1().LEDColor = System.Drawing.Color.Lime
    Me.GetLedRoom1().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedRoom1().LEDText = "1"
    Me.GetLedRoom1().LEDValue = false
    Me.GetLedRoom1().Location = New System.Drawing.Point(386, 68)
    Me.GetLedRoom1().Name = "ledRaum1"
    Me.GetLedRoom1().Size = New System.Drawing.Size(28, 16)
    Me.GetLedRoom1().TabIndex = 43
    Me.GetLedRoom1().Tooltip = ""
    '
    'tbNameSender
    '
    Me.GetLedNameSender().Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedNameSender().LEDColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
    Me.GetLedNameSender().LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.GetLedNameSender().LEDText = "NameSender"
    Me.GetLedNameSender().LEDValue = true
    Me.GetLedNameSender().Location = New System.Drawing.Point(386, 52)
    Me.GetLedNameSender().Name = "tbNameSender"
    Me.GetLedNameSender().Size = New System.Drawing.Size(28, 16)
    Me.GetLedNameSender().TabIndex = 44
    Me.GetLedNameSender().Tooltip = ""
    '
    'lLedCaption
    '
    Me.GetLedCaptionLabel().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetLedCaptionLabel().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetLedCaptionLabel().FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GetLedCaptionLabel().Location = New System.Drawing.Point(387, 34)
    Me.GetLedCaptionLabel().Name = "lLedCaption"
    Me.GetLedCaptionLabel().Size = New System.Drawing.Size(28, 17)
    Me.GetLedCaptionLabel().TabIndex = 45
    Me.GetLedCaptionLabel().Text = ""
    '
    'pbHeightIncrease
    '
    Me.ProgressHeight.Location = New System.Drawing.Point(422, 54)
    Me.ProgressHeight.Name = "pbHeightIncrease"
    Me.ProgressHeight.ProgressBackColor = System.Drawing.Color.Gray
    Me.ProgressHeight.ProgressForeColor = System.Drawing.Color.White
    Me.ProgressHeight.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Horizontal
    Me.ProgressHeight.ProgressMaxValue = CType(255,Long)
    Me.ProgressHeight.ProgressMinValue = CType(0,Long)
    Me.ProgressHeight.ProgressValue = CType(10,Long)
    Me.ProgressHeight.Size = New System.Drawing.Size(37, 40)
    Me.ProgressHeight.TabIndex = 46
    '
    'pbBrightnessIncrease
    '
    Me.GetProgressBrightness().Location = New System.Drawing.Point(422, 118)
    Me.GetProgressBrightness().Name = "pbBrightnessIncrease"
    Me.GetProgressBrightness().ProgressBackColor = System.Drawing.Color.Gray
    Me.GetProgressBrightness().ProgressForeColor = System.Drawing.Color.White
    Me.GetProgressBrightness().ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Vertical
    Me.GetProgressBrightness().ProgressMaxValue = CType(255,Long)
    Me.GetProgressBrightness().ProgressMinValue = CType(0,Long)
    Me.GetProgressBrightness().ProgressValue = CType(10,Long)
    Me.GetProgressBrightness().Size = New System.Drawing.Size(37, 15)
    Me.GetProgressBrightness().TabIndex = 47
    '
    'pbUp
    '
    Me.GetUpPicture().BackColor = System.Drawing.Color.Gray
    Me.GetUpPicture().Image = CType(resources.GetObject("pbUp.Image"),System.Drawing.Image)
    Me.GetUpPicture().Location = New System.Drawing.Point(439, 75)
    Me.GetUpPicture().Name = "pbUp"
    Me.GetUpPicture().Size = New System.Drawing.Size(15, 17)
    Me.GetUpPicture().TabIndex = 52
    Me.GetUpPicture().TabStop = false
    Me.GetUpPicture().Visible = false
    '
    'pbDown
    '
    Me.GetDownPicture().BackColor = System.Drawing.Color.Gray
    Me.GetDownPicture().Image = CType(resources.GetObject("pbDown.Image"),System.Drawing.Image)
    Me.GetDownPicture().Location = New System.Drawing.Point(439, 56)
    Me.GetDownPicture().Name = "pbDown"
    Me.GetDownPicture().Size = New System.Drawing.Size(15, 16)
    Me.GetDownPicture().TabIndex = 53
    Me.GetDownPicture().TabStop = false
    Me.GetDownPicture().Visible = false
    '
    'pbDim
    '
    Me.GetDimPicture().BackColor = System.Drawing.Color.Gray
    Me.GetDimPicture().Location = New System.Drawing.Point(436, 56)
    Me.GetDimPicture().Name = "pbDim"
    Me.GetDimPicture().Size = New System.Drawing.Size(20, 35)
    Me.GetDimPicture().TabIndex = 54
    Me.GetDimPicture().TabStop = false
    '
    'cmHauptMenu
    '
    Me.GetMainMenu().MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.GetMenuListModules(), Me.GetMenuSearchModules(), Me.GetMenuInstallModules(), Me.GetMenuDeviceModule(), Me.GetMenuModuleSetup(), Me.GetMenuDeviceSetup(), Me.GetMenuTimerSetup(), Me.GetMenuLogView(), Me.GetMenuAbortSearch(), Me.GetMenuHelp(), Me.GetMenuConfiguration()})
    '
    'MenuListModules
    '
    Me.GetMenuListModules().Index = 0
    Me.GetMenuListModules().Text = "List modules"
    '
    'MenuSearchModules
    '
    Me.GetMenuSearchModules().Index = 1
    Me.GetMenuSearchModules().Text = "Search modules"
    '
    'MenuInstallModules
    '
    Me.GetMenuInstallModules().Index = 2
    Me.GetMenuInstallModules().Text = "Install modules"
    '
    'MenuDeviceModule
    '
    Me.GetMenuDeviceModule().Index = 3
    Me.GetMenuDeviceModule().Text = "Device module"
    '
    'MenuModuleSetup
    '
    Me.GetMenuModuleSetup().Index = 4
    Me.GetMenuModuleSetup().Text = "Module setup"
    '
    'MenuDeviceSetup
    '
    Me.GetMenuDeviceSetup().Index = 5
    Me.GetMenuDeviceSetup().Text = "Device setup"
    '
    'MenuTimerSetup
    '
    Me.GetMenuTimerSetup().Index = 6
    Me.GetMenuTimerSetup().Text = "Timer setup"
    '
    'MenuLogView
    '
    Me.GetMenuLogView().Index = 7
    Me.GetMenuLogView().Text = "Log view"
    '
    'MenuAbortSearch
    '
    Me.GetMenuAbortSearch().Index = 8
    Me.GetMenuAbortSearch().Text = "Abort search"
    '
    'MenuHelp
    '
    Me.GetMenuHelp().Index = 9
    Me.GetMenuHelp().Text = "Help"
    '
    'MenuConfiguration
    '
    Me.GetMenuConfiguration().Index = 10
    Me.GetMenuConfiguration().Text = "Configuration"
    '
    'cmScanModusOptionsMenu
    '
    Me.GetScanOptionsMenu().MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.GetMenuFirstToLast(), Me.GetMenuAsList(), Me.GetMenuSameOrder(), Me.GetMenuSelectFirstLast(), Me.GetMenuByTime(), Me.GetMenuByDate(), Me.GetMenuByNameType(), Me.GetMenuByName(), Me.GetMenuByNameReverse(), Me.GetMenuByError(), Me.GetMenuByStatus()})
    '
    'MenuFirstToLast
    '
    Me.GetMenuFirstToLast().Index = 0
    Me.GetMenuFirstToLast().Text = "first to last"
    '
    'MenuAsList
    '
    Me.GetMenuAsList().Index = 1
    Me.GetMenuAsList().Text = "as list"
    '
    'MenuSameOrder
    '
    Me.GetMenuSameOrder().Index = 2
    Me.GetMenuSameOrder().Text = "same order"
    '
    'MenuSelectFirstLast
    '
    Me.GetMenuSelectFirstLast().Index = 3
    Me.GetMenuSelectFirstLast().Text = "select first last"
    '
    'MenuByTime
    '
    Me.GetMenuByTime().Index = 4
    Me.GetMenuByTime().Text = "by time"
    '
    'MenuByDate
    '
    Me.GetMenuByDate().Index = 5
    Me.GetMenuByDate().Text = "by date"
    '
    'MenuByNameType
    '
    Me.GetMenuByNameType().Index = 6
    Me.GetMenuByNameType().Text = "by name type"
    '
    'MenuByName
    '
    Me.GetMenuByName().Index = 7
    Me.GetMenuByName().Text = "by name"
    '
    'MenuByNameReverse
    '
    Me.GetMenuByNameReverse().Index = 8
    Me.GetMenuByNameReverse().Text = "by name reverse"
    '
    'MenuByError
    '
    Me.GetMenuByError().Index = 9
    Me.GetMenuByError().Text = "by error"
    '
    'MenuByStatus
    '
    Me.GetMenuByStatus().Index = 10
    Me.GetMenuByStatus().Text = "by status"
    '
    'tCommandGap
    '
    Me.GetCommandGapTimer().AutoReset = false
    Me.GetCommandGapTimer().Interval = 200
    Me.GetCommandGapTimer().SynchronizingObject = Me
    '
    'tSearch
    '
    Me.GetSearchTimer().AutoReset = false
    Me.GetSearchTimer().Interval = 1000
    Me.GetSearchTimer().SynchronizingObject = Me
    '
    'FileSystemWatcher1
    '
    Me.GetFileWatcher().EnableRaisingEvents = true
    Me.GetFileWatcher().SynchronizingObject = Me
    '
    'lStatusId
    '
    Me.GetStatusIdLabel().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetStatusIdLabel().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetStatusIdLabel().FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GetStatusIdLabel().Location = New System.Drawing.Point(194, 34)
    Me.GetStatusIdLabel().Name = "lStatusId"
    Me.GetStatusIdLabel().Size = New System.Drawing.Size(42, 17)
    Me.GetStatusIdLabel().TabIndex = 58
    Me.GetStatusIdLabel().Text = "Id:"
    '
    'lTempIcon
    '
    Me.GetTempIconLabel().BackColor = System.Drawing.Color.White
    Me.GetTempIconLabel().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetTempIconLabel().Location = New System.Drawing.Point(194, 51)
    Me.GetTempIconLabel().Name = "lTempIcon"
    Me.GetTempIconLabel().Size = New System.Drawing.Size(42, 17)
    Me.GetTempIconLabel().TabIndex = 57
    Me.GetTempIconLabel().Text = "20°C"
    Me.GetTempIconLabel().TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lTempValue
    '
    Me.GetTempValueLabel().BackColor = System.Drawing.Color.White
    Me.GetTempValueLabel().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetTempValueLabel().Location = New System.Drawing.Point(133, 51)
    Me.GetTempValueLabel().Name = "lTempValue"
    Me.GetTempValueLabel().Size = New System.Drawing.Size(60, 17)
    Me.GetTempValueLabel().TabIndex = 56
    Me.GetTempValueLabel().Text = "Temperatur"
    Me.GetTempValueLabel().TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lStatusId12
    '
    Me.GetStatusId12Label().BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.GetStatusId12Label().BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.GetStatusId12Label().FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GetStatusId12Label().Location = New System.Drawing.Point(133, 34)
    Me.GetStatusId12Label().Name = "lStatusId12"
    Me.GetStatusId12Label().Size = New System.Drawing.Size(60, 17)
    Me.GetStatusId12Label().TabIndex = 55
    Me.GetStatusId12Label().Text = "LED"
    '
    'ModulBackground1
    '
    Me.GetModulBackground().Dock = System.Windows.Forms.DockStyle.Fill
    Me.GetModulBackground().Location = New System.Drawing.Point(0, 0)
    Me.GetModulBackground().Name = "ModulBackground1"
    Me.GetModulBackground().Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Normal
    Me.GetModulBackground().Size = New System.Drawing.Size(800, 150)
    Me.GetModulBackground().TabIndex = 59
    '
    'FS20Modul_StoreA
    '
    Me.BackColor = System.Drawing.Color.White
    Me.Controls.Add(Me.GetStatusIdLabel())
    Me.Controls.Add(Me.GetTempIconLabel())
    Me.Controls.Add(Me.GetTempValueLabel())
    Me.Controls.Add(Me.GetStatusId12Label())
    Me.Controls.Add(Me.GetDownPicture())
    Me.Controls.Add(Me.GetUpPicture())
    Me.Controls.Add(Me.GetProgressBrightness())
    Me.Controls.Add(Me.GetLedCaptionLabel())
    Me.Controls.Add(Me.GetLedNameSender())
    Me.Controls.Add(Me.GetLedRoom1())
    Me.Controls.Add(Me.GetLedRoom2())
    Me.Controls.Add(Me.GetLedCentral1())
    Me.Controls.Add(Me.GetLedCentral2())
    Me.Controls.Add(Me.GetRoomLabel())
    Me.Controls.Add(Me.GetHideDeviceCheckBox())
    Me.Controls.Add(Me.GetLearnModeLabel())
    Me.Controls.Add(Me.GetButtonPanel())
    Me.Controls.Add(Me.GetStatusConnectedLabel())
    Me.Controls.Add(Me.GetDeviceCodeLabel())
    Me.Controls.Add(Me.GetBrightnessText())
    Me.Controls.Add(Me.GetHeightText())
    Me.Controls.Add(Me.GetHeightLed0())
    Me.Controls.Add(Me.GetHeightLed1())
    Me.Controls.Add(Me.GetLedDataRead())
    Me.Controls.Add(Me.GetLedOut())
    Me.Controls.Add(Me.GetLabel22())
    Me.Controls.Add(Me.GetTitleLabel())
    Me.Controls.Add(Me.GetDimPicture())
    Me.Controls.Add(Me.ProgressHeight)
    Me.Controls.Add(Me.GetModulBackground())
    Me.Name = "FS20Modul_StoreA"
    Me.Size = New System.Drawing.Size(800, 150)
    CType(Me.GetCommandAbortTimer(),System.ComponentModel.ISupportInitialize).EndInit
    Me.GetButtonPanel().ResumeLayout(false)
    CType(Me.GetCommandGapTimer(),System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.GetSearchTimer(),System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.GetFileWatcher(),System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

End Sub

End Class
