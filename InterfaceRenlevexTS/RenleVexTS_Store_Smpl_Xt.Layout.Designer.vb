Partial Class RenleVexTS_Store_Smpl_Xt
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RenleVexTS_Store_Smpl_Xt))
		Me.Title = New System.Windows.Forms.Label
		Me.ImageListValue = New System.Windows.Forms.ImageList(Me.components)
		Me.DBName = New System.Windows.Forms.Label
		Me.DBPath = New System.Windows.Forms.Label
		Me.DBAttributes = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.MainS_Dn_Wip = New System.Windows.Forms.RadioButton
		Me.MainS_Dn_T = New System.Windows.Forms.RadioButton
		Me.MainS_UpT = New System.Windows.Forms.RadioButton
		Me.MainS_Stop = New System.Windows.Forms.RadioButton
		Me.MainS_Dn = New System.Windows.Forms.RadioButton
		Me.MainS_Up = New System.Windows.Forms.RadioButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.EmgOff = New System.Windows.Forms.CheckBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.CMHeight = New System.Windows.Forms.ContextMenu
		Me.MCHeight_Open = New System.Windows.Forms.MenuItem
		Me.MCHeight_90 = New System.Windows.Forms.MenuItem
		Me.MCHeight_80 = New System.Windows.Forms.MenuItem
		Me.MCHeight_70 = New System.Windows.Forms.MenuItem
		Me.MCHeight_60 = New System.Windows.Forms.MenuItem
		Me.MCHeightf_50 = New System.Windows.Forms.MenuItem
		Me.MCHeight_40 = New System.Windows.Forms.MenuItem
		Me.MCHeight_30 = New System.Windows.Forms.MenuItem
		Me.MCHeight_20 = New System.Windows.Forms.MenuItem
		Me.MCHeight_10 = New System.Windows.Forms.MenuItem
		Me.MCHeight_Close = New System.Windows.Forms.MenuItem
		Me.CMLamPos = New System.Windows.Forms.ContextMenu
		Me.MCLamPos_Open = New System.Windows.Forms.MenuItem
		Me.MCLamPos_90 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_80 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_70 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_60 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_50 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_40 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_30 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_20 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_10 = New System.Windows.Forms.MenuItem
		Me.MCLamPos_Close = New System.Windows.Forms.MenuItem
		Me.FileSystemWatcher = New System.IO.FileSystemWatcher
		Me.BusUpdateTimerUD = New System.Windows.Forms.Timer(Me.components)
		Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.TxValInOR = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.TxRegister = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Ads1 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.TxValInTR = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.BtTest = New System.Windows.Forms.LinkLabel
		Me.SigUp = New System.Windows.Forms.PictureBox
		Me.SigDn = New System.Windows.Forms.PictureBox
		Me.LedCalc = New InterfacesAndClasses.LED
		Me.ProgressHeight = New InterfacesAndClasses.Progress
		Me.LedQuer = New InterfacesAndClasses.LED
		Me.LedIn = New InterfacesAndClasses.LED
		Me.LedRegErr = New InterfacesAndClasses.LED
		Me.LedErr = New InterfacesAndClasses.LED
		Me.LedStatHalt = New InterfacesAndClasses.LED
		Me.LedStatUp = New InterfacesAndClasses.LED
		Me.LedStatDn = New InterfacesAndClasses.LED
		Me.LedCtrl = New InterfacesAndClasses.LED
		Me.LedDataWrite = New InterfacesAndClasses.LED
		Me.LedDataRead = New InterfacesAndClasses.LED
		Me.LedOut = New InterfacesAndClasses.LED
		Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground
		Me.FileSystemWatchTimer = New System.Windows.Forms.Timer(Me.components)
		Me.Label3 = New System.Windows.Forms.Label
		Me.ReleaseButtonTimer = New System.Windows.Forms.Timer(Me.components)
		Me.LedWFR = New InterfacesAndClasses.LED
		Me.CBForcedSaveRestore = New System.Windows.Forms.CheckBox
		Me.CBForceDn = New System.Windows.Forms.CheckBox
		Me.CBForceUp = New System.Windows.Forms.CheckBox
		Me.Panel1.SuspendLayout()
		CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SigUp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SigDn, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Title
		'
		Me.Title.BackColor = System.Drawing.Color.Silver
		Me.Title.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(44076), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Title.Location = New System.Drawing.Point(100, 10)
		Me.Title.Name = ResourceLookup.LocalizedStrings.GetString(44120)
		Me.Title.Size = New System.Drawing.Size(400, 15)
		Me.Title.TabIndex = 16
		Me.Title.Text = ResourceLookup.LocalizedStrings.GetString(44134)
		'
		'ImageListValue
		'
		Me.ImageListValue.ImageStream = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(44148)), System.Windows.Forms.ImageListStreamer)
		Me.ImageListValue.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageListValue.Images.SetKeyName(0, "")
		Me.ImageListValue.Images.SetKeyName(1, "")
		'
		'DBName
		'
		Me.DBName.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(44204), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DBName.Location = New System.Drawing.Point(573, 18)
		Me.DBName.Name = ResourceLookup.LocalizedStrings.GetString(44248)
		Me.DBName.Size = New System.Drawing.Size(215, 15)
		Me.DBName.TabIndex = 29
		Me.DBName.Text = ResourceLookup.LocalizedStrings.GetString(44264)
		'
		'DBPath
		'
		Me.DBPath.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(44272), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DBPath.Location = New System.Drawing.Point(573, 37)
		Me.DBPath.Name = ResourceLookup.LocalizedStrings.GetString(44316)
		Me.DBPath.Size = New System.Drawing.Size(216, 27)
		Me.DBPath.TabIndex = 30
		Me.DBPath.Text = ResourceLookup.LocalizedStrings.GetString(44332)
		'
		'DBAttributes
		'
		Me.DBAttributes.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(44340), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DBAttributes.Location = New System.Drawing.Point(573, 67)
		Me.DBAttributes.Name = ResourceLookup.LocalizedStrings.GetString(44384)
		Me.DBAttributes.Size = New System.Drawing.Size(217, 73)
		Me.DBAttributes.TabIndex = 31
		Me.DBAttributes.Text = ResourceLookup.LocalizedStrings.GetString(44412)
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Label4.Location = New System.Drawing.Point(145, 120)
		Me.Label4.Name = ResourceLookup.LocalizedStrings.GetString(44420)
		Me.Label4.Size = New System.Drawing.Size(152, 17)
		Me.Label4.TabIndex = 35
		Me.Label4.Text = ResourceLookup.LocalizedStrings.GetString(44436)
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Panel1.Controls.Add(Me.MainS_Dn_Wip)
		Me.Panel1.Controls.Add(Me.MainS_Dn_T)
		Me.Panel1.Controls.Add(Me.MainS_UpT)
		Me.Panel1.Controls.Add(Me.MainS_Stop)
		Me.Panel1.Controls.Add(Me.MainS_Dn)
		Me.Panel1.Controls.Add(Me.MainS_Up)
		Me.Panel1.Location = New System.Drawing.Point(144, 139)
		Me.Panel1.Name = ResourceLookup.LocalizedStrings.GetString(44448)
		Me.Panel1.Size = New System.Drawing.Size(153, 33)
		Me.Panel1.TabIndex = 36
		'
		'MainS_Dn_Wip
		'
		Me.MainS_Dn_Wip.Appearance = System.Windows.Forms.Appearance.Button
		Me.MainS_Dn_Wip.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.MainS_Dn_Wip.ForeColor = System.Drawing.Color.Green
		Me.MainS_Dn_Wip.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(44464)), System.Drawing.Image)
		Me.MainS_Dn_Wip.Location = New System.Drawing.Point(128, 0)
		Me.MainS_Dn_Wip.Name = ResourceLookup.LocalizedStrings.GetString(44504)
		Me.MainS_Dn_Wip.Size = New System.Drawing.Size(24, 29)
		Me.MainS_Dn_Wip.TabIndex = 6
		Me.MainS_Dn_Wip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MainS_Dn_Wip.UseVisualStyleBackColor = False
		'
		'MainS_Dn_T
		'
		Me.MainS_Dn_T.Appearance = System.Windows.Forms.Appearance.Button
		Me.MainS_Dn_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.MainS_Dn_T.ForeColor = System.Drawing.Color.Green
		Me.MainS_Dn_T.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(44532)), System.Drawing.Image)
		Me.MainS_Dn_T.Location = New System.Drawing.Point(102, 0)
		Me.MainS_Dn_T.Name = ResourceLookup.LocalizedStrings.GetString(44568)
		Me.MainS_Dn_T.Size = New System.Drawing.Size(24, 29)
		Me.MainS_Dn_T.TabIndex = 5
		Me.MainS_Dn_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MainS_Dn_T.UseVisualStyleBackColor = False
		'
		'MainS_UpT
		'
		Me.MainS_UpT.Appearance = System.Windows.Forms.Appearance.Button
		Me.MainS_UpT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.MainS_UpT.ForeColor = System.Drawing.Color.Green
		Me.MainS_UpT.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(44592)), System.Drawing.Image)
		Me.MainS_UpT.Location = New System.Drawing.Point(0, 0)
		Me.MainS_UpT.Name = ResourceLookup.LocalizedStrings.GetString(44626)
		Me.MainS_UpT.Size = New System.Drawing.Size(24, 29)
		Me.MainS_UpT.TabIndex = 4
		Me.MainS_UpT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MainS_UpT.UseVisualStyleBackColor = False
		'
		'MainS_Stop
		'
		Me.MainS_Stop.Appearance = System.Windows.Forms.Appearance.Button
		Me.MainS_Stop.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.MainS_Stop.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(44648), 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MainS_Stop.ForeColor = System.Drawing.Color.Black
		Me.MainS_Stop.Location = New System.Drawing.Point(51, 0)
		Me.MainS_Stop.Name = ResourceLookup.LocalizedStrings.GetString(44692)
		Me.MainS_Stop.Size = New System.Drawing.Size(24, 29)
		Me.MainS_Stop.TabIndex = 3
		Me.MainS_Stop.Text = ResourceLookup.LocalizedStrings.GetString(44716)
		Me.MainS_Stop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.MainS_Stop.UseCompatibleTextRendering = True
		Me.MainS_Stop.UseVisualStyleBackColor = False
		'
		'MainS_Dn
		'
		Me.MainS_Dn.Appearance = System.Windows.Forms.Appearance.Button
		Me.MainS_Dn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.MainS_Dn.ForeColor = System.Drawing.Color.Green
		Me.MainS_Dn.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(44722)), System.Drawing.Image)
		Me.MainS_Dn.Location = New System.Drawing.Point(76, 0)
		Me.MainS_Dn.Name = ResourceLookup.LocalizedStrings.GetString(44754)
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
		Me.MainS_Up.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(44774)), System.Drawing.Image)
		Me.MainS_Up.Location = New System.Drawing.Point(26, 0)
		Me.MainS_Up.Name = ResourceLookup.LocalizedStrings.GetString(44806)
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
		Me.Label2.Location = New System.Drawing.Point(317, 121)
		Me.Label2.Name = ResourceLookup.LocalizedStrings.GetString(44826)
		Me.Label2.Size = New System.Drawing.Size(44, 17)
		Me.Label2.TabIndex = 37
		Me.Label2.Text = ResourceLookup.LocalizedStrings.GetString(44842)
		'
		'EmgOff
		'
		Me.EmgOff.Appearance = System.Windows.Forms.Appearance.Button
		Me.EmgOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.EmgOff.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(44858), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EmgOff.ForeColor = System.Drawing.Color.Red
		Me.EmgOff.Location = New System.Drawing.Point(317, 139)
		Me.EmgOff.Name = ResourceLookup.LocalizedStrings.GetString(44902)
		Me.EmgOff.Size = New System.Drawing.Size(44, 29)
		Me.EmgOff.TabIndex = 38
		Me.EmgOff.Text = ResourceLookup.LocalizedStrings.GetString(44918)
		Me.EmgOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.EmgOff.UseVisualStyleBackColor = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Label5.Location = New System.Drawing.Point(378, 34)
		Me.Label5.Name = ResourceLookup.LocalizedStrings.GetString(44928)
		Me.Label5.Size = New System.Drawing.Size(28, 17)
		Me.Label5.TabIndex = 45
		Me.Label5.Text = ResourceLookup.LocalizedStrings.GetString(44944)
		'
		'CMHeight
		'
		Me.CMHeight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCHeight_Open, Me.MCHeight_90, Me.MCHeight_80, Me.MCHeight_70, Me.MCHeight_60, Me.MCHeightf_50, Me.MCHeight_40, Me.MCHeight_30, Me.MCHeight_20, Me.MCHeight_10, Me.MCHeight_Close})
		'
		'MCHeight_Open
		'
		Me.MCHeight_Open.Index = 0
		Me.MCHeight_Open.Text = ResourceLookup.LocalizedStrings.GetString(44954)
		'
		'MCHeight_90
		'
		Me.MCHeight_90.Index = 1
		Me.MCHeight_90.Text = ResourceLookup.LocalizedStrings.GetString(44964)
		'
		'MCHeight_80
		'
		Me.MCHeight_80.Index = 2
		Me.MCHeight_80.Text = ResourceLookup.LocalizedStrings.GetString(44976)
		'
		'MCHeight_70
		'
		Me.MCHeight_70.Index = 3
		Me.MCHeight_70.Text = ResourceLookup.LocalizedStrings.GetString(44988)
		'
		'MCHeight_60
		'
		Me.MCHeight_60.Index = 4
		Me.MCHeight_60.Text = ResourceLookup.LocalizedStrings.GetString(45000)
		'
		'MCHeightf_50
		'
		Me.MCHeightf_50.Index = 5
		Me.MCHeightf_50.Text = ResourceLookup.LocalizedStrings.GetString(45012)
		'
		'MCHeight_40
		'
		Me.MCHeight_40.Index = 6
		Me.MCHeight_40.Text = ResourceLookup.LocalizedStrings.GetString(45024)
		'
		'MCHeight_30
		'
		Me.MCHeight_30.Index = 7
		Me.MCHeight_30.Text = ResourceLookup.LocalizedStrings.GetString(45036)
		'
		'MCHeight_20
		'
		Me.MCHeight_20.Index = 8
		Me.MCHeight_20.Text = ResourceLookup.LocalizedStrings.GetString(45048)
		'
		'MCHeight_10
		'
		Me.MCHeight_10.Index = 9
		Me.MCHeight_10.Text = ResourceLookup.LocalizedStrings.GetString(45060)
		'
		'MCHeight_Close
		'
		Me.MCHeight_Close.Index = 10
		Me.MCHeight_Close.Text = ResourceLookup.LocalizedStrings.GetString(45072)
		'
		'CMLamPos
		'
		Me.CMLamPos.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCLamPos_Open, Me.MCLamPos_90, Me.MCLamPos_80, Me.MCLamPos_70, Me.MCLamPos_60, Me.MCLamPos_50, Me.MCLamPos_40, Me.MCLamPos_30, Me.MCLamPos_20, Me.MCLamPos_10, Me.MCLamPos_Close})
		'
		'MCLamPos_Open
		'
		Me.MCLamPos_Open.Index = 0
		Me.MCLamPos_Open.Text = ResourceLookup.LocalizedStrings.GetString(45080)
		'
		'MCLamPos_90
		'
		Me.MCLamPos_90.Index = 1
		Me.MCLamPos_90.Text = ResourceLookup.LocalizedStrings.GetString(45090)
		'
		'MCLamPos_80
		'
		Me.MCLamPos_80.Index = 2
		Me.MCLamPos_80.Text = ResourceLookup.LocalizedStrings.GetString(45102)
		'
		'MCLamPos_70
		'
		Me.MCLamPos_70.Index = 3
		Me.MCLamPos_70.Text = ResourceLookup.LocalizedStrings.GetString(45114)
		'
		'MCLamPos_60
		'
		Me.MCLamPos_60.Index = 4
		Me.MCLamPos_60.Text = ResourceLookup.LocalizedStrings.GetString(45126)
		'
		'MCLamPos_50
		'
		Me.MCLamPos_50.Index = 5
		Me.MCLamPos_50.Text = ResourceLookup.LocalizedStrings.GetString(45138)
		'
		'MCLamPos_40
		'
		Me.MCLamPos_40.Index = 6
		Me.MCLamPos_40.Text = ResourceLookup.LocalizedStrings.GetString(45150)
		'
		'MCLamPos_30
		'
		Me.MCLamPos_30.Index = 7
		Me.MCLamPos_30.Text = ResourceLookup.LocalizedStrings.GetString(45162)
		'
		'MCLamPos_20
		'
		Me.MCLamPos_20.Index = 8
		Me.MCLamPos_20.Text = ResourceLookup.LocalizedStrings.GetString(45174)
		'
		'MCLamPos_10
		'
		Me.MCLamPos_10.Index = 9
		Me.MCLamPos_10.Text = ResourceLookup.LocalizedStrings.GetString(45186)
		'
		'MCLamPos_Close
		'
		Me.MCLamPos_Close.Index = 10
		Me.MCLamPos_Close.Text = ResourceLookup.LocalizedStrings.GetString(45198)
		'
		'FileSystemWatcher
		'
		Me.FileSystemWatcher.EnableRaisingEvents = True
		Me.FileSystemWatcher.SynchronizingObject = Me
		'
		'BusUpdateTimerUD
		'
		Me.BusUpdateTimerUD.Interval = 300
		'
		'TxValInOR
		'
		Me.TxValInOR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.TxValInOR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TxValInOR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.TxValInOR.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45206), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxValInOR.Location = New System.Drawing.Point(457, 34)
		Me.TxValInOR.Name = ResourceLookup.LocalizedStrings.GetString(45250)
		Me.TxValInOR.Size = New System.Drawing.Size(32, 15)
		Me.TxValInOR.TabIndex = 86
		Me.TxValInOR.Text = ResourceLookup.LocalizedStrings.GetString(45272)
		Me.TxValInOR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Label6.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45284), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(423, 34)
		Me.Label6.Name = ResourceLookup.LocalizedStrings.GetString(45328)
		Me.Label6.Size = New System.Drawing.Size(34, 15)
		Me.Label6.TabIndex = 85
		Me.Label6.Text = ResourceLookup.LocalizedStrings.GetString(45344)
		'
		'TxRegister
		'
		Me.TxRegister.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.TxRegister.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TxRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.TxRegister.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45358), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxRegister.Location = New System.Drawing.Point(201, 51)
		Me.TxRegister.Name = ResourceLookup.LocalizedStrings.GetString(45402)
		Me.TxRegister.Size = New System.Drawing.Size(160, 65)
		Me.TxRegister.TabIndex = 83
		Me.TxRegister.Text = ResourceLookup.LocalizedStrings.GetString(45426)
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Label1.Location = New System.Drawing.Point(201, 34)
		Me.Label1.Name = ResourceLookup.LocalizedStrings.GetString(45446)
		Me.Label1.Size = New System.Drawing.Size(160, 17)
		Me.Label1.TabIndex = 82
		Me.Label1.Text = ResourceLookup.LocalizedStrings.GetString(45462)
		'
		'Ads1
		'
		Me.Ads1.BackColor = System.Drawing.Color.White
		Me.Ads1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Ads1.Location = New System.Drawing.Point(147, 51)
		Me.Ads1.Name = ResourceLookup.LocalizedStrings.GetString(45482)
		Me.Ads1.Size = New System.Drawing.Size(48, 17)
		Me.Ads1.TabIndex = 80
		Me.Ads1.Text = ResourceLookup.LocalizedStrings.GetString(45494)
		Me.Ads1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Label7.Location = New System.Drawing.Point(147, 34)
		Me.Label7.Name = ResourceLookup.LocalizedStrings.GetString(45504)
		Me.Label7.Size = New System.Drawing.Size(48, 17)
		Me.Label7.TabIndex = 79
		Me.Label7.Text = ResourceLookup.LocalizedStrings.GetString(45520)
		'
		'TxValInTR
		'
		Me.TxValInTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.TxValInTR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TxValInTR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.TxValInTR.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45538), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxValInTR.Location = New System.Drawing.Point(457, 49)
		Me.TxValInTR.Name = ResourceLookup.LocalizedStrings.GetString(45582)
		Me.TxValInTR.Size = New System.Drawing.Size(32, 15)
		Me.TxValInTR.TabIndex = 88
		Me.TxValInTR.Text = ResourceLookup.LocalizedStrings.GetString(45604)
		Me.TxValInTR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Label8.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45616), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(423, 49)
		Me.Label8.Name = ResourceLookup.LocalizedStrings.GetString(45660)
		Me.Label8.Size = New System.Drawing.Size(34, 15)
		Me.Label8.TabIndex = 87
		Me.Label8.Text = ResourceLookup.LocalizedStrings.GetString(45676)
		'
		'BtTest
		'
		Me.BtTest.ActiveLinkColor = System.Drawing.Color.Blue
		Me.BtTest.AutoSize = True
		Me.BtTest.BackColor = System.Drawing.Color.Gainsboro
		Me.BtTest.Location = New System.Drawing.Point(447, 197)
		Me.BtTest.Name = ResourceLookup.LocalizedStrings.GetString(45690)
		Me.BtTest.Size = New System.Drawing.Size(44, 13)
		Me.BtTest.TabIndex = 90
		Me.BtTest.TabStop = True
		Me.BtTest.Text = ResourceLookup.LocalizedStrings.GetString(45706)
		'
		'SigUp
		'
		Me.SigUp.BackColor = System.Drawing.Color.Gray
		Me.SigUp.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(45722)), System.Drawing.Image)
		Me.SigUp.Location = New System.Drawing.Point(431, 110)
		Me.SigUp.Name = ResourceLookup.LocalizedStrings.GetString(45748)
		Me.SigUp.Size = New System.Drawing.Size(15, 16)
		Me.SigUp.TabIndex = 93
		Me.SigUp.TabStop = False
		Me.SigUp.Visible = False
		'
		'SigDn
		'
		Me.SigDn.BackColor = System.Drawing.Color.Gray
		Me.SigDn.Image = CType(resources.GetObject(ResourceLookup.LocalizedStrings.GetString(45762)), System.Drawing.Image)
		Me.SigDn.Location = New System.Drawing.Point(431, 129)
		Me.SigDn.Name = ResourceLookup.LocalizedStrings.GetString(45788)
		Me.SigDn.Size = New System.Drawing.Size(15, 17)
		Me.SigDn.TabIndex = 92
		Me.SigDn.TabStop = False
		Me.SigDn.Visible = False
		'
		'LedCalc
		'
		Me.LedCalc.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45802), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedCalc.LEDColor = System.Drawing.Color.Fuchsia
		Me.LedCalc.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45846), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedCalc.LEDText = ResourceLookup.LocalizedStrings.GetString(45890)
		Me.LedCalc.LEDValue = False
		Me.LedCalc.Location = New System.Drawing.Point(423, 68)
		Me.LedCalc.Margin = New System.Windows.Forms.Padding(0)
		Me.LedCalc.Name = ResourceLookup.LocalizedStrings.GetString(45900)
		Me.LedCalc.Size = New System.Drawing.Size(28, 16)
		Me.LedCalc.TabIndex = 94
		Me.LedCalc.Tooltip = ""
		'
		'ProgressHeight
		'
		Me.ProgressHeight.Location = New System.Drawing.Point(414, 108)
		Me.ProgressHeight.Name = ResourceLookup.LocalizedStrings.GetString(45918)
		Me.ProgressHeight.ProgressBackColor = System.Drawing.Color.Gray
		Me.ProgressHeight.ProgressForeColor = System.Drawing.Color.White
		Me.ProgressHeight.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Vertical
		Me.ProgressHeight.ProgressMaxValue = 255
		Me.ProgressHeight.ProgressMinValue = 0
		Me.ProgressHeight.ProgressValue = 10
		Me.ProgressHeight.Size = New System.Drawing.Size(37, 40)
		Me.ProgressHeight.TabIndex = 91
		'
		'LedQuer
		'
		Me.LedQuer.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45950), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedQuer.LEDColor = System.Drawing.Color.Lime
		Me.LedQuer.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(45994), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedQuer.LEDText = ResourceLookup.LocalizedStrings.GetString(46038)
		Me.LedQuer.LEDValue = False
		Me.LedQuer.Location = New System.Drawing.Point(379, 100)
		Me.LedQuer.Margin = New System.Windows.Forms.Padding(0)
		Me.LedQuer.Name = ResourceLookup.LocalizedStrings.GetString(46044)
		Me.LedQuer.Size = New System.Drawing.Size(28, 16)
		Me.LedQuer.TabIndex = 89
		Me.LedQuer.Tooltip = ""
		'
		'LedIn
		'
		Me.LedIn.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46062), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedIn.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.LedIn.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46106), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedIn.LEDText = ResourceLookup.LocalizedStrings.GetString(46150)
		Me.LedIn.LEDValue = False
		Me.LedIn.Location = New System.Drawing.Point(108, 84)
		Me.LedIn.Margin = New System.Windows.Forms.Padding(0)
		Me.LedIn.Name = ResourceLookup.LocalizedStrings.GetString(46156)
		Me.LedIn.Size = New System.Drawing.Size(16, 16)
		Me.LedIn.TabIndex = 84
		Me.LedIn.Tooltip = ""
		'
		'LedRegErr
		'
		Me.LedRegErr.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46170), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedRegErr.LEDColor = System.Drawing.Color.Red
		Me.LedRegErr.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46214), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedRegErr.LEDText = ResourceLookup.LocalizedStrings.GetString(46258)
		Me.LedRegErr.LEDValue = False
		Me.LedRegErr.Location = New System.Drawing.Point(147, 68)
		Me.LedRegErr.Margin = New System.Windows.Forms.Padding(0)
		Me.LedRegErr.Name = ResourceLookup.LocalizedStrings.GetString(46274)
		Me.LedRegErr.Size = New System.Drawing.Size(48, 16)
		Me.LedRegErr.TabIndex = 81
		Me.LedRegErr.Tooltip = ""
		'
		'LedErr
		'
		Me.LedErr.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46296), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedErr.LEDColor = System.Drawing.Color.Red
		Me.LedErr.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46340), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedErr.LEDText = ResourceLookup.LocalizedStrings.GetString(46384)
		Me.LedErr.LEDValue = False
		Me.LedErr.Location = New System.Drawing.Point(464, 161)
		Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
		Me.LedErr.Name = ResourceLookup.LocalizedStrings.GetString(46394)
		Me.LedErr.Size = New System.Drawing.Size(27, 16)
		Me.LedErr.TabIndex = 78
		Me.LedErr.Tooltip = ""
		'
		'LedStatHalt
		'
		Me.LedStatHalt.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46410), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedStatHalt.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.LedStatHalt.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46454), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedStatHalt.LEDText = ResourceLookup.LocalizedStrings.GetString(46498)
		Me.LedStatHalt.LEDValue = True
		Me.LedStatHalt.Location = New System.Drawing.Point(379, 52)
		Me.LedStatHalt.Margin = New System.Windows.Forms.Padding(0)
		Me.LedStatHalt.Name = ResourceLookup.LocalizedStrings.GetString(46504)
		Me.LedStatHalt.Size = New System.Drawing.Size(28, 16)
		Me.LedStatHalt.TabIndex = 44
		Me.LedStatHalt.Tooltip = ""
		'
		'LedStatUp
		'
		Me.LedStatUp.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46530), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedStatUp.LEDColor = System.Drawing.Color.Lime
		Me.LedStatUp.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46574), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedStatUp.LEDText = ResourceLookup.LocalizedStrings.GetString(46618)
		Me.LedStatUp.LEDValue = False
		Me.LedStatUp.Location = New System.Drawing.Point(379, 68)
		Me.LedStatUp.Margin = New System.Windows.Forms.Padding(0)
		Me.LedStatUp.Name = ResourceLookup.LocalizedStrings.GetString(46626)
		Me.LedStatUp.Size = New System.Drawing.Size(28, 16)
		Me.LedStatUp.TabIndex = 43
		Me.LedStatUp.Tooltip = ""
		'
		'LedStatDn
		'
		Me.LedStatDn.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46648), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedStatDn.LEDColor = System.Drawing.Color.Lime
		Me.LedStatDn.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46692), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedStatDn.LEDText = ResourceLookup.LocalizedStrings.GetString(46736)
		Me.LedStatDn.LEDValue = False
		Me.LedStatDn.Location = New System.Drawing.Point(379, 84)
		Me.LedStatDn.Margin = New System.Windows.Forms.Padding(0)
		Me.LedStatDn.Name = ResourceLookup.LocalizedStrings.GetString(46744)
		Me.LedStatDn.Size = New System.Drawing.Size(28, 16)
		Me.LedStatDn.TabIndex = 42
		Me.LedStatDn.Tooltip = ""
		'
		'LedCtrl
		'
		Me.LedCtrl.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46766), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedCtrl.LEDColor = System.Drawing.Color.Lime
		Me.LedCtrl.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46810), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedCtrl.LEDText = ResourceLookup.LocalizedStrings.GetString(46854)
		Me.LedCtrl.LEDValue = False
		Me.LedCtrl.Location = New System.Drawing.Point(463, 140)
		Me.LedCtrl.Margin = New System.Windows.Forms.Padding(0)
		Me.LedCtrl.Name = ResourceLookup.LocalizedStrings.GetString(46866)
		Me.LedCtrl.Size = New System.Drawing.Size(27, 16)
		Me.LedCtrl.TabIndex = 28
		Me.LedCtrl.Tooltip = ""
		'
		'LedDataWrite
		'
		Me.LedDataWrite.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46884), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedDataWrite.LEDColor = System.Drawing.Color.Yellow
		Me.LedDataWrite.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(46928), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedDataWrite.LEDText = ResourceLookup.LocalizedStrings.GetString(46972)
		Me.LedDataWrite.LEDValue = False
		Me.LedDataWrite.Location = New System.Drawing.Point(473, 80)
		Me.LedDataWrite.Margin = New System.Windows.Forms.Padding(0)
		Me.LedDataWrite.Name = ResourceLookup.LocalizedStrings.GetString(46978)
		Me.LedDataWrite.Size = New System.Drawing.Size(16, 16)
		Me.LedDataWrite.TabIndex = 27
		Me.LedDataWrite.Tooltip = ""
		'
		'LedDataRead
		'
		Me.LedDataRead.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(47006), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedDataRead.LEDColor = System.Drawing.Color.Yellow
		Me.LedDataRead.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(47050), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedDataRead.LEDText = ResourceLookup.LocalizedStrings.GetString(47094)
		Me.LedDataRead.LEDValue = False
		Me.LedDataRead.Location = New System.Drawing.Point(473, 101)
		Me.LedDataRead.Margin = New System.Windows.Forms.Padding(0)
		Me.LedDataRead.Name = ResourceLookup.LocalizedStrings.GetString(47100)
		Me.LedDataRead.Size = New System.Drawing.Size(16, 16)
		Me.LedDataRead.TabIndex = 26
		Me.LedDataRead.Tooltip = ""
		'
		'LedOut
		'
		Me.LedOut.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(47126), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedOut.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.LedOut.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(47170), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedOut.LEDText = ResourceLookup.LocalizedStrings.GetString(47214)
		Me.LedOut.LEDValue = False
		Me.LedOut.Location = New System.Drawing.Point(108, 132)
		Me.LedOut.Margin = New System.Windows.Forms.Padding(0)
		Me.LedOut.Name = ResourceLookup.LocalizedStrings.GetString(47220)
		Me.LedOut.Size = New System.Drawing.Size(16, 16)
		Me.LedOut.TabIndex = 25
		Me.LedOut.Tooltip = ""
		'
		'ModulBackground1
		'
		Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ModulBackground1.HouseBase = True
		Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
		Me.ModulBackground1.Name = ResourceLookup.LocalizedStrings.GetString(47236)
		Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Big
		Me.ModulBackground1.Size = New System.Drawing.Size(800, 237)
		Me.ModulBackground1.TabIndex = 55
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Silver
		Me.Label3.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(47272), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Location = New System.Drawing.Point(464, 10)
		Me.Label3.Name = ResourceLookup.LocalizedStrings.GetString(47316)
		Me.Label3.Size = New System.Drawing.Size(36, 15)
		Me.Label3.TabIndex = 95
		Me.Label3.Text = ResourceLookup.LocalizedStrings.GetString(47332)
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'ReleaseButtonTimer
		'
		Me.ReleaseButtonTimer.Interval = 1200
		'
		'LedWFR
		'
		Me.LedWFR.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(47340), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedWFR.LEDColor = System.Drawing.Color.Fuchsia
		Me.LedWFR.LEDFont = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(47384), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LedWFR.LEDText = ResourceLookup.LocalizedStrings.GetString(47428)
		Me.LedWFR.LEDValue = False
		Me.LedWFR.Location = New System.Drawing.Point(379, 121)
		Me.LedWFR.Margin = New System.Windows.Forms.Padding(0)
		Me.LedWFR.Name = ResourceLookup.LocalizedStrings.GetString(47436)
		Me.LedWFR.Size = New System.Drawing.Size(28, 16)
		Me.LedWFR.TabIndex = 96
		Me.LedWFR.Tooltip = ""
		'
		'CBForcedSaveRestore
		'
		Me.CBForcedSaveRestore.AutoSize = True
		Me.CBForcedSaveRestore.BackColor = System.Drawing.Color.Gainsboro
		Me.CBForcedSaveRestore.Font = New System.Drawing.Font(ResourceLookup.LocalizedStrings.GetString(47452), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CBForcedSaveRestore.Location = New System.Drawing.Point(144, 192)
		Me.CBForcedSaveRestore.Name = ResourceLookup.LocalizedStrings.GetString(47496)
		Me.CBForcedSaveRestore.Size = New System.Drawing.Size(57, 16)
		Me.CBForcedSaveRestore.TabIndex = 103
		Me.CBForcedSaveRestore.Text = ResourceLookup.LocalizedStrings.GetString(47538)
		Me.CBForcedSaveRestore.UseVisualStyleBackColor = False
		'
		'CBForceDn
		'
		Me.CBForceDn.AutoSize = True
		Me.CBForceDn.BackColor = System.Drawing.Color.Gainsboro
		Me.CBForceDn.Location = New System.Drawing.Point(144, 178)
		Me.CBForceDn.Name = ResourceLookup.LocalizedStrings.GetString(47556)
		Me.CBForceDn.Size = New System.Drawing.Size(36, 17)
		Me.CBForceDn.TabIndex = 102
		Me.CBForceDn.Text = ResourceLookup.LocalizedStrings.GetString(47578)
		Me.CBForceDn.UseVisualStyleBackColor = False
		'
		'CBForceUp
		'
		Me.CBForceUp.AutoSize = True
		Me.CBForceUp.BackColor = System.Drawing.Color.Gainsboro
		Me.CBForceUp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CBForceUp.Location = New System.Drawing.Point(174, 178)
		Me.CBForceUp.Name = ResourceLookup.LocalizedStrings.GetString(47586)
		Me.CBForceUp.Size = New System.Drawing.Size(66, 17)
		Me.CBForceUp.TabIndex = 101
		Me.CBForceUp.Text = ResourceLookup.LocalizedStrings.GetString(47608)
		Me.CBForceUp.UseVisualStyleBackColor = False
		'
		'RenleVexTS_Store_Smpl_Xt
		'
		Me.BackColor = System.Drawing.Color.White
		Me.Controls.Add(Me.CBForcedSaveRestore)
		Me.Controls.Add(Me.CBForceDn)
		Me.Controls.Add(Me.CBForceUp)
		Me.Controls.Add(Me.LedWFR)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.LedCalc)
		Me.Controls.Add(Me.SigUp)
		Me.Controls.Add(Me.SigDn)
		Me.Controls.Add(Me.ProgressHeight)
		Me.Controls.Add(Me.BtTest)
		Me.Controls.Add(Me.LedQuer)
		Me.Controls.Add(Me.TxValInTR)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.TxValInOR)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.LedIn)
		Me.Controls.Add(Me.TxRegister)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.LedRegErr)
		Me.Controls.Add(Me.Ads1)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.LedErr)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.LedStatHalt)
		Me.Controls.Add(Me.LedStatUp)
		Me.Controls.Add(Me.LedStatDn)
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
		Me.Controls.Add(Me.Title)
		Me.Controls.Add(Me.ModulBackground1)
		Me.Name = ResourceLookup.LocalizedStrings.GetString(47628)
		Me.Size = New System.Drawing.Size(800, 237)
		Me.Panel1.ResumeLayout(False)
		CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SigUp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SigDn, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

    End Sub
End Class
