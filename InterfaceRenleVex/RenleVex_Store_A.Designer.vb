Partial Class RenleVex_Store_A
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RenleVex_Store_A))
        Me.Title = New System.Windows.Forms.Label()
        Me.ImageListValue = New System.Windows.Forms.ImageList(Me._components)
        Me.Lable22 = New System.Windows.Forms.Label()
        Me.LedOut = New InterfacesAndClasses.LED()
        Me.LedDataRead = New InterfacesAndClasses.LED()
        Me.LedDataWrite = New InterfacesAndClasses.LED()
        Me.LedCtrl = New InterfacesAndClasses.LED()
        Me.DBName = New System.Windows.Forms.Label()
        Me.DBPath = New System.Windows.Forms.Label()
        Me.DBAttributes = New System.Windows.Forms.Label()
        Me.CounterTimer = New System.Timers.Timer()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MainS_Stop = New System.Windows.Forms.RadioButton()
        Me.MainS_Auto = New System.Windows.Forms.RadioButton()
        Me.MainS_Dn = New System.Windows.Forms.RadioButton()
        Me.MainS_Up = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.EmgOff = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LedStatLDn = New InterfacesAndClasses.LED()
        Me.LedStatLUp = New InterfacesAndClasses.LED()
        Me.LedStatDn = New InterfacesAndClasses.LED()
        Me.LedStatUp = New InterfacesAndClasses.LED()
        Me.LedStatHalt = New InterfacesAndClasses.LED()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ProgressHeight = New InterfacesAndClasses.Progress()
        Me.ProgressLamPos = New InterfacesAndClasses.Progress()
        Me.SigDn = New System.Windows.Forms.PictureBox()
        Me.SigUp = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CMHeight = New System.Windows.Forms.ContextMenu()
        Me.MCHeight_Open = New System.Windows.Forms.MenuItem()
        Me.MCHeight_90 = New System.Windows.Forms.MenuItem()
        Me.MCHeight_80 = New System.Windows.Forms.MenuItem()
        Me.MCHeight_70 = New System.Windows.Forms.MenuItem()
        Me.MCHeight_60 = New System.Windows.Forms.MenuItem()
        Me.MCHeightf_50 = New System.Windows.Forms.MenuItem()
        Me.MCHeight_40 = New System.Windows.Forms.MenuItem()
        Me.MCHeight_30 = New System.Windows.Forms.MenuItem()
        Me.MCHeight_20 = New System.Windows.Forms.MenuItem()
        Me.MCHeight_10 = New System.Windows.Forms.MenuItem()
        Me.MCHeight_Close = New System.Windows.Forms.MenuItem()
        Me.CMLamPos = New System.Windows.Forms.ContextMenu()
        Me.MCLamPos_Open = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_90 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_80 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_70 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_60 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_50 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_40 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_30 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_20 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_10 = New System.Windows.Forms.MenuItem()
        Me.MCLamPos_Close = New System.Windows.Forms.MenuItem()
        Me.ControlTimer = New System.Timers.Timer()
        Me.DisplayTimer = New System.Timers.Timer()
        Me.FileSystemWatcher = New System.IO.FileSystemWatcher()
        Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground()
        Me.BusUpdateTimerUD = New System.Windows.Forms.Timer(Me._components)
        Me.UpAddressLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.BusUpdateTimerStop = New System.Windows.Forms.Timer(Me._components)
        Me.DownAddressLabel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CBForcedSaveRestore = New System.Windows.Forms.CheckBox()
        Me.CBForceDn = New System.Windows.Forms.CheckBox()
        Me.CBForceUp = New System.Windows.Forms.CheckBox()
        Me.TxProcValues = New System.Windows.Forms.Label()
        CType(Me.CounterTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.SigDn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SigUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ControlTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Silver
        Me.Title.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(20586), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(100, 10)
        Me.Title.Name = ResourceLookup.LocalizedStrings.GetString(20630)
        Me.Title.Size = New System.Drawing.Size(400, 15)
        Me.Title.TabIndex = 16
        Me.Title.Text = ResourceLookup.LocalizedStrings.GetString(20644)
        '
        'ImageListValue
        '
        Me.ImageListValue.ImageStream = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(20658)), System.Windows.Forms.ImageListStreamer)
        Me.ImageListValue.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListValue.Images.SetKeyName(0, "")
        Me.ImageListValue.Images.SetKeyName(1, "")
        '
        'Lable22
        '
        Me.Lable22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Lable22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lable22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lable22.Location = New System.Drawing.Point(422, 34)
        Me.Lable22.Name = ResourceLookup.LocalizedStrings.GetString(20714)
        Me.Lable22.Size = New System.Drawing.Size(37, 17)
        Me.Lable22.TabIndex = 24
        Me.Lable22.Text = ResourceLookup.LocalizedStrings.GetString(20732)
        '
        'LedOut
        '
        Me.LedOut.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(20744), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedOut.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(20788), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut.LEDText = ResourceLookup.LocalizedStrings.GetString(20832)
        Me.LedOut.LEDValue = False
        Me.LedOut.Location = New System.Drawing.Point(108, 108)
        Me.LedOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOut.Name = ResourceLookup.LocalizedStrings.GetString(20838)
        Me.LedOut.Size = New System.Drawing.Size(16, 16)
        Me.LedOut.TabIndex = 25
        Me.LedOut.Tooltip = ""
        '
        'LedDataRead
        '
        Me.LedDataRead.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(20854), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataRead.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataRead.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(20898), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataRead.LEDText = ResourceLookup.LocalizedStrings.GetString(20942)
        Me.LedDataRead.LEDValue = False
        Me.LedDataRead.Location = New System.Drawing.Point(473, 79)
        Me.LedDataRead.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataRead.Name = ResourceLookup.LocalizedStrings.GetString(20948)
        Me.LedDataRead.Size = New System.Drawing.Size(16, 16)
        Me.LedDataRead.TabIndex = 26
        Me.LedDataRead.Tooltip = ""
        '
        'LedDataWrite
        '
        Me.LedDataWrite.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(20974), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataWrite.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataWrite.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21018), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataWrite.LEDText = ResourceLookup.LocalizedStrings.GetString(21062)
        Me.LedDataWrite.LEDValue = False
        Me.LedDataWrite.Location = New System.Drawing.Point(473, 58)
        Me.LedDataWrite.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataWrite.Name = ResourceLookup.LocalizedStrings.GetString(21068)
        Me.LedDataWrite.Size = New System.Drawing.Size(16, 16)
        Me.LedDataWrite.TabIndex = 27
        Me.LedDataWrite.Tooltip = ""
        '
        'LedCtrl
        '
        Me.LedCtrl.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21096), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedCtrl.LEDColor = System.Drawing.Color.Lime
        Me.LedCtrl.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21140), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedCtrl.LEDText = ResourceLookup.LocalizedStrings.GetString(21184)
        Me.LedCtrl.LEDValue = False
        Me.LedCtrl.Location = New System.Drawing.Point(462, 115)
        Me.LedCtrl.Margin = New System.Windows.Forms.Padding(0)
        Me.LedCtrl.Name = ResourceLookup.LocalizedStrings.GetString(21196)
        Me.LedCtrl.Size = New System.Drawing.Size(27, 16)
        Me.LedCtrl.TabIndex = 28
        Me.LedCtrl.Tooltip = ""
        '
        'DBName
        '
        Me.DBName.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21214), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBName.Location = New System.Drawing.Point(573, 18)
        Me.DBName.Name = ResourceLookup.LocalizedStrings.GetString(21258)
        Me.DBName.Size = New System.Drawing.Size(215, 15)
        Me.DBName.TabIndex = 29
        Me.DBName.Text = ResourceLookup.LocalizedStrings.GetString(21274)
        '
        'DBPath
        '
        Me.DBPath.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21282), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBPath.Location = New System.Drawing.Point(573, 37)
        Me.DBPath.Name = ResourceLookup.LocalizedStrings.GetString(21326)
        Me.DBPath.Size = New System.Drawing.Size(216, 27)
        Me.DBPath.TabIndex = 30
        Me.DBPath.Text = ResourceLookup.LocalizedStrings.GetString(21342)
        '
        'DBAttributes
        '
        Me.DBAttributes.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21350), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBAttributes.Location = New System.Drawing.Point(573, 67)
        Me.DBAttributes.Name = ResourceLookup.LocalizedStrings.GetString(21394)
        Me.DBAttributes.Size = New System.Drawing.Size(217, 73)
        Me.DBAttributes.TabIndex = 31
        Me.DBAttributes.Text = ResourceLookup.LocalizedStrings.GetString(21422)
        '
        'CounterTimer
        '
        Me.CounterTimer.AutoReset = False
        Me.CounterTimer.Interval = 400.0R
        Me.CounterTimer.SynchronizingObject = Me
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Location = New System.Drawing.Point(144, 86)
        Me.Label4.Name = ResourceLookup.LocalizedStrings.GetString(21430)
        Me.Label4.Size = New System.Drawing.Size(110, 17)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = ResourceLookup.LocalizedStrings.GetString(21446)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.MainS_Stop)
        Me.Panel1.Controls.Add(Me.MainS_Auto)
        Me.Panel1.Controls.Add(Me.MainS_Dn)
        Me.Panel1.Controls.Add(Me.MainS_Up)
        Me.Panel1.Location = New System.Drawing.Point(143, 105)
        Me.Panel1.Name = ResourceLookup.LocalizedStrings.GetString(21476)
        Me.Panel1.Size = New System.Drawing.Size(111, 33)
        Me.Panel1.TabIndex = 36
        '
        'MainS_Stop
        '
        Me.MainS_Stop.Appearance = System.Windows.Forms.Appearance.Button
        Me.MainS_Stop.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainS_Stop.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21492), 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainS_Stop.ForeColor = System.Drawing.Color.Black
        Me.MainS_Stop.Location = New System.Drawing.Point(25, 0)
        Me.MainS_Stop.Name = ResourceLookup.LocalizedStrings.GetString(21536)
        Me.MainS_Stop.Size = New System.Drawing.Size(24, 29)
        Me.MainS_Stop.TabIndex = 3
        Me.MainS_Stop.Text = ResourceLookup.LocalizedStrings.GetString(21560)
        Me.MainS_Stop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MainS_Stop.UseVisualStyleBackColor = False
        '
        'MainS_Auto
        '
        Me.MainS_Auto.Appearance = System.Windows.Forms.Appearance.Button
        Me.MainS_Auto.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainS_Auto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MainS_Auto.Location = New System.Drawing.Point(74, 0)
        Me.MainS_Auto.Name = ResourceLookup.LocalizedStrings.GetString(21566)
        Me.MainS_Auto.Size = New System.Drawing.Size(36, 29)
        Me.MainS_Auto.TabIndex = 2
        Me.MainS_Auto.Text = ResourceLookup.LocalizedStrings.GetString(21590)
        Me.MainS_Auto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MainS_Auto.UseVisualStyleBackColor = False
        '
        'MainS_Dn
        '
        Me.MainS_Dn.Appearance = System.Windows.Forms.Appearance.Button
        Me.MainS_Dn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainS_Dn.ForeColor = System.Drawing.Color.Green
        Me.MainS_Dn.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(21602)), System.Drawing.Image)
        Me.MainS_Dn.Location = New System.Drawing.Point(50, 0)
        Me.MainS_Dn.Name = ResourceLookup.LocalizedStrings.GetString(21634)
        Me.MainS_Dn.Size = New System.Drawing.Size(24, 29)
        Me.MainS_Dn.TabIndex = 1
        Me.MainS_Dn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MainS_Dn.UseVisualStyleBackColor = False
        '
        'MainS_Up
        '
        Me.MainS_Up.Appearance = System.Windows.Forms.Appearance.Button
        Me.MainS_Up.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainS_Up.ForeColor = System.Drawing.Color.Red
        Me.MainS_Up.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(21654)), System.Drawing.Image)
        Me.MainS_Up.Location = New System.Drawing.Point(0, 0)
        Me.MainS_Up.Name = ResourceLookup.LocalizedStrings.GetString(21686)
        Me.MainS_Up.Size = New System.Drawing.Size(24, 29)
        Me.MainS_Up.TabIndex = 0
        Me.MainS_Up.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MainS_Up.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Location = New System.Drawing.Point(261, 86)
        Me.Label2.Name = ResourceLookup.LocalizedStrings.GetString(21706)
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = ResourceLookup.LocalizedStrings.GetString(21722)
        '
        'EmgOff
        '
        Me.EmgOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.EmgOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.EmgOff.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21738), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmgOff.ForeColor = System.Drawing.Color.Red
        Me.EmgOff.Location = New System.Drawing.Point(260, 104)
        Me.EmgOff.Name = ResourceLookup.LocalizedStrings.GetString(21782)
        Me.EmgOff.Size = New System.Drawing.Size(44, 29)
        Me.EmgOff.TabIndex = 38
        Me.EmgOff.Text = ResourceLookup.LocalizedStrings.GetString(21798)
        Me.EmgOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.EmgOff.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21808), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(422, 98)
        Me.Label3.Name = ResourceLookup.LocalizedStrings.GetString(21852)
        Me.Label3.Size = New System.Drawing.Size(37, 17)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = ResourceLookup.LocalizedStrings.GetString(21868)
        '
        'LedStatLDn
        '
        Me.LedStatLDn.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21884), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatLDn.LEDColor = System.Drawing.Color.Lime
        Me.LedStatLDn.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(21928), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatLDn.LEDText = ResourceLookup.LocalizedStrings.GetString(21972)
        Me.LedStatLDn.LEDValue = False
        Me.LedStatLDn.Location = New System.Drawing.Point(386, 116)
        Me.LedStatLDn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedStatLDn.Name = ResourceLookup.LocalizedStrings.GetString(21982)
        Me.LedStatLDn.Size = New System.Drawing.Size(28, 16)
        Me.LedStatLDn.TabIndex = 40
        Me.LedStatLDn.Tooltip = ""
        '
        'LedStatLUp
        '
        Me.LedStatLUp.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(22006), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatLUp.LEDColor = System.Drawing.Color.Lime
        Me.LedStatLUp.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(22050), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatLUp.LEDText = ResourceLookup.LocalizedStrings.GetString(22094)
        Me.LedStatLUp.LEDValue = False
        Me.LedStatLUp.Location = New System.Drawing.Point(386, 100)
        Me.LedStatLUp.Margin = New System.Windows.Forms.Padding(0)
        Me.LedStatLUp.Name = ResourceLookup.LocalizedStrings.GetString(22104)
        Me.LedStatLUp.Size = New System.Drawing.Size(28, 16)
        Me.LedStatLUp.TabIndex = 41
        Me.LedStatLUp.Tooltip = ""
        '
        'LedStatDn
        '
        Me.LedStatDn.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(22128), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatDn.LEDColor = System.Drawing.Color.Lime
        Me.LedStatDn.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(22172), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatDn.LEDText = ResourceLookup.LocalizedStrings.GetString(22216)
        Me.LedStatDn.LEDValue = False
        Me.LedStatDn.Location = New System.Drawing.Point(386, 84)
        Me.LedStatDn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedStatDn.Name = ResourceLookup.LocalizedStrings.GetString(22224)
        Me.LedStatDn.Size = New System.Drawing.Size(28, 16)
        Me.LedStatDn.TabIndex = 42
        Me.LedStatDn.Tooltip = ""
        '
        'LedStatUp
        '
        Me.LedStatUp.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(22246), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatUp.LEDColor = System.Drawing.Color.Lime
        Me.LedStatUp.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(22290), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatUp.LEDText = ResourceLookup.LocalizedStrings.GetString(22334)
        Me.LedStatUp.LEDValue = False
        Me.LedStatUp.Location = New System.Drawing.Point(386, 68)
        Me.LedStatUp.Margin = New System.Windows.Forms.Padding(0)
        Me.LedStatUp.Name = ResourceLookup.LocalizedStrings.GetString(22342)
        Me.LedStatUp.Size = New System.Drawing.Size(28, 16)
        Me.LedStatUp.TabIndex = 43
        Me.LedStatUp.Tooltip = ""
        '
        'LedStatHalt
        '
        Me.LedStatHalt.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(22364), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatHalt.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedStatHalt.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(22408), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatHalt.LEDText = ResourceLookup.LocalizedStrings.GetString(22452)
        Me.LedStatHalt.LEDValue = True
        Me.LedStatHalt.Location = New System.Drawing.Point(386, 52)
        Me.LedStatHalt.Margin = New System.Windows.Forms.Padding(0)
        Me.LedStatHalt.Name = ResourceLookup.LocalizedStrings.GetString(22458)
        Me.LedStatHalt.Size = New System.Drawing.Size(28, 16)
        Me.LedStatHalt.TabIndex = 44
        Me.LedStatHalt.Tooltip = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Location = New System.Drawing.Point(387, 34)
        Me.Label5.Name = ResourceLookup.LocalizedStrings.GetString(22484)
        Me.Label5.Size = New System.Drawing.Size(28, 17)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = ResourceLookup.LocalizedStrings.GetString(22500)
        '
        'ProgressHeight
        '
        Me.ProgressHeight.Location = New System.Drawing.Point(422, 54)
        Me.ProgressHeight.Name = ResourceLookup.LocalizedStrings.GetString(22514)
        Me.ProgressHeight.ProgressBackColor = System.Drawing.Color.Gray
        Me.ProgressHeight.ProgressForeColor = System.Drawing.Color.White
        Me.ProgressHeight.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Vertical
        Me.ProgressHeight.ProgressMaxValue = 255
        Me.ProgressHeight.ProgressMinValue = 0
        Me.ProgressHeight.ProgressValue = 10
        Me.ProgressHeight.Size = New System.Drawing.Size(37, 40)
        Me.ProgressHeight.TabIndex = 46
        '
        'ProgressLamPos
        '
        Me.ProgressLamPos.Location = New System.Drawing.Point(422, 118)
        Me.ProgressLamPos.Name = ResourceLookup.LocalizedStrings.GetString(22546)
        Me.ProgressLamPos.ProgressBackColor = System.Drawing.Color.Gray
        Me.ProgressLamPos.ProgressForeColor = System.Drawing.Color.White
        Me.ProgressLamPos.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Horizontal
        Me.ProgressLamPos.ProgressMaxValue = 255
        Me.ProgressLamPos.ProgressMinValue = 0
        Me.ProgressLamPos.ProgressValue = 10
        Me.ProgressLamPos.Size = New System.Drawing.Size(37, 15)
        Me.ProgressLamPos.TabIndex = 47
        '
        'SigDn
        '
        Me.SigDn.BackColor = System.Drawing.Color.Gray
        Me.SigDn.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(22578)), System.Drawing.Image)
        Me.SigDn.Location = New System.Drawing.Point(439, 75)
        Me.SigDn.Name = ResourceLookup.LocalizedStrings.GetString(22604)
        Me.SigDn.Size = New System.Drawing.Size(15, 17)
        Me.SigDn.TabIndex = 52
        Me.SigDn.TabStop = False
        Me.SigDn.Visible = False
        '
        'SigUp
        '
        Me.SigUp.BackColor = System.Drawing.Color.Gray
        Me.SigUp.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(22618)), System.Drawing.Image)
        Me.SigUp.Location = New System.Drawing.Point(439, 56)
        Me.SigUp.Name = ResourceLookup.LocalizedStrings.GetString(22644)
        Me.SigUp.Size = New System.Drawing.Size(15, 16)
        Me.SigUp.TabIndex = 53
        Me.SigUp.TabStop = False
        Me.SigUp.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gray
        Me.PictureBox1.Location = New System.Drawing.Point(436, 56)
        Me.PictureBox1.Name = ResourceLookup.LocalizedStrings.GetString(22658)
        Me.PictureBox1.Size = New System.Drawing.Size(20, 35)
        Me.PictureBox1.TabIndex = 54
        Me.PictureBox1.TabStop = False
        '
        'CMHeight
        '
        Me.CMHeight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCHeight_Open, Me.MCHeight_90, Me.MCHeight_80, Me.MCHeight_70, Me.MCHeight_60, Me.MCHeightf_50, Me.MCHeight_40, Me.MCHeight_30, Me.MCHeight_20, Me.MCHeight_10, Me.MCHeight_Close})
        '
        'MCHeight_Open
        '
        Me.MCHeight_Open.Index = 0
        Me.MCHeight_Open.Text = ResourceLookup.LocalizedStrings.GetString(22684)
        '
        'MCHeight_90
        '
        Me.MCHeight_90.Index = 1
        Me.MCHeight_90.Text = ResourceLookup.LocalizedStrings.GetString(22694)
        '
        'MCHeight_80
        '
        Me.MCHeight_80.Index = 2
        Me.MCHeight_80.Text = ResourceLookup.LocalizedStrings.GetString(22706)
        '
        'MCHeight_70
        '
        Me.MCHeight_70.Index = 3
        Me.MCHeight_70.Text = ResourceLookup.LocalizedStrings.GetString(22718)
        '
        'MCHeight_60
        '
        Me.MCHeight_60.Index = 4
        Me.MCHeight_60.Text = ResourceLookup.LocalizedStrings.GetString(22730)
        '
        'MCHeightf_50
        '
        Me.MCHeightf_50.Index = 5
        Me.MCHeightf_50.Text = ResourceLookup.LocalizedStrings.GetString(22742)
        '
        'MCHeight_40
        '
        Me.MCHeight_40.Index = 6
        Me.MCHeight_40.Text = ResourceLookup.LocalizedStrings.GetString(22754)
        '
        'MCHeight_30
        '
        Me.MCHeight_30.Index = 7
        Me.MCHeight_30.Text = ResourceLookup.LocalizedStrings.GetString(22766)
        '
        'MCHeight_20
        '
        Me.MCHeight_20.Index = 8
        Me.MCHeight_20.Text = ResourceLookup.LocalizedStrings.GetString(22778)
        '
        'MCHeight_10
        '
        Me.MCHeight_10.Index = 9
        Me.MCHeight_10.Text = ResourceLookup.LocalizedStrings.GetString(22790)
        '
        'MCHeight_Close
        '
        Me.MCHeight_Close.Index = 10
        Me.MCHeight_Close.Text = ResourceLookup.LocalizedStrings.GetString(22802)
        '
        'CMLamPos
        '
        Me.CMLamPos.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCLamPos_Open, Me.MCLamPos_90, Me.MCLamPos_80, Me.MCLamPos_70, Me.MCLamPos_60, Me.MCLamPos_50, Me.MCLamPos_40, Me.MCLamPos_30, Me.MCLamPos_20, Me.MCLamPos_10, Me.MCLamPos_Close})
        '
        'MCLamPos_Open
        '
        Me.MCLamPos_Open.Index = 0
        Me.MCLamPos_Open.Text = ResourceLookup.LocalizedStrings.GetString(22810)
        '
        'MCLamPos_90
        '
        Me.MCLamPos_90.Index = 1
        Me.MCLamPos_90.Text = ResourceLookup.LocalizedStrings.GetString(22820)
        '
        'MCLamPos_80
        '
        Me.MCLamPos_80.Index = 2
        Me.MCLamPos_80.Text = ResourceLookup.LocalizedStrings.GetString(22832)
        '
        'MCLamPos_70
        '
        Me.MCLamPos_70.Index = 3
        Me.MCLamPos_70.Text = ResourceLookup.LocalizedStrings.GetString(22844)
        '
        'MCLamPos_60
        '
        Me.MCLamPos_60.Index = 4
        Me.MCLamPos_60.Text = ResourceLookup.LocalizedStrings.GetString(22856)
        '
        'MCLamPos_50
        '
        Me.MCLamPos_50.Index = 5
        Me.MCLamPos_50.Text = ResourceLookup.LocalizedStrings.GetString(22868)
        '
        'MCLamPos_40
        '
        Me.MCLamPos_40.Index = 6
        Me.MCLamPos_40.Text = ResourceLookup.LocalizedStrings.GetString(22880)
        '
        'MCLamPos_30
        '
        Me.MCLamPos_30.Index = 7
        Me.MCLamPos_30.Text = ResourceLookup.LocalizedStrings.GetString(22892)
        '
        'MCLamPos_20
        '
        Me.MCLamPos_20.Index = 8
        Me.MCLamPos_20.Text = ResourceLookup.LocalizedStrings.GetString(22904)
        '
        'MCLamPos_10
        '
        Me.MCLamPos_10.Index = 9
        Me.MCLamPos_10.Text = ResourceLookup.LocalizedStrings.GetString(22916)
        '
        'MCLamPos_Close
        '
        Me.MCLamPos_Close.Index = 10
        Me.MCLamPos_Close.Text = ResourceLookup.LocalizedStrings.GetString(22928)
        '
        'ControlTimer
        '
        Me.ControlTimer.AutoReset = False
        Me.ControlTimer.Interval = 200.0R
        Me.ControlTimer.SynchronizingObject = Me
        '
        'DisplayTimer
        '
        Me.DisplayTimer.AutoReset = False
        Me.DisplayTimer.Interval = 1000.0R
        Me.DisplayTimer.SynchronizingObject = Me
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
        Me.ModulBackground1.Name = ResourceLookup.LocalizedStrings.GetString(22936)
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.NormalPanel
        Me.ModulBackground1.Size = New System.Drawing.Size(800, 195)
        Me.ModulBackground1.TabIndex = 55
        '
        'BusUpdateTimerUD
        '
        Me.BusUpdateTimerUD.Interval = 300
        '
        'UpAddressLabel
        '
        Me.UpAddressLabel.BackColor = System.Drawing.Color.White
        Me.UpAddressLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UpAddressLabel.Location = New System.Drawing.Point(144, 56)
        Me.UpAddressLabel.Name = ResourceLookup.LocalizedStrings.GetString(22972)
        Me.UpAddressLabel.Size = New System.Drawing.Size(64, 17)
        Me.UpAddressLabel.TabIndex = 70
        Me.UpAddressLabel.Text = ResourceLookup.LocalizedStrings.GetString(22990)
        Me.UpAddressLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Location = New System.Drawing.Point(144, 38)
        Me.Label6.Name = ResourceLookup.LocalizedStrings.GetString(22998)
        Me.Label6.Size = New System.Drawing.Size(64, 18)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = ResourceLookup.LocalizedStrings.GetString(23014)
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(23038), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(23082), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = ResourceLookup.LocalizedStrings.GetString(23126)
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(464, 161)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = ResourceLookup.LocalizedStrings.GetString(23136)
        Me.LedErr.Size = New System.Drawing.Size(27, 16)
        Me.LedErr.TabIndex = 78
        Me.LedErr.Tooltip = ""
        '
        'BusUpdateTimerStop
        '
        Me.BusUpdateTimerStop.Interval = 300
        '
        'DownAddressLabel
        '
        Me.DownAddressLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.DownAddressLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DownAddressLabel.Location = New System.Drawing.Point(214, 56)
        Me.DownAddressLabel.Name = ResourceLookup.LocalizedStrings.GetString(23152)
        Me.DownAddressLabel.Size = New System.Drawing.Size(64, 17)
        Me.DownAddressLabel.TabIndex = 80
        Me.DownAddressLabel.Text = ResourceLookup.LocalizedStrings.GetString(23170)
        Me.DownAddressLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Location = New System.Drawing.Point(214, 38)
        Me.Label7.Name = ResourceLookup.LocalizedStrings.GetString(23178)
        Me.Label7.Size = New System.Drawing.Size(64, 18)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = ResourceLookup.LocalizedStrings.GetString(23194)
        '
        'CBForcedSaveRestore
        '
        Me.CBForcedSaveRestore.AutoSize = True
        Me.CBForcedSaveRestore.BackColor = System.Drawing.Color.Gainsboro
        Me.CBForcedSaveRestore.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(23218), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBForcedSaveRestore.Location = New System.Drawing.Point(142, 157)
        Me.CBForcedSaveRestore.Name = ResourceLookup.LocalizedStrings.GetString(23262)
        Me.CBForcedSaveRestore.Size = New System.Drawing.Size(57, 16)
        Me.CBForcedSaveRestore.TabIndex = 103
        Me.CBForcedSaveRestore.Text = ResourceLookup.LocalizedStrings.GetString(23304)
        Me.CBForcedSaveRestore.UseVisualStyleBackColor = False
        '
        'CBForceDn
        '
        Me.CBForceDn.AutoSize = True
        Me.CBForceDn.BackColor = System.Drawing.Color.Gainsboro
        Me.CBForceDn.Location = New System.Drawing.Point(142, 143)
        Me.CBForceDn.Name = ResourceLookup.LocalizedStrings.GetString(23322)
        Me.CBForceDn.Size = New System.Drawing.Size(36, 17)
        Me.CBForceDn.TabIndex = 102
        Me.CBForceDn.Text = ResourceLookup.LocalizedStrings.GetString(23344)
        Me.CBForceDn.UseVisualStyleBackColor = False
        '
        'CBForceUp
        '
        Me.CBForceUp.AutoSize = True
        Me.CBForceUp.BackColor = System.Drawing.Color.Gainsboro
        Me.CBForceUp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBForceUp.Location = New System.Drawing.Point(172, 143)
        Me.CBForceUp.Name = ResourceLookup.LocalizedStrings.GetString(23352)
        Me.CBForceUp.Size = New System.Drawing.Size(66, 17)
        Me.CBForceUp.TabIndex = 101
        Me.CBForceUp.Text = ResourceLookup.LocalizedStrings.GetString(23374)
        Me.CBForceUp.UseVisualStyleBackColor = False
        '
        'TxProcValues
        '
        Me.TxProcValues.BackColor = System.Drawing.Color.White
        Me.TxProcValues.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxProcValues.Location = New System.Drawing.Point(334, 155)
        Me.TxProcValues.Name = ResourceLookup.LocalizedStrings.GetString(23394)
        Me.TxProcValues.Size = New System.Drawing.Size(80, 17)
        Me.TxProcValues.TabIndex = 104
        Me.TxProcValues.Text = ResourceLookup.LocalizedStrings.GetString(23422)
        Me.TxProcValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RenleVex_Store_A
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TxProcValues)
        Me.Controls.Add(Me.CBForcedSaveRestore)
        Me.Controls.Add(Me.CBForceDn)
        Me.Controls.Add(Me.CBForceUp)
        Me.Controls.Add(Me.DownAddressLabel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LedErr)
        Me.Controls.Add(Me.UpAddressLabel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SigUp)
        Me.Controls.Add(Me.SigDn)
        Me.Controls.Add(Me.ProgressLamPos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LedStatHalt)
        Me.Controls.Add(Me.LedStatUp)
        Me.Controls.Add(Me.LedStatDn)
        Me.Controls.Add(Me.LedStatLUp)
        Me.Controls.Add(Me.LedStatLDn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.EmgOff)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DBAttributes)
        Me.Controls.Add(Me.DBPath)
        Me.Controls.Add(Me.DBName)
        Me.Controls.Add(Me.LedCtrl)
        Me.Controls.Add(Me.LedDataWrite)
        Me.Controls.Add(Me.LedDataRead)
        Me.Controls.Add(Me.LedOut)
        Me.Controls.Add(Me.Lable22)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ProgressHeight)
        Me.Controls.Add(Me.ModulBackground1)
        Me.Name = ResourceLookup.LocalizedStrings.GetString(23430)
        Me.Size = New System.Drawing.Size(800, 195)
        CType(Me.CounterTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.SigDn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SigUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ControlTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
