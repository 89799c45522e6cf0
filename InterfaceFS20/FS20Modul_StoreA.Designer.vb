Partial Public Class FS20Modul_StoreA

  Inherits System.Windows.Forms.UserControl

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me._components = New System.ComponentModel.Container()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FS20Modul_StoreA))
    Me._titleLabel = New System.Windows.Forms.Label()
    Me._imageList = New System.Windows.Forms.ImageList(Me._components)
    Me._label22 = New System.Windows.Forms.Label()
    Me._ledOut = New InterfacesAndClasses.LED()
    Me._ledDataRead = New InterfacesAndClasses.LED()
    Me._ledDataWrite = New InterfacesAndClasses.LED()
    Me._ctrlLed = New InterfacesAndClasses.LED()
    Me._dbNameLabel = New System.Windows.Forms.Label()
    Me._dbPathLabel = New System.Windows.Forms.Label()
    Me._dbAttributesLabel = New System.Windows.Forms.Label()
    Me._counterTimer = New System.Timers.Timer()
    Me._valueLabel = New System.Windows.Forms.Label()
    Me._controlPanel = New System.Windows.Forms.Panel()
    Me._autoRadio = New System.Windows.Forms.RadioButton()
    Me._stopRadio = New System.Windows.Forms.RadioButton()
    Me._upRadio = New System.Windows.Forms.RadioButton()
    Me._downRadio = New System.Windows.Forms.RadioButton()
    Me._stateLabel = New System.Windows.Forms.Label()
    Me._emergencyOffCheck = New System.Windows.Forms.CheckBox()
    Me._valueCaption = New System.Windows.Forms.Label()
    Me._ledStatusLDown = New InterfacesAndClasses.LED()
    Me._ledStatusLUp = New InterfacesAndClasses.LED()
    Me._ledStatusDown = New InterfacesAndClasses.LED()
    Me._ledStatusUp = New InterfacesAndClasses.LED()
    Me._ledStatusHalt = New InterfacesAndClasses.LED()
    Me._headerLabel = New System.Windows.Forms.Label()
    Me._heightProgress = New InterfacesAndClasses.Progress()
    Me._lampPosProgress = New InterfacesAndClasses.Progress()
    Me._upSignal = New System.Windows.Forms.PictureBox()
    Me._downSignal = New System.Windows.Forms.PictureBox()
    Me._statusPicture = New System.Windows.Forms.PictureBox()
    Me._heightMenu = New System.Windows.Forms.ContextMenu()
    Me._heightCloseItem = New System.Windows.Forms.MenuItem()
    Me._height10Item = New System.Windows.Forms.MenuItem()
    Me._height20Item = New System.Windows.Forms.MenuItem()
    Me._height30Item = New System.Windows.Forms.MenuItem()
    Me._height40Item = New System.Windows.Forms.MenuItem()
    Me._height50Item = New System.Windows.Forms.MenuItem()
    Me._height60Item = New System.Windows.Forms.MenuItem()
    Me._height70Item = New System.Windows.Forms.MenuItem()
    Me._height80Item = New System.Windows.Forms.MenuItem()
    Me._height90Item = New System.Windows.Forms.MenuItem()
    Me._heightOpenItem = New System.Windows.Forms.MenuItem()
    Me._lampPosMenu = New System.Windows.Forms.ContextMenu()
    Me._lampPosCloseItem = New System.Windows.Forms.MenuItem()
    Me._lampPos10Item = New System.Windows.Forms.MenuItem()
    Me._lampPos20Item = New System.Windows.Forms.MenuItem()
    Me._lampPos30Item = New System.Windows.Forms.MenuItem()
    Me._lampPos40Item = New System.Windows.Forms.MenuItem()
    Me._lampPos50Item = New System.Windows.Forms.MenuItem()
    Me._lampPos60Item = New System.Windows.Forms.MenuItem()
    Me._lampPos70Item = New System.Windows.Forms.MenuItem()
    Me._lampPos80Item = New System.Windows.Forms.MenuItem()
    Me._lampPos90Item = New System.Windows.Forms.MenuItem()
    Me._lampPosOpenItem = New System.Windows.Forms.MenuItem()
    Me._controlTimer = New System.Timers.Timer()
    Me._displayTimer = New System.Timers.Timer()
    Me._fileWatcher = New System.IO.FileSystemWatcher()
    Me._ads2Caption = New System.Windows.Forms.Label()
    Me._ads2Label = New System.Windows.Forms.Label()
    Me._ads1Label = New System.Windows.Forms.Label()
    Me._ads1Caption = New System.Windows.Forms.Label()
    Me._backgroundModule = New InterfacesAndClasses.ModulBackground()
    CType(Me._counterTimer,System.ComponentModel.ISupportInitialize).BeginInit
    Me._controlPanel.SuspendLayout
    CType(Me._controlTimer,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me._displayTimer,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me._fileWatcher,System.ComponentModel.ISupportInitialize).BeginInit
    Me.SuspendLayout
    '
    'lStatusError
    '
    Me._titleLabel.BackColor = System.Drawing.Color.Silver
    Me._titleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._titleLabel.Location = New System.Drawing.Point(100, 10)
    Me._titleLabel.Name = "lStatusError"
    Me._titleLabel.Size = New System.Drawing.Size(399, 15)
    Me._titleLabel.TabIndex = 16
    Me._titleLabel.Text = "FS20 Modul StoreA, Error"
    '
    'imageList1
    '
    Me._imageList.ImageSize = New System.Drawing.Size(32, 32)
    Me._imageList.ImageStream = CType(resources.GetObject("imageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
    Me._imageList.TransparentColor = System.Drawing.Color.Transparent
    '
    'lDeviceFunktion
    '
    Me._label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me._label22.Location = New System.Drawing.Point(422, 34)
    Me._label22.Name = "lDeviceFunktion"
    Me._label22.Size = New System.Drawing.Size(37, 17)
    Me._label22.TabIndex = 24
    Me._label22.Text = "Typ"
    '
    'fLed1
    '
    Me._ledOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledOut.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
    Me._ledOut.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledOut.LEDText = "1"
    Me._ledOut.LEDValue = false
    Me._ledOut.Location = New System.Drawing.Point(109, 83)
    Me._ledOut.Name = "fLed1"
    Me._ledOut.Size = New System.Drawing.Size(16, 16)
    Me._ledOut.TabIndex = 25
    Me._ledOut.Tooltip = ""
    '
    'fLed0
    '
    Me._ledDataRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledDataRead.LEDColor = System.Drawing.Color.Yellow
    Me._ledDataRead.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledDataRead.LEDText = "0"
    Me._ledDataRead.LEDValue = false
    Me._ledDataRead.Location = New System.Drawing.Point(473, 79)
    Me._ledDataRead.Name = "fLed0"
    Me._ledDataRead.Size = New System.Drawing.Size(16, 16)
    Me._ledDataRead.TabIndex = 26
    Me._ledDataRead.Tooltip = ""
    '
    'hLed1
    '
    Me._ledDataWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledDataWrite.LEDColor = System.Drawing.Color.Yellow
    Me._ledDataWrite.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledDataWrite.LEDText = "0"
    Me._ledDataWrite.LEDValue = false
    Me._ledDataWrite.Location = New System.Drawing.Point(473, 58)
    Me._ledDataWrite.Name = "hLed1"
    Me._ledDataWrite.Size = New System.Drawing.Size(16, 16)
    Me._ledDataWrite.TabIndex = 27
    Me._ledDataWrite.Tooltip = ""
    '
    'hLed0
    '
    Me._ctrlLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ctrlLed.LEDColor = System.Drawing.Color.Lime
    Me._ctrlLed.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ctrlLed.LEDText = "000"
    Me._ctrlLed.LEDValue = false
    Me._ctrlLed.Location = New System.Drawing.Point(462, 115)
    Me._ctrlLed.Name = "hLed0"
    Me._ctrlLed.Size = New System.Drawing.Size(27, 16)
    Me._ctrlLed.TabIndex = 28
    Me._ctrlLed.Tooltip = ""
    '
    'tbHeight
    '
    Me._dbNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._dbNameLabel.Location = New System.Drawing.Point(573, 18)
    Me._dbNameLabel.Name = "tbHeight"
    Me._dbNameLabel.Size = New System.Drawing.Size(215, 15)
    Me._dbNameLabel.TabIndex = 29
    Me._dbNameLabel.Text = "Name"
    '
    'tbBrightness
    '
    Me._dbPathLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._dbPathLabel.Location = New System.Drawing.Point(573, 38)
    Me._dbPathLabel.Name = "tbBrightness"
    Me._dbPathLabel.Size = New System.Drawing.Size(216, 27)
    Me._dbPathLabel.TabIndex = 30
    Me._dbPathLabel.Text = "Name"
    '
    'lDeviceCode
    '
    Me._dbAttributesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._dbAttributesLabel.Location = New System.Drawing.Point(573, 64)
    Me._dbAttributesLabel.Name = "lDeviceCode"
    Me._dbAttributesLabel.Size = New System.Drawing.Size(217, 73)
    Me._dbAttributesLabel.TabIndex = 31
    Me._dbAttributesLabel.Text = "Name"
    '
    'tCommandAbort
    '
    Me._counterTimer.AutoReset = false
    Me._counterTimer.Interval = 400
    Me._counterTimer.SynchronizingObject = Me
    '
    'lStatusConnected
    '
    Me._valueLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._valueLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._valueLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me._valueLabel.Location = New System.Drawing.Point(190, 85)
    Me._valueLabel.Name = "lStatusConnected"
    Me._valueLabel.Size = New System.Drawing.Size(110, 17)
    Me._valueLabel.TabIndex = 35
    Me._valueLabel.Text = "0% [OFF]"
    '
    'pnButtons
    '
    Me._controlPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._controlPanel.Controls.Add(Me._autoRadio)
    Me._controlPanel.Controls.Add(Me._stopRadio)
    Me._controlPanel.Controls.Add(Me._upRadio)
    Me._controlPanel.Controls.Add(Me._downRadio)
    Me._controlPanel.Location = New System.Drawing.Point(189, 104)
    Me._controlPanel.Name = "pnButtons"
    Me._controlPanel.Size = New System.Drawing.Size(111, 33)
    Me._controlPanel.TabIndex = 36
    '
    'rb1
    '
    Me._autoRadio.Appearance = System.Windows.Forms.Appearance.Button
    Me._autoRadio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._autoRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._autoRadio.ForeColor = System.Drawing.Color.Black
    Me._autoRadio.Location = New System.Drawing.Point(25, 0)
    Me._autoRadio.Name = "rb1"
    Me._autoRadio.Size = New System.Drawing.Size(24, 29)
    Me._autoRadio.TabIndex = 3
    Me._autoRadio.Text = "◦"
    Me._autoRadio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'rb2
    '
    Me._stopRadio.Appearance = System.Windows.Forms.Appearance.Button
    Me._stopRadio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._stopRadio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
    Me._stopRadio.Location = New System.Drawing.Point(74, 0)
    Me._stopRadio.Name = "rb2"
    Me._stopRadio.Size = New System.Drawing.Size(36, 29)
    Me._stopRadio.TabIndex = 2
    Me._stopRadio.Text = "—"
    Me._stopRadio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'rb4
    '
    Me._upRadio.Appearance = System.Windows.Forms.Appearance.Button
    Me._upRadio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._upRadio.ForeColor = System.Drawing.Color.Green
    Me._upRadio.Image = CType(resources.GetObject("rb4.Image"),System.Drawing.Image)
    Me._upRadio.Location = New System.Drawing.Point(50, 0)
    Me._upRadio.Name = "rb4"
    Me._upRadio.Size = New System.Drawing.Size(24, 29)
    Me._upRadio.TabIndex = 1
    Me._upRadio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'rb3
    '
    Me._downRadio.Appearance = System.Windows.Forms.Appearance.Button
    Me._downRadio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._downRadio.ForeColor = System.Drawing.Color.Red
    Me._downRadio.Image = CType(resources.GetObject("rb3.Image"),System.Drawing.Image)
    Me._downRadio.Location = New System.Drawing.Point(0, 0)
    Me._downRadio.Name = "rb3"
    Me._downRadio.Size = New System.Drawing.Size(24, 29)
    Me._downRadio.TabIndex = 0
    Me._downRadio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'tbLearnMode
    '
    Me._stateLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._stateLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._stateLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me._stateLabel.Location = New System.Drawing.Point(304, 85)
    Me._stateLabel.Name = "tbLearnMode"
    Me._stateLabel.Size = New System.Drawing.Size(44, 17)
    Me._stateLabel.TabIndex = 37
    Me._stateLabel.Text = "Learn"
    '
    'cbHideDevice
    '
    Me._emergencyOffCheck.Appearance = System.Windows.Forms.Appearance.Button
    Me._emergencyOffCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._emergencyOffCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._emergencyOffCheck.ForeColor = System.Drawing.Color.Red
    Me._emergencyOffCheck.Location = New System.Drawing.Point(303, 103)
    Me._emergencyOffCheck.Name = "cbHideDevice"
    Me._emergencyOffCheck.Size = New System.Drawing.Size(44, 29)
    Me._emergencyOffCheck.TabIndex = 38
    Me._emergencyOffCheck.Text = "Show"
    Me._emergencyOffCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'tbRoom
    '
    Me._valueCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._valueCaption.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._valueCaption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me._valueCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._valueCaption.Location = New System.Drawing.Point(422, 98)
    Me._valueCaption.Name = "tbRoom"
    Me._valueCaption.Size = New System.Drawing.Size(37, 17)
    Me._valueCaption.TabIndex = 39
    Me._valueCaption.Text = "Raum"
    '
    'ledZentrale2
    '
    Me._ledStatusLDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusLDown.LEDColor = System.Drawing.Color.Lime
    Me._ledStatusLDown.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusLDown.LEDText = "2"
    Me._ledStatusLDown.LEDValue = false
    Me._ledStatusLDown.Location = New System.Drawing.Point(386, 116)
    Me._ledStatusLDown.Name = "ledZentrale2"
    Me._ledStatusLDown.Size = New System.Drawing.Size(28, 16)
    Me._ledStatusLDown.TabIndex = 40
    Me._ledStatusLDown.Tooltip = ""
    '
    'ledZentrale1
    '
    Me._ledStatusLUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusLUp.LEDColor = System.Drawing.Color.Lime
    Me._ledStatusLUp.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusLUp.LEDText = "1"
    Me._ledStatusLUp.LEDValue = false
    Me._ledStatusLUp.Location = New System.Drawing.Point(386, 100)
    Me._ledStatusLUp.Name = "ledZentrale1"
    Me._ledStatusLUp.Size = New System.Drawing.Size(28, 16)
    Me._ledStatusLUp.TabIndex = 41
    Me._ledStatusLUp.Tooltip = ""
    '
    'ledRaum2
    '
    Me._ledStatusDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusDown.LEDColor = System.Drawing.Color.Lime
    Me._ledStatusDown.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusDown.LEDText = "2"
    Me._ledStatusDown.LEDValue = false
    Me._ledStatusDown.Location = New System.Drawing.Point(386, 84)
    Me._ledStatusDown.Name = "ledRaum2"
    Me._ledStatusDown.Size = New System.Drawing.Size(28, 16)
    Me._ledStatusDown.TabIndex = 42
    Me._ledStatusDown.Tooltip = ""
    '
    'ledRaum1
    '
    Me._ledStatusUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusUp.LEDColor = System.Drawing.Color.Lime
    Me._ledStatusUp.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusUp.LEDText = "1"
    Me._ledStatusUp.LEDValue = false
    Me._ledStatusUp.Location = New System.Drawing.Point(386, 68)
    Me._ledStatusUp.Name = "ledRaum1"
    Me._ledStatusUp.Size = New System.Drawing.Size(28, 16)
    Me._ledStatusUp.TabIndex = 43
    Me._ledStatusUp.Tooltip = ""
    '
    'tbNameSender
    '
    Me._ledStatusHalt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusHalt.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
    Me._ledStatusHalt.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me._ledStatusHalt.LEDText = "NameSender"
    Me._ledStatusHalt.LEDValue = true
    Me._ledStatusHalt.Location = New System.Drawing.Point(386, 52)
    Me._ledStatusHalt.Name = "tbNameSender"
    Me._ledStatusHalt.Size = New System.Drawing.Size(28, 16)
    Me._ledStatusHalt.TabIndex = 44
    Me._ledStatusHalt.Tooltip = ""
    '
    'lLedCaption
    '
    Me._headerLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._headerLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._headerLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me._headerLabel.Location = New System.Drawing.Point(387, 34)
    Me._headerLabel.Name = "lLedCaption"
    Me._headerLabel.Size = New System.Drawing.Size(28, 17)
    Me._headerLabel.TabIndex = 45
    Me._headerLabel.Text = ""
    '
    'pbHeightIncrease
    '
    Me._heightProgress.Location = New System.Drawing.Point(422, 54)
    Me._heightProgress.Name = "pbHeightIncrease"
    Me._heightProgress.ProgressBackColor = System.Drawing.Color.Gray
    Me._heightProgress.ProgressForeColor = System.Drawing.Color.White
    Me._heightProgress.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Horizontal
    Me._heightProgress.ProgressMaxValue = CType(255,Long)
    Me._heightProgress.ProgressMinValue = CType(0,Long)
    Me._heightProgress.ProgressValue = CType(10,Long)
    Me._heightProgress.Size = New System.Drawing.Size(37, 40)
    Me._heightProgress.TabIndex = 46
    '
    'pbBrightnessIncrease
    '
    Me._lampPosProgress.Location = New System.Drawing.Point(422, 118)
    Me._lampPosProgress.Name = "pbBrightnessIncrease"
    Me._lampPosProgress.ProgressBackColor = System.Drawing.Color.Gray
    Me._lampPosProgress.ProgressForeColor = System.Drawing.Color.White
    Me._lampPosProgress.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Vertical
    Me._lampPosProgress.ProgressMaxValue = CType(255,Long)
    Me._lampPosProgress.ProgressMinValue = CType(0,Long)
    Me._lampPosProgress.ProgressValue = CType(10,Long)
    Me._lampPosProgress.Size = New System.Drawing.Size(37, 15)
    Me._lampPosProgress.TabIndex = 47
    '
    'pbUp
    '
    Me._upSignal.BackColor = System.Drawing.Color.Gray
    Me._upSignal.Image = CType(resources.GetObject("pbUp.Image"),System.Drawing.Image)
    Me._upSignal.Location = New System.Drawing.Point(439, 75)
    Me._upSignal.Name = "pbUp"
    Me._upSignal.Size = New System.Drawing.Size(15, 17)
    Me._upSignal.TabIndex = 52
    Me._upSignal.TabStop = false
    Me._upSignal.Visible = false
    '
    'pbDown
    '
    Me._downSignal.BackColor = System.Drawing.Color.Gray
    Me._downSignal.Image = CType(resources.GetObject("pbDown.Image"),System.Drawing.Image)
    Me._downSignal.Location = New System.Drawing.Point(439, 56)
    Me._downSignal.Name = "pbDown"
    Me._downSignal.Size = New System.Drawing.Size(15, 16)
    Me._downSignal.TabIndex = 53
    Me._downSignal.TabStop = false
    Me._downSignal.Visible = false
    '
    'pbDim
    '
    Me._statusPicture.BackColor = System.Drawing.Color.Gray
    Me._statusPicture.Location = New System.Drawing.Point(436, 56)
    Me._statusPicture.Name = "pbDim"
    Me._statusPicture.Size = New System.Drawing.Size(20, 35)
    Me._statusPicture.TabIndex = 54
    Me._statusPicture.TabStop = false
    '
    'cmHauptMenu
    '
    Me._heightMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me._heightCloseItem, Me._height10Item, Me._height20Item, Me._height30Item, Me._height40Item, Me._height50Item, Me._height60Item, Me._height70Item, Me._height80Item, Me._height90Item, Me._heightOpenItem})
    '
    'MenuListModules
    '
    Me._heightCloseItem.Index = 0
    Me._heightCloseItem.Text = "List modules"
    '
    'MenuSearchModules
    '
    Me._height10Item.Index = 1
    Me._height10Item.Text = "Search modules"
    '
    'MenuInstallModules
    '
    Me._height20Item.Index = 2
    Me._height20Item.Text = "Install modules"
    '
    'MenuDeviceModule
    '
    Me._height30Item.Index = 3
    Me._height30Item.Text = "Device module"
    '
    'MenuModuleSetup
    '
    Me._height40Item.Index = 4
    Me._height40Item.Text = "Module setup"
    '
    'MenuDeviceSetup
    '
    Me._height50Item.Index = 5
    Me._height50Item.Text = "Device setup"
    '
    'MenuTimerSetup
    '
    Me._height60Item.Index = 6
    Me._height60Item.Text = "Timer setup"
    '
    'MenuLogView
    '
    Me._height70Item.Index = 7
    Me._height70Item.Text = "Log view"
    '
    'MenuAbortSearch
    '
    Me._height80Item.Index = 8
    Me._height80Item.Text = "Abort search"
    '
    'MenuHelp
    '
    Me._height90Item.Index = 9
    Me._height90Item.Text = "Help"
    '
    'MenuConfiguration
    '
    Me._heightOpenItem.Index = 10
    Me._heightOpenItem.Text = "Configuration"
    '
    'cmScanModusOptionsMenu
    '
    Me._lampPosMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me._lampPosCloseItem, Me._lampPos10Item, Me._lampPos20Item, Me._lampPos30Item, Me._lampPos40Item, Me._lampPos50Item, Me._lampPos60Item, Me._lampPos70Item, Me._lampPos80Item, Me._lampPos90Item, Me._lampPosOpenItem})
    '
    'MenuFirstToLast
    '
    Me._lampPosCloseItem.Index = 0
    Me._lampPosCloseItem.Text = "first to last"
    '
    'MenuAsList
    '
    Me._lampPos10Item.Index = 1
    Me._lampPos10Item.Text = "as list"
    '
    'MenuSameOrder
    '
    Me._lampPos20Item.Index = 2
    Me._lampPos20Item.Text = "same order"
    '
    'MenuSelectFirstLast
    '
    Me._lampPos30Item.Index = 3
    Me._lampPos30Item.Text = "select first last"
    '
    'MenuByTime
    '
    Me._lampPos40Item.Index = 4
    Me._lampPos40Item.Text = "by time"
    '
    'MenuByDate
    '
    Me._lampPos50Item.Index = 5
    Me._lampPos50Item.Text = "by date"
    '
    'MenuByNameType
    '
    Me._lampPos60Item.Index = 6
    Me._lampPos60Item.Text = "by name type"
    '
    'MenuByName
    '
    Me._lampPos70Item.Index = 7
    Me._lampPos70Item.Text = "by name"
    '
    'MenuByNameReverse
    '
    Me._lampPos80Item.Index = 8
    Me._lampPos80Item.Text = "by name reverse"
    '
    'MenuByError
    '
    Me._lampPos90Item.Index = 9
    Me._lampPos90Item.Text = "by error"
    '
    'MenuByStatus
    '
    Me._lampPosOpenItem.Index = 10
    Me._lampPosOpenItem.Text = "by status"
    '
    'tCommandGap
    '
    Me._controlTimer.AutoReset = false
    Me._controlTimer.Interval = 200
    Me._controlTimer.SynchronizingObject = Me
    '
    'tSearch
    '
    Me._displayTimer.AutoReset = false
    Me._displayTimer.Interval = 1000
    Me._displayTimer.SynchronizingObject = Me
    '
    'FileSystemWatcher1
    '
    Me._fileWatcher.EnableRaisingEvents = true
    Me._fileWatcher.SynchronizingObject = Me
    '
    'lStatusId
    '
    Me._ads2Caption.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._ads2Caption.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ads2Caption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me._ads2Caption.Location = New System.Drawing.Point(194, 34)
    Me._ads2Caption.Name = "lStatusId"
    Me._ads2Caption.Size = New System.Drawing.Size(42, 17)
    Me._ads2Caption.TabIndex = 58
    Me._ads2Caption.Text = "Id:"
    '
    'lTempIcon
    '
    Me._ads2Label.BackColor = System.Drawing.Color.White
    Me._ads2Label.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ads2Label.Location = New System.Drawing.Point(194, 51)
    Me._ads2Label.Name = "lTempIcon"
    Me._ads2Label.Size = New System.Drawing.Size(42, 17)
    Me._ads2Label.TabIndex = 57
    Me._ads2Label.Text = "20°C"
    Me._ads2Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lTempValue
    '
    Me._ads1Label.BackColor = System.Drawing.Color.White
    Me._ads1Label.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ads1Label.Location = New System.Drawing.Point(133, 51)
    Me._ads1Label.Name = "lTempValue"
    Me._ads1Label.Size = New System.Drawing.Size(60, 17)
    Me._ads1Label.TabIndex = 56
    Me._ads1Label.Text = "Temperatur"
    Me._ads1Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lStatusId12
    '
    Me._ads1Caption.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me._ads1Caption.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ads1Caption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me._ads1Caption.Location = New System.Drawing.Point(133, 34)
    Me._ads1Caption.Name = "lStatusId12"
    Me._ads1Caption.Size = New System.Drawing.Size(60, 17)
    Me._ads1Caption.TabIndex = 55
    Me._ads1Caption.Text = "LED"
    '
    'ModulBackground1
    '
    Me._backgroundModule.Dock = System.Windows.Forms.DockStyle.Fill
    Me._backgroundModule.Location = New System.Drawing.Point(0, 0)
    Me._backgroundModule.Name = "ModulBackground1"
    Me._backgroundModule.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Normal
    Me._backgroundModule.Size = New System.Drawing.Size(800, 150)
    Me._backgroundModule.TabIndex = 59
    '
    'FS20Modul_StoreA
    '
    Me.BackColor = System.Drawing.Color.White
    Me.Controls.Add(Me._ads2Caption)
    Me.Controls.Add(Me._ads2Label)
    Me.Controls.Add(Me._ads1Label)
    Me.Controls.Add(Me._ads1Caption)
    Me.Controls.Add(Me._downSignal)
    Me.Controls.Add(Me._upSignal)
    Me.Controls.Add(Me._lampPosProgress)
    Me.Controls.Add(Me._headerLabel)
    Me.Controls.Add(Me._ledStatusHalt)
    Me.Controls.Add(Me._ledStatusUp)
    Me.Controls.Add(Me._ledStatusDown)
    Me.Controls.Add(Me._ledStatusLUp)
    Me.Controls.Add(Me._ledStatusLDown)
    Me.Controls.Add(Me._valueCaption)
    Me.Controls.Add(Me._emergencyOffCheck)
    Me.Controls.Add(Me._stateLabel)
    Me.Controls.Add(Me._controlPanel)
    Me.Controls.Add(Me._valueLabel)
    Me.Controls.Add(Me._dbAttributesLabel)
    Me.Controls.Add(Me._dbPathLabel)
    Me.Controls.Add(Me._dbNameLabel)
    Me.Controls.Add(Me._ctrlLed)
    Me.Controls.Add(Me._ledDataWrite)
    Me.Controls.Add(Me._ledDataRead)
    Me.Controls.Add(Me._ledOut)
    Me.Controls.Add(Me._label22)
    Me.Controls.Add(Me._titleLabel)
    Me.Controls.Add(Me._statusPicture)
    Me.Controls.Add(Me._heightProgress)
    Me.Controls.Add(Me._backgroundModule)
    Me.Name = "FS20Modul_StoreA"
    Me.Size = New System.Drawing.Size(800, 150)
    CType(Me._counterTimer,System.ComponentModel.ISupportInitialize).EndInit
    Me._controlPanel.ResumeLayout(false)
    CType(Me._controlTimer,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me._displayTimer,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me._fileWatcher,System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

End Sub

End Class
