Partial Class RenleVexTS_DimmerA
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RenleVexTS_DimmerA))
        Me.Title = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageListValue = New System.Windows.Forms.ImageList(Me.components)
        Me.ValuePic = New System.Windows.Forms.PictureBox()
        Me.Lable22 = New System.Windows.Forms.Label()
        Me.LedOut = New InterfacesAndClasses.LED()
        Me.LedDataRead = New InterfacesAndClasses.LED()
        Me.LedDataWrite = New InterfacesAndClasses.LED()
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.DBName = New System.Windows.Forms.Label()
        Me.DBPath = New System.Windows.Forms.Label()
        Me.DBAttributes = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AutoOffTime = New System.Windows.Forms.Label()
        Me.FileSystemWatchTimer = New System.Timers.Timer()
        Me.AutoOffTimer = New System.Timers.Timer()
        Me.CMOnOff = New System.Windows.Forms.ContextMenu()
        Me.MCOnOff_Off = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_10 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_20 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_30 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_40 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_50 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_60 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_70 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_80 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_90 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_On = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_VeryFast = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_Fast = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_Med = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_Slow = New System.Windows.Forms.MenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MainSDom = New System.Windows.Forms.DomainUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.EmgOff = New System.Windows.Forms.CheckBox()
        Me.ProgressValue = New InterfacesAndClasses.Progress()
        Me.BusUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DimPerSecTimer = New System.Timers.Timer()
        Me.LedDimPerSec = New InterfacesAndClasses.LED()
        Me.FileSystemWatcher = New System.IO.FileSystemWatcher()
        Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground()
        Me.Ads1 = New System.Windows.Forms.Label()
        Me.TxSendValue = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtDimPerSecUp = New System.Windows.Forms.Label()
        Me.TxValIn = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxRegister = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LedRegErr = New InterfacesAndClasses.LED()
        Me.LedIn = New InterfacesAndClasses.LED()
        Me.RegisterResetTimer = New System.Timers.Timer()
        CType(Me.ValuePic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatchTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoOffTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DimPerSecTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegisterResetTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Silver
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(100, 11)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(399, 15)
        Me.Title.TabIndex = 16
        Me.Title.Text = "Benennung Dimmer00"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Location = New System.Drawing.Point(140, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Out Value"
        '
        'ImageListValue
        '
        Me.ImageListValue.ImageStream = CType(resources.GetObject("ImageListValue.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListValue.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListValue.Images.SetKeyName(0, "")
        Me.ImageListValue.Images.SetKeyName(1, "")
        '
        'ValuePic
        '
        Me.ValuePic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ValuePic.Location = New System.Drawing.Point(333, 53)
        Me.ValuePic.Name = "ValuePic"
        Me.ValuePic.Size = New System.Drawing.Size(37, 34)
        Me.ValuePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ValuePic.TabIndex = 23
        Me.ValuePic.TabStop = False
        '
        'Lable22
        '
        Me.Lable22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Lable22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lable22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lable22.Location = New System.Drawing.Point(333, 34)
        Me.Lable22.Name = "Lable22"
        Me.Lable22.Size = New System.Drawing.Size(54, 17)
        Me.Lable22.TabIndex = 24
        Me.Lable22.Text = "Value"
        '
        'LedOut
        '
        Me.LedOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedOut.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut.LEDText = "I"
        Me.LedOut.LEDValue = False
        Me.LedOut.Location = New System.Drawing.Point(110, 81)
        Me.LedOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOut.Name = "LedOut"
        Me.LedOut.Size = New System.Drawing.Size(16, 16)
        Me.LedOut.TabIndex = 25
        Me.LedOut.Tooltip = ""
        '
        'LedDataRead
        '
        Me.LedDataRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataRead.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataRead.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataRead.LEDText = "I"
        Me.LedDataRead.LEDValue = False
        Me.LedDataRead.Location = New System.Drawing.Point(473, 79)
        Me.LedDataRead.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataRead.Name = "LedDataRead"
        Me.LedDataRead.Size = New System.Drawing.Size(16, 16)
        Me.LedDataRead.TabIndex = 26
        Me.LedDataRead.Tooltip = ""
        '
        'LedDataWrite
        '
        Me.LedDataWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataWrite.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataWrite.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataWrite.LEDText = "I"
        Me.LedDataWrite.LEDValue = False
        Me.LedDataWrite.Location = New System.Drawing.Point(473, 58)
        Me.LedDataWrite.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataWrite.Name = "LedDataWrite"
        Me.LedDataWrite.Size = New System.Drawing.Size(16, 16)
        Me.LedDataWrite.TabIndex = 27
        Me.LedDataWrite.Tooltip = ""
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = "Err"
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(462, 115)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = "LedErr"
        Me.LedErr.Size = New System.Drawing.Size(27, 16)
        Me.LedErr.TabIndex = 28
        Me.LedErr.Tooltip = ""
        '
        'DBName
        '
        Me.DBName.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBName.Location = New System.Drawing.Point(573, 18)
        Me.DBName.Name = "DBName"
        Me.DBName.Size = New System.Drawing.Size(215, 15)
        Me.DBName.TabIndex = 29
        Me.DBName.Text = "Dateiname"
        '
        'DBPath
        '
        Me.DBPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBPath.Location = New System.Drawing.Point(573, 37)
        Me.DBPath.Name = "DBPath"
        Me.DBPath.Size = New System.Drawing.Size(216, 27)
        Me.DBPath.TabIndex = 30
        Me.DBPath.Text = "Path"
        '
        'DBAttributes
        '
        Me.DBAttributes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBAttributes.Location = New System.Drawing.Point(573, 67)
        Me.DBAttributes.Name = "DBAttributes"
        Me.DBAttributes.Size = New System.Drawing.Size(217, 73)
        Me.DBAttributes.TabIndex = 31
        Me.DBAttributes.Text = "DBAttributes"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Location = New System.Drawing.Point(379, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Timer Off"
        '
        'AutoOffTime
        '
        Me.AutoOffTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.AutoOffTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AutoOffTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AutoOffTime.Location = New System.Drawing.Point(379, 114)
        Me.AutoOffTime.Name = "AutoOffTime"
        Me.AutoOffTime.Size = New System.Drawing.Size(70, 17)
        Me.AutoOffTime.TabIndex = 34
        Me.AutoOffTime.Text = "Fast"
        '
        'FileSystemWatchTimer
        '
        Me.FileSystemWatchTimer.AutoReset = False
        Me.FileSystemWatchTimer.Interval = 200.0R
        Me.FileSystemWatchTimer.SynchronizingObject = Me
        '
        'AutoOffTimer
        '
        Me.AutoOffTimer.Interval = 10000.0R
        Me.AutoOffTimer.SynchronizingObject = Me
        '
        'CMOnOff
        '
        Me.CMOnOff.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCOnOff_Off, Me.MCOnOff_10, Me.MCOnOff_20, Me.MCOnOff_30, Me.MCOnOff_40, Me.MCOnOff_50, Me.MCOnOff_60, Me.MCOnOff_70, Me.MCOnOff_80, Me.MCOnOff_90, Me.MCOnOff_On, Me.MenuItem4, Me.MCOnOff_VeryFast, Me.MCOnOff_Fast, Me.MCOnOff_Med, Me.MCOnOff_Slow})
        '
        'MCOnOff_Off
        '
        Me.MCOnOff_Off.Index = 0
        Me.MCOnOff_Off.Text = "Aus"
        '
        'MCOnOff_10
        '
        Me.MCOnOff_10.Index = 1
        Me.MCOnOff_10.Text = "10%"
        '
        'MCOnOff_20
        '
        Me.MCOnOff_20.Index = 2
        Me.MCOnOff_20.Text = "20%"
        '
        'MCOnOff_30
        '
        Me.MCOnOff_30.Index = 3
        Me.MCOnOff_30.Text = "30%"
        '
        'MCOnOff_40
        '
        Me.MCOnOff_40.Index = 4
        Me.MCOnOff_40.Text = "40%"
        '
        'MCOnOff_50
        '
        Me.MCOnOff_50.Index = 5
        Me.MCOnOff_50.Text = "50%"
        '
        'MCOnOff_60
        '
        Me.MCOnOff_60.Index = 6
        Me.MCOnOff_60.Text = "60%"
        '
        'MCOnOff_70
        '
        Me.MCOnOff_70.Index = 7
        Me.MCOnOff_70.Text = "70%"
        '
        'MCOnOff_80
        '
        Me.MCOnOff_80.Index = 8
        Me.MCOnOff_80.Text = "80%"
        '
        'MCOnOff_90
        '
        Me.MCOnOff_90.Index = 9
        Me.MCOnOff_90.Text = "90%"
        '
        'MCOnOff_On
        '
        Me.MCOnOff_On.Index = 10
        Me.MCOnOff_On.Text = "An"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 11
        Me.MenuItem4.Text = "-"
        '
        'MCOnOff_VeryFast
        '
        Me.MCOnOff_VeryFast.Index = 12
        Me.MCOnOff_VeryFast.RadioCheck = True
        Me.MCOnOff_VeryFast.Text = "Verzögerung sehr schnell"
        '
        'MCOnOff_Fast
        '
        Me.MCOnOff_Fast.Checked = True
        Me.MCOnOff_Fast.Index = 13
        Me.MCOnOff_Fast.RadioCheck = True
        Me.MCOnOff_Fast.Text = "Verzögerung schnell"
        '
        'MCOnOff_Med
        '
        Me.MCOnOff_Med.Index = 14
        Me.MCOnOff_Med.RadioCheck = True
        Me.MCOnOff_Med.Text = "Verzögerung mittel"
        '
        'MCOnOff_Slow
        '
        Me.MCOnOff_Slow.Index = 15
        Me.MCOnOff_Slow.RadioCheck = True
        Me.MCOnOff_Slow.Text = "Verzögerung langsam"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Location = New System.Drawing.Point(189, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 17)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Main Group"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.MainSDom)
        Me.Panel1.Location = New System.Drawing.Point(189, 105)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(88, 33)
        Me.Panel1.TabIndex = 36
        '
        'MainSDom
        '
        Me.MainSDom.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainSDom.InterceptArrowKeys = False
        Me.MainSDom.Items.Add("1")
        Me.MainSDom.Items.Add("2")
        Me.MainSDom.Items.Add("3")
        Me.MainSDom.Items.Add("4")
        Me.MainSDom.Items.Add("5")
        Me.MainSDom.Items.Add("6")
        Me.MainSDom.Items.Add("7")
        Me.MainSDom.Items.Add("8")
        Me.MainSDom.Items.Add("9")
        Me.MainSDom.Items.Add("10")
        Me.MainSDom.Items.Add("11")
        Me.MainSDom.Items.Add("12")
        Me.MainSDom.Items.Add("13")
        Me.MainSDom.Items.Add("14")
        Me.MainSDom.Items.Add("15")
        Me.MainSDom.Items.Add("16")
        Me.MainSDom.Items.Add("17")
        Me.MainSDom.Items.Add("18")
        Me.MainSDom.Items.Add("19")
        Me.MainSDom.Items.Add("20")
        Me.MainSDom.Items.Add("21")
        Me.MainSDom.Items.Add("22")
        Me.MainSDom.Items.Add("23")
        Me.MainSDom.Items.Add("24")
        Me.MainSDom.Items.Add("25")
        Me.MainSDom.Items.Add("26")
        Me.MainSDom.Items.Add("27")
        Me.MainSDom.Items.Add("28")
        Me.MainSDom.Items.Add("29")
        Me.MainSDom.Items.Add("30")
        Me.MainSDom.Items.Add("31")
        Me.MainSDom.Items.Add("32")
        Me.MainSDom.Items.Add("33")
        Me.MainSDom.Items.Add("34")
        Me.MainSDom.Items.Add("35")
        Me.MainSDom.Items.Add("36")
        Me.MainSDom.Items.Add("37")
        Me.MainSDom.Items.Add("38")
        Me.MainSDom.Items.Add("39")
        Me.MainSDom.Items.Add("40")
        Me.MainSDom.Items.Add("41")
        Me.MainSDom.Items.Add("42")
        Me.MainSDom.Items.Add("43")
        Me.MainSDom.Items.Add("44")
        Me.MainSDom.Items.Add("45")
        Me.MainSDom.Items.Add("46")
        Me.MainSDom.Items.Add("47")
        Me.MainSDom.Items.Add("48")
        Me.MainSDom.Items.Add("49")
        Me.MainSDom.Items.Add("50")
        Me.MainSDom.Items.Add("51")
        Me.MainSDom.Items.Add("52")
        Me.MainSDom.Items.Add("53")
        Me.MainSDom.Items.Add("54")
        Me.MainSDom.Items.Add("55")
        Me.MainSDom.Items.Add("56")
        Me.MainSDom.Items.Add("57")
        Me.MainSDom.Items.Add("58")
        Me.MainSDom.Items.Add("59")
        Me.MainSDom.Items.Add("60")
        Me.MainSDom.Items.Add("61")
        Me.MainSDom.Items.Add("62")
        Me.MainSDom.Items.Add("63")
        Me.MainSDom.Items.Add("64")
        Me.MainSDom.Items.Add("65")
        Me.MainSDom.Items.Add("66")
        Me.MainSDom.Items.Add("67")
        Me.MainSDom.Items.Add("68")
        Me.MainSDom.Items.Add("69")
        Me.MainSDom.Items.Add("70")
        Me.MainSDom.Items.Add("71")
        Me.MainSDom.Items.Add("72")
        Me.MainSDom.Items.Add("73")
        Me.MainSDom.Items.Add("74")
        Me.MainSDom.Items.Add("75")
        Me.MainSDom.Items.Add("76")
        Me.MainSDom.Items.Add("77")
        Me.MainSDom.Items.Add("78")
        Me.MainSDom.Items.Add("79")
        Me.MainSDom.Items.Add("80")
        Me.MainSDom.Items.Add("81")
        Me.MainSDom.Items.Add("82")
        Me.MainSDom.Items.Add("83")
        Me.MainSDom.Items.Add("84")
        Me.MainSDom.Items.Add("85")
        Me.MainSDom.Items.Add("86")
        Me.MainSDom.Items.Add("87")
        Me.MainSDom.Items.Add("88")
        Me.MainSDom.Items.Add("89")
        Me.MainSDom.Items.Add("90")
        Me.MainSDom.Items.Add("91")
        Me.MainSDom.Items.Add("92")
        Me.MainSDom.Items.Add("93")
        Me.MainSDom.Items.Add("94")
        Me.MainSDom.Items.Add("95")
        Me.MainSDom.Items.Add("96")
        Me.MainSDom.Items.Add("97")
        Me.MainSDom.Items.Add("98")
        Me.MainSDom.Items.Add("99")
        Me.MainSDom.Items.Add("100")
        Me.MainSDom.Items.Add("101")
        Me.MainSDom.Items.Add("102")
        Me.MainSDom.Items.Add("103")
        Me.MainSDom.Items.Add("104")
        Me.MainSDom.Items.Add("105")
        Me.MainSDom.Items.Add("106")
        Me.MainSDom.Items.Add("107")
        Me.MainSDom.Items.Add("108")
        Me.MainSDom.Items.Add("109")
        Me.MainSDom.Items.Add("110")
        Me.MainSDom.Items.Add("111")
        Me.MainSDom.Items.Add("112")
        Me.MainSDom.Items.Add("113")
        Me.MainSDom.Items.Add("114")
        Me.MainSDom.Items.Add("115")
        Me.MainSDom.Items.Add("116")
        Me.MainSDom.Items.Add("117")
        Me.MainSDom.Items.Add("118")
        Me.MainSDom.Items.Add("119")
        Me.MainSDom.Items.Add("120")
        Me.MainSDom.Items.Add("121")
        Me.MainSDom.Items.Add("122")
        Me.MainSDom.Items.Add("123")
        Me.MainSDom.Items.Add("124")
        Me.MainSDom.Items.Add("125")
        Me.MainSDom.Items.Add("126")
        Me.MainSDom.Items.Add("127")
        Me.MainSDom.Items.Add("128")
        Me.MainSDom.Items.Add("129")
        Me.MainSDom.Items.Add("130")
        Me.MainSDom.Items.Add("131")
        Me.MainSDom.Items.Add("132")
        Me.MainSDom.Items.Add("133")
        Me.MainSDom.Items.Add("134")
        Me.MainSDom.Items.Add("135")
        Me.MainSDom.Items.Add("136")
        Me.MainSDom.Items.Add("137")
        Me.MainSDom.Items.Add("138")
        Me.MainSDom.Items.Add("139")
        Me.MainSDom.Items.Add("140")
        Me.MainSDom.Items.Add("141")
        Me.MainSDom.Items.Add("142")
        Me.MainSDom.Items.Add("143")
        Me.MainSDom.Items.Add("144")
        Me.MainSDom.Items.Add("145")
        Me.MainSDom.Items.Add("146")
        Me.MainSDom.Items.Add("147")
        Me.MainSDom.Items.Add("148")
        Me.MainSDom.Items.Add("149")
        Me.MainSDom.Items.Add("150")
        Me.MainSDom.Items.Add("151")
        Me.MainSDom.Items.Add("152")
        Me.MainSDom.Items.Add("153")
        Me.MainSDom.Items.Add("154")
        Me.MainSDom.Items.Add("155")
        Me.MainSDom.Items.Add("156")
        Me.MainSDom.Items.Add("157")
        Me.MainSDom.Items.Add("158")
        Me.MainSDom.Items.Add("159")
        Me.MainSDom.Items.Add("160")
        Me.MainSDom.Items.Add("161")
        Me.MainSDom.Items.Add("162")
        Me.MainSDom.Items.Add("163")
        Me.MainSDom.Items.Add("164")
        Me.MainSDom.Items.Add("165")
        Me.MainSDom.Items.Add("166")
        Me.MainSDom.Items.Add("167")
        Me.MainSDom.Items.Add("168")
        Me.MainSDom.Items.Add("169")
        Me.MainSDom.Items.Add("170")
        Me.MainSDom.Items.Add("171")
        Me.MainSDom.Items.Add("172")
        Me.MainSDom.Items.Add("173")
        Me.MainSDom.Items.Add("174")
        Me.MainSDom.Items.Add("175")
        Me.MainSDom.Items.Add("176")
        Me.MainSDom.Items.Add("177")
        Me.MainSDom.Items.Add("178")
        Me.MainSDom.Items.Add("179")
        Me.MainSDom.Items.Add("180")
        Me.MainSDom.Items.Add("181")
        Me.MainSDom.Items.Add("182")
        Me.MainSDom.Items.Add("183")
        Me.MainSDom.Items.Add("184")
        Me.MainSDom.Items.Add("185")
        Me.MainSDom.Items.Add("186")
        Me.MainSDom.Items.Add("187")
        Me.MainSDom.Items.Add("188")
        Me.MainSDom.Items.Add("189")
        Me.MainSDom.Items.Add("190")
        Me.MainSDom.Items.Add("191")
        Me.MainSDom.Items.Add("192")
        Me.MainSDom.Items.Add("193")
        Me.MainSDom.Items.Add("194")
        Me.MainSDom.Items.Add("195")
        Me.MainSDom.Items.Add("196")
        Me.MainSDom.Items.Add("197")
        Me.MainSDom.Items.Add("198")
        Me.MainSDom.Items.Add("199")
        Me.MainSDom.Items.Add("200")
        Me.MainSDom.Items.Add("201")
        Me.MainSDom.Items.Add("202")
        Me.MainSDom.Items.Add("203")
        Me.MainSDom.Items.Add("204")
        Me.MainSDom.Items.Add("205")
        Me.MainSDom.Items.Add("206")
        Me.MainSDom.Items.Add("207")
        Me.MainSDom.Items.Add("208")
        Me.MainSDom.Items.Add("209")
        Me.MainSDom.Items.Add("210")
        Me.MainSDom.Items.Add("211")
        Me.MainSDom.Items.Add("212")
        Me.MainSDom.Items.Add("213")
        Me.MainSDom.Items.Add("214")
        Me.MainSDom.Items.Add("215")
        Me.MainSDom.Items.Add("216")
        Me.MainSDom.Items.Add("217")
        Me.MainSDom.Items.Add("218")
        Me.MainSDom.Items.Add("219")
        Me.MainSDom.Items.Add("220")
        Me.MainSDom.Items.Add("221")
        Me.MainSDom.Items.Add("222")
        Me.MainSDom.Items.Add("223")
        Me.MainSDom.Items.Add("224")
        Me.MainSDom.Items.Add("225")
        Me.MainSDom.Items.Add("226")
        Me.MainSDom.Items.Add("227")
        Me.MainSDom.Items.Add("228")
        Me.MainSDom.Items.Add("229")
        Me.MainSDom.Items.Add("230")
        Me.MainSDom.Items.Add("231")
        Me.MainSDom.Items.Add("232")
        Me.MainSDom.Items.Add("233")
        Me.MainSDom.Items.Add("234")
        Me.MainSDom.Items.Add("235")
        Me.MainSDom.Items.Add("236")
        Me.MainSDom.Items.Add("237")
        Me.MainSDom.Items.Add("238")
        Me.MainSDom.Items.Add("239")
        Me.MainSDom.Items.Add("240")
        Me.MainSDom.Items.Add("241")
        Me.MainSDom.Items.Add("242")
        Me.MainSDom.Items.Add("243")
        Me.MainSDom.Items.Add("244")
        Me.MainSDom.Items.Add("245")
        Me.MainSDom.Items.Add("246")
        Me.MainSDom.Items.Add("247")
        Me.MainSDom.Items.Add("248")
        Me.MainSDom.Items.Add("249")
        Me.MainSDom.Items.Add("250")
        Me.MainSDom.Items.Add("251")
        Me.MainSDom.Items.Add("252")
        Me.MainSDom.Items.Add("253")
        Me.MainSDom.Items.Add("254")
        Me.MainSDom.Items.Add("255")
        Me.MainSDom.Items.Add("256")
        Me.MainSDom.Items.Add("257")
        Me.MainSDom.Location = New System.Drawing.Point(2, -1)
        Me.MainSDom.Name = "MainSDom"
        Me.MainSDom.Size = New System.Drawing.Size(87, 32)
        Me.MainSDom.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Location = New System.Drawing.Point(278, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Emg"
        '
        'EmgOff
        '
        Me.EmgOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.EmgOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.EmgOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmgOff.ForeColor = System.Drawing.Color.Red
        Me.EmgOff.Location = New System.Drawing.Point(278, 105)
        Me.EmgOff.Name = "EmgOff"
        Me.EmgOff.Size = New System.Drawing.Size(44, 29)
        Me.EmgOff.TabIndex = 38
        Me.EmgOff.Text = "Emg"
        Me.EmgOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.EmgOff.UseVisualStyleBackColor = False
        '
        'ProgressValue
        '
        Me.ProgressValue.Location = New System.Drawing.Point(372, 53)
        Me.ProgressValue.Name = "ProgressValue"
        Me.ProgressValue.ProgressBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ProgressValue.ProgressForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressValue.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Vertical
        Me.ProgressValue.ProgressMaxValue = 255
        Me.ProgressValue.ProgressMinValue = 0
        Me.ProgressValue.ProgressValue = 0
        Me.ProgressValue.Size = New System.Drawing.Size(15, 35)
        Me.ProgressValue.TabIndex = 40
        '
        'BusUpdateTimer
        '
        Me.BusUpdateTimer.Interval = 200000
        '
        'DimPerSecTimer
        '
        Me.DimPerSecTimer.Interval = 200.0R
        Me.DimPerSecTimer.SynchronizingObject = Me
        '
        'LedDimPerSec
        '
        Me.LedDimPerSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDimPerSec.LEDColor = System.Drawing.Color.Aqua
        Me.LedDimPerSec.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDimPerSec.LEDText = "/s"
        Me.LedDimPerSec.LEDValue = False
        Me.LedDimPerSec.Location = New System.Drawing.Point(391, 72)
        Me.LedDimPerSec.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDimPerSec.Name = "LedDimPerSec"
        Me.LedDimPerSec.Size = New System.Drawing.Size(39, 16)
        Me.LedDimPerSec.TabIndex = 42
        Me.LedDimPerSec.Tooltip = ""
        '
        'FileSystemWatcher
        '
        Me.FileSystemWatcher.EnableRaisingEvents = True
        Me.FileSystemWatcher.SynchronizingObject = Me
        '
        'ModulBackground1
        '
        Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground1.HouseBase = True
        Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground1.Name = "ModulBackground1"
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Groesse_801_x_150
        Me.ModulBackground1.Size = New System.Drawing.Size(800, 150)
        Me.ModulBackground1.TabIndex = 43
        '
        'Ads1
        '
        Me.Ads1.BackColor = System.Drawing.Color.White
        Me.Ads1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Ads1.Location = New System.Drawing.Point(140, 50)
        Me.Ads1.Name = "Ads1"
        Me.Ads1.Size = New System.Drawing.Size(54, 17)
        Me.Ads1.TabIndex = 58
        Me.Ads1.Text = "Cur Value"
        Me.Ads1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxSendValue
        '
        Me.TxSendValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxSendValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxSendValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxSendValue.Location = New System.Drawing.Point(333, 113)
        Me.TxSendValue.Name = "TxSendValue"
        Me.TxSendValue.Size = New System.Drawing.Size(43, 17)
        Me.TxSendValue.TabIndex = 61
        Me.TxSendValue.Text = "?"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Location = New System.Drawing.Point(333, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 17)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "VIn"
        '
        'BtDimPerSecUp
        '
        Me.BtDimPerSecUp.AutoSize = True
        Me.BtDimPerSecUp.BackColor = System.Drawing.Color.Gainsboro
        Me.BtDimPerSecUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtDimPerSecUp.ForeColor = System.Drawing.Color.Gray
        Me.BtDimPerSecUp.Location = New System.Drawing.Point(432, 79)
        Me.BtDimPerSecUp.Name = "BtDimPerSecUp"
        Me.BtDimPerSecUp.Size = New System.Drawing.Size(20, 9)
        Me.BtDimPerSecUp.TabIndex = 62
        Me.BtDimPerSecUp.Text = "Up"
        '
        'TxValIn
        '
        Me.TxValIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxValIn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxValIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxValIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxValIn.Location = New System.Drawing.Point(457, 34)
        Me.TxValIn.Name = "TxValIn"
        Me.TxValIn.Size = New System.Drawing.Size(32, 15)
        Me.TxValIn.TabIndex = 67
        Me.TxValIn.Text = "0"
        Me.TxValIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(434, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 15)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Rg"
        '
        'TxRegister
        '
        Me.TxRegister.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxRegister.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxRegister.Location = New System.Drawing.Point(200, 50)
        Me.TxRegister.Name = "TxRegister"
        Me.TxRegister.Size = New System.Drawing.Size(122, 33)
        Me.TxRegister.TabIndex = 65
        Me.TxRegister.Text = "A0544543 7E543 4542221"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Location = New System.Drawing.Point(200, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 17)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "Register Message"
        '
        'LedRegErr
        '
        Me.LedRegErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRegErr.LEDColor = System.Drawing.Color.Red
        Me.LedRegErr.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRegErr.LEDText = ""
        Me.LedRegErr.LEDValue = False
        Me.LedRegErr.Location = New System.Drawing.Point(140, 67)
        Me.LedRegErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedRegErr.Name = "LedRegErr"
        Me.LedRegErr.Size = New System.Drawing.Size(54, 16)
        Me.LedRegErr.TabIndex = 63
        Me.LedRegErr.Tooltip = ""
        '
        'LedIn
        '
        Me.LedIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedIn.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedIn.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedIn.LEDText = "I"
        Me.LedIn.LEDValue = False
        Me.LedIn.Location = New System.Drawing.Point(110, 55)
        Me.LedIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedIn.Name = "LedIn"
        Me.LedIn.Size = New System.Drawing.Size(16, 16)
        Me.LedIn.TabIndex = 68
        Me.LedIn.Tooltip = ""
        '
        'RegisterResetTimer
        '
        Me.RegisterResetTimer.Interval = 200.0R
        Me.RegisterResetTimer.SynchronizingObject = Me
        '
        'RenleVexTS_DimmerA
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LedIn)
        Me.Controls.Add(Me.TxValIn)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxRegister)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LedRegErr)
        Me.Controls.Add(Me.BtDimPerSecUp)
        Me.Controls.Add(Me.TxSendValue)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Ads1)
        Me.Controls.Add(Me.LedDimPerSec)
        Me.Controls.Add(Me.ProgressValue)
        Me.Controls.Add(Me.EmgOff)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AutoOffTime)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DBAttributes)
        Me.Controls.Add(Me.DBPath)
        Me.Controls.Add(Me.DBName)
        Me.Controls.Add(Me.LedErr)
        Me.Controls.Add(Me.LedDataWrite)
        Me.Controls.Add(Me.LedDataRead)
        Me.Controls.Add(Me.LedOut)
        Me.Controls.Add(Me.Lable22)
        Me.Controls.Add(Me.ValuePic)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.ModulBackground1)
        Me.Name = "RenleVexTS_DimmerA"
        Me.Size = New System.Drawing.Size(800, 150)
        CType(Me.ValuePic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatchTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoOffTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DimPerSecTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegisterResetTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
