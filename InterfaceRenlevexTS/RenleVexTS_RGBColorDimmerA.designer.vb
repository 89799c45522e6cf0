Partial Class RenleVexTS_RGBColorDimmerA
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RenleVexTS_RGBColorDimmerA))
        Me.Title = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxAds_R = New System.Windows.Forms.Label()
        Me.ImageListValue = New System.Windows.Forms.ImageList(Me.components)
        Me.ValuePic = New System.Windows.Forms.PictureBox()
        Me.Lable22 = New System.Windows.Forms.Label()
        Me.DBName = New System.Windows.Forms.Label()
        Me.DBPath = New System.Windows.Forms.Label()
        Me.DBAttributes = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AutoOffTime = New System.Windows.Forms.Label()
        Me.FileSystemWatchTimer = New System.Timers.Timer()
        Me.AutoOffTimer = New System.Timers.Timer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.EmgOff = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DimPerSecTimer = New System.Timers.Timer()
        Me.FileSystemWatcher = New System.IO.FileSystemWatcher()
        Me.DMXValue_R = New System.Windows.Forms.Label()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DMXValue_G = New System.Windows.Forms.Label()
        Me.TxAds_G = New System.Windows.Forms.Label()
        Me.DMXValue_B = New System.Windows.Forms.Label()
        Me.TxAds_B = New System.Windows.Forms.Label()
        Me.ColorPic = New System.Windows.Forms.PictureBox()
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
        Me.CMOnOff = New System.Windows.Forms.ContextMenu()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.TxRegister = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Bt_Sim_R = New System.Windows.Forms.Button()
        Me.Bt_Sim_G = New System.Windows.Forms.Button()
        Me.Bt_Sim_B = New System.Windows.Forms.Button()
        Me.TxSetVal_B = New System.Windows.Forms.NumericUpDown()
        Me.TxSetVal_G = New System.Windows.Forms.NumericUpDown()
        Me.TxSetVal_R = New System.Windows.Forms.NumericUpDown()
        Me.TxSetVal_H = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LedIn = New InterfacesAndClasses.LED()
        Me.LedRegErr = New InterfacesAndClasses.LED()
        Me.LEDDelayedPush = New InterfacesAndClasses.LED()
        Me.LedDimPerSec = New InterfacesAndClasses.LED()
        Me.ProgressSpeed = New InterfacesAndClasses.Progress()
        Me.ProgressValue = New InterfacesAndClasses.Progress()
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.LedDataWrite = New InterfacesAndClasses.LED()
        Me.LedDataRead = New InterfacesAndClasses.LED()
        Me.LedOut = New InterfacesAndClasses.LED()
        Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxRecValue_B = New System.Windows.Forms.Label()
        Me.TxRecValue_G = New System.Windows.Forms.Label()
        Me.TxRecValue_R = New System.Windows.Forms.Label()
        CType(Me.ValuePic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatchTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoOffTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DimPerSecTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxSetVal_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxSetVal_G, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxSetVal_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxSetVal_H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Silver
        Me.Title.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(27580), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(100, 10)
        Me.Title.Name = ResourceLookup.LocalizedStrings.GetString(27624)
        Me.Title.Size = New System.Drawing.Size(400, 15)
        Me.Title.TabIndex = 16
        Me.Title.Text = ResourceLookup.LocalizedStrings.GetString(27638)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Location = New System.Drawing.Point(164, 33)
        Me.Label1.Name = ResourceLookup.LocalizedStrings.GetString(27652)
        Me.Label1.Size = New System.Drawing.Size(36, 17)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = ResourceLookup.LocalizedStrings.GetString(27668)
        '
        'TxAds_R
        '
        Me.TxAds_R.BackColor = System.Drawing.Color.White
        Me.TxAds_R.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxAds_R.Location = New System.Drawing.Point(163, 53)
        Me.TxAds_R.Name = ResourceLookup.LocalizedStrings.GetString(27678)
        Me.TxAds_R.Size = New System.Drawing.Size(37, 20)
        Me.TxAds_R.TabIndex = 18
        Me.TxAds_R.Text = ResourceLookup.LocalizedStrings.GetString(27696)
        Me.TxAds_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageListValue
        '
        Me.ImageListValue.ImageStream = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(27706)), System.Windows.Forms.ImageListStreamer)
        Me.ImageListValue.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListValue.Images.SetKeyName(0, "")
        Me.ImageListValue.Images.SetKeyName(1, "")
        '
        'ValuePic
        '
        Me.ValuePic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ValuePic.Location = New System.Drawing.Point(401, 53)
        Me.ValuePic.Name = ResourceLookup.LocalizedStrings.GetString(27762)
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
        Me.Lable22.Location = New System.Drawing.Point(401, 33)
        Me.Lable22.Name = ResourceLookup.LocalizedStrings.GetString(27782)
        Me.Lable22.Size = New System.Drawing.Size(54, 17)
        Me.Lable22.TabIndex = 24
        Me.Lable22.Text = ResourceLookup.LocalizedStrings.GetString(27800)
        '
        'DBName
        '
        Me.DBName.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(27814), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBName.Location = New System.Drawing.Point(573, 18)
        Me.DBName.Name = ResourceLookup.LocalizedStrings.GetString(27858)
        Me.DBName.Size = New System.Drawing.Size(215, 15)
        Me.DBName.TabIndex = 29
        Me.DBName.Text = ResourceLookup.LocalizedStrings.GetString(27874)
        '
        'DBPath
        '
        Me.DBPath.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(27882), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBPath.Location = New System.Drawing.Point(573, 37)
        Me.DBPath.Name = ResourceLookup.LocalizedStrings.GetString(27926)
        Me.DBPath.Size = New System.Drawing.Size(216, 27)
        Me.DBPath.TabIndex = 30
        Me.DBPath.Text = ResourceLookup.LocalizedStrings.GetString(27942)
        '
        'DBAttributes
        '
        Me.DBAttributes.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(27950), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBAttributes.Location = New System.Drawing.Point(573, 67)
        Me.DBAttributes.Name = ResourceLookup.LocalizedStrings.GetString(27994)
        Me.DBAttributes.Size = New System.Drawing.Size(217, 73)
        Me.DBAttributes.TabIndex = 31
        Me.DBAttributes.Text = ResourceLookup.LocalizedStrings.GetString(28022)
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Location = New System.Drawing.Point(401, 145)
        Me.Label3.Name = ResourceLookup.LocalizedStrings.GetString(28030)
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = ResourceLookup.LocalizedStrings.GetString(28046)
        '
        'AutoOffTime
        '
        Me.AutoOffTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.AutoOffTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AutoOffTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AutoOffTime.Location = New System.Drawing.Point(401, 164)
        Me.AutoOffTime.Name = ResourceLookup.LocalizedStrings.GetString(28066)
        Me.AutoOffTime.Size = New System.Drawing.Size(49, 17)
        Me.AutoOffTime.TabIndex = 34
        Me.AutoOffTime.Text = ResourceLookup.LocalizedStrings.GetString(28092)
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
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Location = New System.Drawing.Point(348, 146)
        Me.Label2.Name = ResourceLookup.LocalizedStrings.GetString(28098)
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = ResourceLookup.LocalizedStrings.GetString(28114)
        '
        'EmgOff
        '
        Me.EmgOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.EmgOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.EmgOff.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(28130), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmgOff.ForeColor = System.Drawing.Color.Red
        Me.EmgOff.Location = New System.Drawing.Point(348, 164)
        Me.EmgOff.Name = ResourceLookup.LocalizedStrings.GetString(28174)
        Me.EmgOff.Size = New System.Drawing.Size(44, 29)
        Me.EmgOff.TabIndex = 38
        Me.EmgOff.Text = ResourceLookup.LocalizedStrings.GetString(28190)
        Me.EmgOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.EmgOff.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Location = New System.Drawing.Point(401, 108)
        Me.Label5.Name = ResourceLookup.LocalizedStrings.GetString(28200)
        Me.Label5.Size = New System.Drawing.Size(40, 17)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = ResourceLookup.LocalizedStrings.GetString(28216)
        '
        'DimPerSecTimer
        '
        Me.DimPerSecTimer.SynchronizingObject = Me
        '
        'FileSystemWatcher
        '
        Me.FileSystemWatcher.EnableRaisingEvents = True
        Me.FileSystemWatcher.SynchronizingObject = Me
        '
        'DMXValue_R
        '
        Me.DMXValue_R.BackColor = System.Drawing.Color.White
        Me.DMXValue_R.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DMXValue_R.Location = New System.Drawing.Point(203, 53)
        Me.DMXValue_R.Name = ResourceLookup.LocalizedStrings.GetString(28230)
        Me.DMXValue_R.Size = New System.Drawing.Size(37, 20)
        Me.DMXValue_R.TabIndex = 43
        Me.DMXValue_R.Text = ResourceLookup.LocalizedStrings.GetString(28254)
        Me.DMXValue_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 300000
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Location = New System.Drawing.Point(341, 33)
        Me.Label4.Name = ResourceLookup.LocalizedStrings.GetString(28264)
        Me.Label4.Size = New System.Drawing.Size(50, 17)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = ResourceLookup.LocalizedStrings.GetString(28280)
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(139, 53)
        Me.Label6.Name = ResourceLookup.LocalizedStrings.GetString(28290)
        Me.Label6.Size = New System.Drawing.Size(21, 20)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = ResourceLookup.LocalizedStrings.GetString(28306)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Green
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(139, 76)
        Me.Label8.Name = ResourceLookup.LocalizedStrings.GetString(28312)
        Me.Label8.Size = New System.Drawing.Size(21, 20)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = ResourceLookup.LocalizedStrings.GetString(28328)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Blue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(139, 99)
        Me.Label9.Name = ResourceLookup.LocalizedStrings.GetString(28334)
        Me.Label9.Size = New System.Drawing.Size(21, 20)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = ResourceLookup.LocalizedStrings.GetString(28350)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DMXValue_G
        '
        Me.DMXValue_G.BackColor = System.Drawing.Color.White
        Me.DMXValue_G.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DMXValue_G.Location = New System.Drawing.Point(203, 76)
        Me.DMXValue_G.Name = ResourceLookup.LocalizedStrings.GetString(28356)
        Me.DMXValue_G.Size = New System.Drawing.Size(37, 20)
        Me.DMXValue_G.TabIndex = 52
        Me.DMXValue_G.Text = ResourceLookup.LocalizedStrings.GetString(28380)
        Me.DMXValue_G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxAds_G
        '
        Me.TxAds_G.BackColor = System.Drawing.Color.White
        Me.TxAds_G.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxAds_G.Location = New System.Drawing.Point(163, 76)
        Me.TxAds_G.Name = ResourceLookup.LocalizedStrings.GetString(28390)
        Me.TxAds_G.Size = New System.Drawing.Size(37, 20)
        Me.TxAds_G.TabIndex = 51
        Me.TxAds_G.Text = ResourceLookup.LocalizedStrings.GetString(28408)
        Me.TxAds_G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DMXValue_B
        '
        Me.DMXValue_B.BackColor = System.Drawing.Color.White
        Me.DMXValue_B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DMXValue_B.Location = New System.Drawing.Point(203, 99)
        Me.DMXValue_B.Name = ResourceLookup.LocalizedStrings.GetString(28418)
        Me.DMXValue_B.Size = New System.Drawing.Size(37, 20)
        Me.DMXValue_B.TabIndex = 55
        Me.DMXValue_B.Text = ResourceLookup.LocalizedStrings.GetString(28442)
        Me.DMXValue_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxAds_B
        '
        Me.TxAds_B.BackColor = System.Drawing.Color.White
        Me.TxAds_B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxAds_B.Location = New System.Drawing.Point(163, 99)
        Me.TxAds_B.Name = ResourceLookup.LocalizedStrings.GetString(28452)
        Me.TxAds_B.Size = New System.Drawing.Size(37, 20)
        Me.TxAds_B.TabIndex = 54
        Me.TxAds_B.Text = ResourceLookup.LocalizedStrings.GetString(28470)
        Me.TxAds_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ColorPic
        '
        Me.ColorPic.BackColor = System.Drawing.Color.Fuchsia
        Me.ColorPic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ColorPic.Location = New System.Drawing.Point(401, 85)
        Me.ColorPic.Name = ResourceLookup.LocalizedStrings.GetString(28480)
        Me.ColorPic.Size = New System.Drawing.Size(37, 19)
        Me.ColorPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ColorPic.TabIndex = 65
        Me.ColorPic.TabStop = False
        '
        'MCOnOff_Off
        '
        Me.MCOnOff_Off.Index = 0
        Me.MCOnOff_Off.Text = ResourceLookup.LocalizedStrings.GetString(28500)
        '
        'MCOnOff_10
        '
        Me.MCOnOff_10.Index = 1
        Me.MCOnOff_10.Text = ResourceLookup.LocalizedStrings.GetString(28510)
        '
        'MCOnOff_20
        '
        Me.MCOnOff_20.Index = 2
        Me.MCOnOff_20.Text = ResourceLookup.LocalizedStrings.GetString(28522)
        '
        'MCOnOff_30
        '
        Me.MCOnOff_30.Index = 3
        Me.MCOnOff_30.Text = ResourceLookup.LocalizedStrings.GetString(28534)
        '
        'MCOnOff_40
        '
        Me.MCOnOff_40.Index = 4
        Me.MCOnOff_40.Text = ResourceLookup.LocalizedStrings.GetString(28546)
        '
        'MCOnOff_50
        '
        Me.MCOnOff_50.Index = 5
        Me.MCOnOff_50.Text = ResourceLookup.LocalizedStrings.GetString(28558)
        '
        'MCOnOff_60
        '
        Me.MCOnOff_60.Index = 6
        Me.MCOnOff_60.Text = ResourceLookup.LocalizedStrings.GetString(28570)
        '
        'MCOnOff_70
        '
        Me.MCOnOff_70.Index = 7
        Me.MCOnOff_70.Text = ResourceLookup.LocalizedStrings.GetString(28582)
        '
        'MCOnOff_80
        '
        Me.MCOnOff_80.Index = 8
        Me.MCOnOff_80.Text = ResourceLookup.LocalizedStrings.GetString(28594)
        '
        'MCOnOff_90
        '
        Me.MCOnOff_90.Index = 9
        Me.MCOnOff_90.Text = ResourceLookup.LocalizedStrings.GetString(28606)
        '
        'MCOnOff_On
        '
        Me.MCOnOff_On.Index = 10
        Me.MCOnOff_On.Text = ResourceLookup.LocalizedStrings.GetString(28618)
        '
        'CMOnOff
        '
        Me.CMOnOff.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCOnOff_Off, Me.MCOnOff_10, Me.MCOnOff_20, Me.MCOnOff_30, Me.MCOnOff_40, Me.MCOnOff_50, Me.MCOnOff_60, Me.MCOnOff_70, Me.MCOnOff_80, Me.MCOnOff_90, Me.MCOnOff_On})
        '
        'ColorDialog
        '
        Me.ColorDialog.Color = System.Drawing.Color.White
        '
        'TxRegister
        '
        Me.TxRegister.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxRegister.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxRegister.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(28628), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxRegister.Location = New System.Drawing.Point(138, 142)
        Me.TxRegister.Name = ResourceLookup.LocalizedStrings.GetString(28672)
        Me.TxRegister.Size = New System.Drawing.Size(198, 51)
        Me.TxRegister.TabIndex = 68
        Me.TxRegister.Text = ResourceLookup.LocalizedStrings.GetString(28696)
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Location = New System.Drawing.Point(138, 126)
        Me.Label10.Name = ResourceLookup.LocalizedStrings.GetString(28716)
        Me.Label10.Size = New System.Drawing.Size(196, 17)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = ResourceLookup.LocalizedStrings.GetString(28734)
        '
        'Bt_Sim_R
        '
        Me.Bt_Sim_R.BackColor = System.Drawing.Color.Silver
        Me.Bt_Sim_R.Location = New System.Drawing.Point(340, 53)
        Me.Bt_Sim_R.Name = ResourceLookup.LocalizedStrings.GetString(28754)
        Me.Bt_Sim_R.Size = New System.Drawing.Size(50, 20)
        Me.Bt_Sim_R.TabIndex = 70
        Me.Bt_Sim_R.Text = ResourceLookup.LocalizedStrings.GetString(28774)
        Me.Bt_Sim_R.UseCompatibleTextRendering = True
        Me.Bt_Sim_R.UseVisualStyleBackColor = False
        '
        'Bt_Sim_G
        '
        Me.Bt_Sim_G.BackColor = System.Drawing.Color.Silver
        Me.Bt_Sim_G.Location = New System.Drawing.Point(340, 76)
        Me.Bt_Sim_G.Name = ResourceLookup.LocalizedStrings.GetString(28790)
        Me.Bt_Sim_G.Size = New System.Drawing.Size(50, 20)
        Me.Bt_Sim_G.TabIndex = 71
        Me.Bt_Sim_G.Text = ResourceLookup.LocalizedStrings.GetString(28810)
        Me.Bt_Sim_G.UseCompatibleTextRendering = True
        Me.Bt_Sim_G.UseVisualStyleBackColor = False
        '
        'Bt_Sim_B
        '
        Me.Bt_Sim_B.BackColor = System.Drawing.Color.Silver
        Me.Bt_Sim_B.Location = New System.Drawing.Point(340, 99)
        Me.Bt_Sim_B.Name = ResourceLookup.LocalizedStrings.GetString(28826)
        Me.Bt_Sim_B.Size = New System.Drawing.Size(50, 20)
        Me.Bt_Sim_B.TabIndex = 72
        Me.Bt_Sim_B.Text = ResourceLookup.LocalizedStrings.GetString(28846)
        Me.Bt_Sim_B.UseCompatibleTextRendering = True
        Me.Bt_Sim_B.UseVisualStyleBackColor = False
        '
        'TxSetVal_B
        '
        Me.TxSetVal_B.Location = New System.Drawing.Point(286, 100)
        Me.TxSetVal_B.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.TxSetVal_B.Name = ResourceLookup.LocalizedStrings.GetString(28862)
        Me.TxSetVal_B.Size = New System.Drawing.Size(52, 20)
        Me.TxSetVal_B.TabIndex = 77
        Me.TxSetVal_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxSetVal_G
        '
        Me.TxSetVal_G.Location = New System.Drawing.Point(286, 77)
        Me.TxSetVal_G.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.TxSetVal_G.Name = ResourceLookup.LocalizedStrings.GetString(28886)
        Me.TxSetVal_G.Size = New System.Drawing.Size(52, 20)
        Me.TxSetVal_G.TabIndex = 76
        Me.TxSetVal_G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxSetVal_R
        '
        Me.TxSetVal_R.Location = New System.Drawing.Point(286, 54)
        Me.TxSetVal_R.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.TxSetVal_R.Name = ResourceLookup.LocalizedStrings.GetString(28910)
        Me.TxSetVal_R.Size = New System.Drawing.Size(52, 20)
        Me.TxSetVal_R.TabIndex = 75
        Me.TxSetVal_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxSetVal_H
        '
        Me.TxSetVal_H.Location = New System.Drawing.Point(286, 32)
        Me.TxSetVal_H.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.TxSetVal_H.Name = ResourceLookup.LocalizedStrings.GetString(28934)
        Me.TxSetVal_H.Size = New System.Drawing.Size(52, 20)
        Me.TxSetVal_H.TabIndex = 78
        Me.TxSetVal_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(139, 32)
        Me.Label7.Name = ResourceLookup.LocalizedStrings.GetString(28958)
        Me.Label7.Size = New System.Drawing.Size(21, 18)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = ResourceLookup.LocalizedStrings.GetString(28974)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LedIn
        '
        Me.LedIn.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(28980), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedIn.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedIn.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29024), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedIn.LEDText = ResourceLookup.LocalizedStrings.GetString(29068)
        Me.LedIn.LEDValue = False
        Me.LedIn.Location = New System.Drawing.Point(109, 76)
        Me.LedIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedIn.Name = ResourceLookup.LocalizedStrings.GetString(29074)
        Me.LedIn.Size = New System.Drawing.Size(16, 16)
        Me.LedIn.TabIndex = 73
        Me.LedIn.Tooltip = ""
        '
        'LedRegErr
        '
        Me.LedRegErr.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29088), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRegErr.LEDColor = System.Drawing.Color.Red
        Me.LedRegErr.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29132), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRegErr.LEDText = ResourceLookup.LocalizedStrings.GetString(29176)
        Me.LedRegErr.LEDValue = False
        Me.LedRegErr.Location = New System.Drawing.Point(282, 126)
        Me.LedRegErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedRegErr.Name = ResourceLookup.LocalizedStrings.GetString(29192)
        Me.LedRegErr.Size = New System.Drawing.Size(54, 16)
        Me.LedRegErr.TabIndex = 69
        Me.LedRegErr.Tooltip = ""
        '
        'LEDDelayedPush
        '
        Me.LEDDelayedPush.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29214), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEDDelayedPush.LEDColor = System.Drawing.Color.Fuchsia
        Me.LEDDelayedPush.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29258), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEDDelayedPush.LEDText = ResourceLookup.LocalizedStrings.GetString(29302)
        Me.LEDDelayedPush.LEDValue = False
        Me.LEDDelayedPush.Location = New System.Drawing.Point(441, 124)
        Me.LEDDelayedPush.Margin = New System.Windows.Forms.Padding(0)
        Me.LEDDelayedPush.Name = ResourceLookup.LocalizedStrings.GetString(29316)
        Me.LEDDelayedPush.Size = New System.Drawing.Size(39, 16)
        Me.LEDDelayedPush.TabIndex = 66
        Me.LEDDelayedPush.Tooltip = ""
        '
        'LedDimPerSec
        '
        Me.LedDimPerSec.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29348), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDimPerSec.LEDColor = System.Drawing.Color.Aqua
        Me.LedDimPerSec.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29392), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDimPerSec.LEDText = ResourceLookup.LocalizedStrings.GetString(29436)
        Me.LedDimPerSec.LEDValue = False
        Me.LedDimPerSec.Location = New System.Drawing.Point(441, 108)
        Me.LedDimPerSec.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDimPerSec.Name = ResourceLookup.LocalizedStrings.GetString(29450)
        Me.LedDimPerSec.Size = New System.Drawing.Size(39, 16)
        Me.LedDimPerSec.TabIndex = 42
        Me.LedDimPerSec.Tooltip = ""
        '
        'ProgressSpeed
        '
        Me.ProgressSpeed.Location = New System.Drawing.Point(401, 122)
        Me.ProgressSpeed.Name = ResourceLookup.LocalizedStrings.GetString(29478)
        Me.ProgressSpeed.ProgressBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ProgressSpeed.ProgressForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressSpeed.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Horizontal
        Me.ProgressSpeed.ProgressMaxValue = 255
        Me.ProgressSpeed.ProgressMinValue = 0
        Me.ProgressSpeed.ProgressValue = 0
        Me.ProgressSpeed.Size = New System.Drawing.Size(40, 18)
        Me.ProgressSpeed.TabIndex = 41
        '
        'ProgressValue
        '
        Me.ProgressValue.Location = New System.Drawing.Point(440, 53)
        Me.ProgressValue.Name = ResourceLookup.LocalizedStrings.GetString(29508)
        Me.ProgressValue.ProgressBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ProgressValue.ProgressForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressValue.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Vertical
        Me.ProgressValue.ProgressMaxValue = 255
        Me.ProgressValue.ProgressMinValue = 0
        Me.ProgressValue.ProgressValue = 0
        Me.ProgressValue.Size = New System.Drawing.Size(15, 35)
        Me.ProgressValue.TabIndex = 40
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29538), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29582), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = ResourceLookup.LocalizedStrings.GetString(29626)
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(467, 178)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = ResourceLookup.LocalizedStrings.GetString(29636)
        Me.LedErr.Size = New System.Drawing.Size(27, 16)
        Me.LedErr.TabIndex = 28
        Me.LedErr.Tooltip = ""
        '
        'LedDataWrite
        '
        Me.LedDataWrite.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29652), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataWrite.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataWrite.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29696), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataWrite.LEDText = ResourceLookup.LocalizedStrings.GetString(29740)
        Me.LedDataWrite.LEDValue = False
        Me.LedDataWrite.Location = New System.Drawing.Point(473, 58)
        Me.LedDataWrite.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataWrite.Name = ResourceLookup.LocalizedStrings.GetString(29746)
        Me.LedDataWrite.Size = New System.Drawing.Size(16, 16)
        Me.LedDataWrite.TabIndex = 27
        Me.LedDataWrite.Tooltip = ""
        '
        'LedDataRead
        '
        Me.LedDataRead.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29774), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataRead.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataRead.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29818), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataRead.LEDText = ResourceLookup.LocalizedStrings.GetString(29862)
        Me.LedDataRead.LEDValue = False
        Me.LedDataRead.Location = New System.Drawing.Point(473, 79)
        Me.LedDataRead.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataRead.Name = ResourceLookup.LocalizedStrings.GetString(29868)
        Me.LedDataRead.Size = New System.Drawing.Size(16, 16)
        Me.LedDataRead.TabIndex = 26
        Me.LedDataRead.Tooltip = ""
        '
        'LedOut
        '
        Me.LedOut.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29894), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedOut.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(29938), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut.LEDText = ResourceLookup.LocalizedStrings.GetString(29982)
        Me.LedOut.LEDValue = False
        Me.LedOut.Location = New System.Drawing.Point(109, 124)
        Me.LedOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOut.Name = ResourceLookup.LocalizedStrings.GetString(29988)
        Me.LedOut.Size = New System.Drawing.Size(16, 16)
        Me.LedOut.TabIndex = 25
        Me.LedOut.Tooltip = ""
        '
        'ModulBackground1
        '
        Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground1.HouseBase = True
        Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground1.Name = ResourceLookup.LocalizedStrings.GetString(30004)
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.GroupType
        Me.ModulBackground1.Size = New System.Drawing.Size(800, 215)
        Me.ModulBackground1.TabIndex = 45
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Location = New System.Drawing.Point(203, 33)
        Me.Label11.Name = ResourceLookup.LocalizedStrings.GetString(30040)
        Me.Label11.Size = New System.Drawing.Size(37, 17)
        Me.Label11.TabIndex = 82
        Me.Label11.Text = ResourceLookup.LocalizedStrings.GetString(30058)
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Location = New System.Drawing.Point(244, 33)
        Me.Label12.Name = ResourceLookup.LocalizedStrings.GetString(30070)
        Me.Label12.Size = New System.Drawing.Size(37, 17)
        Me.Label12.TabIndex = 86
        Me.Label12.Text = ResourceLookup.LocalizedStrings.GetString(30088)
        '
        'TxRecValue_B
        '
        Me.TxRecValue_B.BackColor = System.Drawing.Color.White
        Me.TxRecValue_B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxRecValue_B.Location = New System.Drawing.Point(244, 99)
        Me.TxRecValue_B.Name = ResourceLookup.LocalizedStrings.GetString(30098)
        Me.TxRecValue_B.Size = New System.Drawing.Size(37, 20)
        Me.TxRecValue_B.TabIndex = 85
        Me.TxRecValue_B.Text = ResourceLookup.LocalizedStrings.GetString(30126)
        Me.TxRecValue_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxRecValue_G
        '
        Me.TxRecValue_G.BackColor = System.Drawing.Color.White
        Me.TxRecValue_G.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxRecValue_G.Location = New System.Drawing.Point(244, 76)
        Me.TxRecValue_G.Name = ResourceLookup.LocalizedStrings.GetString(30136)
        Me.TxRecValue_G.Size = New System.Drawing.Size(37, 20)
        Me.TxRecValue_G.TabIndex = 84
        Me.TxRecValue_G.Text = ResourceLookup.LocalizedStrings.GetString(30164)
        Me.TxRecValue_G.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxRecValue_R
        '
        Me.TxRecValue_R.BackColor = System.Drawing.Color.White
        Me.TxRecValue_R.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxRecValue_R.Location = New System.Drawing.Point(244, 53)
        Me.TxRecValue_R.Name = ResourceLookup.LocalizedStrings.GetString(30174)
        Me.TxRecValue_R.Size = New System.Drawing.Size(37, 20)
        Me.TxRecValue_R.TabIndex = 83
        Me.TxRecValue_R.Text = ResourceLookup.LocalizedStrings.GetString(30202)
        Me.TxRecValue_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RenleVexTS_RGBColorDimmerA
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxRecValue_B)
        Me.Controls.Add(Me.TxRecValue_G)
        Me.Controls.Add(Me.TxRecValue_R)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxSetVal_H)
        Me.Controls.Add(Me.TxSetVal_B)
        Me.Controls.Add(Me.TxSetVal_G)
        Me.Controls.Add(Me.TxSetVal_R)
        Me.Controls.Add(Me.LedIn)
        Me.Controls.Add(Me.Bt_Sim_B)
        Me.Controls.Add(Me.Bt_Sim_G)
        Me.Controls.Add(Me.Bt_Sim_R)
        Me.Controls.Add(Me.LedRegErr)
        Me.Controls.Add(Me.TxRegister)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LEDDelayedPush)
        Me.Controls.Add(Me.ColorPic)
        Me.Controls.Add(Me.DMXValue_B)
        Me.Controls.Add(Me.TxAds_B)
        Me.Controls.Add(Me.DMXValue_G)
        Me.Controls.Add(Me.TxAds_G)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DMXValue_R)
        Me.Controls.Add(Me.LedDimPerSec)
        Me.Controls.Add(Me.ProgressSpeed)
        Me.Controls.Add(Me.ProgressValue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.EmgOff)
        Me.Controls.Add(Me.Label2)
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
        Me.Controls.Add(Me.TxAds_R)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.ModulBackground1)
        Me.Name = ResourceLookup.LocalizedStrings.GetString(30212)
        Me.Size = New System.Drawing.Size(800, 215)
        CType(Me.ValuePic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatchTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoOffTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DimPerSecTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxSetVal_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxSetVal_G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxSetVal_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxSetVal_H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
