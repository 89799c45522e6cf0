Imports System.IO


Partial Public Class RenleVexTS_Store_Smpl_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule


#Region " Vom Designer generierter Code "

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich. Das Bearbeiten ist nur
    'mit dem Windows Form-Designer möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RenleVexTS_Store_Smpl_A))
        Me.Title = New System.Windows.Forms.Label
        Me.ImageListValue = New System.Windows.Forms.ImageList(Me.components)
        Me.DBName = New System.Windows.Forms.Label
        Me.DBPath = New System.Windows.Forms.Label
        Me.DBAttributes = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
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
        Me.Title.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(100, 10)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(400, 15)
        Me.Title.TabIndex = 16
        Me.Title.Text = "TWILIGHT TwinLine Storage/Retrieval Control"
        '
        'ImageListValue
        '
        Me.ImageListValue.ImageStream = CType(resources.GetObject("ImageListValue.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListValue.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListValue.Images.SetKeyName(0, "")
        Me.ImageListValue.Images.SetKeyName(1, "")
        '
        'DBName
        '
        Me.DBName.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBName.Location = New System.Drawing.Point(573, 18)
        Me.DBName.Name = "DBName"
        Me.DBName.Size = New System.Drawing.Size(215, 15)
        Me.DBName.TabIndex = 29
        Me.DBName.Text = "DBName"
        '
        'DBPath
        '
        Me.DBPath.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBPath.Location = New System.Drawing.Point(573, 37)
        Me.DBPath.Name = "DBPath"
        Me.DBPath.Size = New System.Drawing.Size(216, 27)
        Me.DBPath.TabIndex = 30
        Me.DBPath.Text = "DBPath"
        '
        'DBAttributes
        '
        Me.DBAttributes.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBAttributes.Location = New System.Drawing.Point(573, 67)
        Me.DBAttributes.Name = "DBAttributes"
        Me.DBAttributes.Size = New System.Drawing.Size(217, 73)
        Me.DBAttributes.TabIndex = 31
        Me.DBAttributes.Text = "DBAttributes"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Location = New System.Drawing.Point(145, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "MAIN DRIVE"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.MainS_Stop)
        Me.Panel1.Controls.Add(Me.MainS_Dn)
        Me.Panel1.Controls.Add(Me.MainS_Up)
        Me.Panel1.Location = New System.Drawing.Point(144, 139)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(76, 33)
        Me.Panel1.TabIndex = 36
        '
        'MainS_Stop
        '
        Me.MainS_Stop.Appearance = System.Windows.Forms.Appearance.Button
        Me.MainS_Stop.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainS_Stop.Font = New System.Drawing.Font("DejaVu Sans", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainS_Stop.ForeColor = System.Drawing.Color.Black
        Me.MainS_Stop.Location = New System.Drawing.Point(25, 0)
        Me.MainS_Stop.Name = "MainS_Stop"
        Me.MainS_Stop.Size = New System.Drawing.Size(24, 29)
        Me.MainS_Stop.TabIndex = 3
        Me.MainS_Stop.Text = "□"
        Me.MainS_Stop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MainS_Stop.UseCompatibleTextRendering = True
        Me.MainS_Stop.UseVisualStyleBackColor = False
        '
        'MainS_Dn
        '
        Me.MainS_Dn.Appearance = System.Windows.Forms.Appearance.Button
        Me.MainS_Dn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainS_Dn.ForeColor = System.Drawing.Color.Green
        Me.MainS_Dn.Image = CType(resources.GetObject("MainS_Dn.Image"), System.Drawing.Image)
        Me.MainS_Dn.Location = New System.Drawing.Point(50, 0)
        Me.MainS_Dn.Name = "MainS_Dn"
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
        Me.MainS_Up.Image = CType(resources.GetObject("MainS_Up.Image"), System.Drawing.Image)
        Me.MainS_Up.Location = New System.Drawing.Point(0, 0)
        Me.MainS_Up.Name = "MainS_Up"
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
        Me.Label2.Location = New System.Drawing.Point(343, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "EMG"
        '
        'EmgOff
        '
        Me.EmgOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.EmgOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.EmgOff.Font = New System.Drawing.Font("DejaVu Sans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmgOff.ForeColor = System.Drawing.Color.Red
        Me.EmgOff.Location = New System.Drawing.Point(343, 140)
        Me.EmgOff.Name = "EmgOff"
        Me.EmgOff.Size = New System.Drawing.Size(44, 29)
        Me.EmgOff.TabIndex = 38
        Me.EmgOff.Text = "OFF"
        Me.EmgOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.EmgOff.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Location = New System.Drawing.Point(378, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 17)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "OFF"
        '
        'CMHeight
        '
        Me.CMHeight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCHeight_Open, Me.MCHeight_90, Me.MCHeight_80, Me.MCHeight_70, Me.MCHeight_60, Me.MCHeightf_50, Me.MCHeight_40, Me.MCHeight_30, Me.MCHeight_20, Me.MCHeight_10, Me.MCHeight_Close})
        '
        'MCHeight_Open
        '
        Me.MCHeight_Open.Index = 0
        Me.MCHeight_Open.Text = "OPEN"
        '
        'MCHeight_90
        '
        Me.MCHeight_90.Index = 1
        Me.MCHeight_90.Text = "90"
        '
        'MCHeight_80
        '
        Me.MCHeight_80.Index = 2
        Me.MCHeight_80.Text = "80"
        '
        'MCHeight_70
        '
        Me.MCHeight_70.Index = 3
        Me.MCHeight_70.Text = "70"
        '
        'MCHeight_60
        '
        Me.MCHeight_60.Index = 4
        Me.MCHeight_60.Text = "60"
        '
        'MCHeightf_50
        '
        Me.MCHeightf_50.Index = 5
        Me.MCHeightf_50.Text = "50"
        '
        'MCHeight_40
        '
        Me.MCHeight_40.Index = 6
        Me.MCHeight_40.Text = "40"
        '
        'MCHeight_30
        '
        Me.MCHeight_30.Index = 7
        Me.MCHeight_30.Text = "30"
        '
        'MCHeight_20
        '
        Me.MCHeight_20.Index = 8
        Me.MCHeight_20.Text = "20"
        '
        'MCHeight_10
        '
        Me.MCHeight_10.Index = 9
        Me.MCHeight_10.Text = "10"
        '
        'MCHeight_Close
        '
        Me.MCHeight_Close.Index = 10
        Me.MCHeight_Close.Text = "CLOSE"
        '
        'CMLamPos
        '
        Me.CMLamPos.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCLamPos_Open, Me.MCLamPos_90, Me.MCLamPos_80, Me.MCLamPos_70, Me.MCLamPos_60, Me.MCLamPos_50, Me.MCLamPos_40, Me.MCLamPos_30, Me.MCLamPos_20, Me.MCLamPos_10, Me.MCLamPos_Close})
        '
        'MCLamPos_Open
        '
        Me.MCLamPos_Open.Index = 0
        Me.MCLamPos_Open.Text = "OPEN"
        '
        'MCLamPos_90
        '
        Me.MCLamPos_90.Index = 1
        Me.MCLamPos_90.Text = "90"
        '
        'MCLamPos_80
        '
        Me.MCLamPos_80.Index = 2
        Me.MCLamPos_80.Text = "80"
        '
        'MCLamPos_70
        '
        Me.MCLamPos_70.Index = 3
        Me.MCLamPos_70.Text = "70"
        '
        'MCLamPos_60
        '
        Me.MCLamPos_60.Index = 4
        Me.MCLamPos_60.Text = "60"
        '
        'MCLamPos_50
        '
        Me.MCLamPos_50.Index = 5
        Me.MCLamPos_50.Text = "50"
        '
        'MCLamPos_40
        '
        Me.MCLamPos_40.Index = 6
        Me.MCLamPos_40.Text = "40"
        '
        'MCLamPos_30
        '
        Me.MCLamPos_30.Index = 7
        Me.MCLamPos_30.Text = "30"
        '
        'MCLamPos_20
        '
        Me.MCLamPos_20.Index = 8
        Me.MCLamPos_20.Text = "20"
        '
        'MCLamPos_10
        '
        Me.MCLamPos_10.Index = 9
        Me.MCLamPos_10.Text = "10"
        '
        'MCLamPos_Close
        '
        Me.MCLamPos_Close.Index = 10
        Me.MCLamPos_Close.Text = "CLOSE"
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
        Me.TxValInOR.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxValInOR.Location = New System.Drawing.Point(457, 34)
        Me.TxValInOR.Name = "TxValInOR"
        Me.TxValInOR.Size = New System.Drawing.Size(32, 15)
        Me.TxValInOR.TabIndex = 86
        Me.TxValInOR.Text = "TEXT"
        Me.TxValInOR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(423, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 15)
        Me.Label6.TabIndex = 85
        Me.Label6.Text = "OUT"
        '
        'TxRegister
        '
        Me.TxRegister.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxRegister.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxRegister.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxRegister.Location = New System.Drawing.Point(201, 51)
        Me.TxRegister.Name = "TxRegister"
        Me.TxRegister.Size = New System.Drawing.Size(160, 49)
        Me.TxRegister.TabIndex = 83
        Me.TxRegister.Text = "NONE"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Location = New System.Drawing.Point(201, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 17)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "ASSIGNED REGISTERS"
        '
        'Ads1
        '
        Me.Ads1.BackColor = System.Drawing.Color.White
        Me.Ads1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Ads1.Location = New System.Drawing.Point(147, 51)
        Me.Ads1.Name = "Ads1"
        Me.Ads1.Size = New System.Drawing.Size(48, 17)
        Me.Ads1.TabIndex = 80
        Me.Ads1.Text = "Addresse"
        Me.Ads1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Location = New System.Drawing.Point(147, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 17)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = "Adress"
        '
        'TxValInTR
        '
        Me.TxValInTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxValInTR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxValInTR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TxValInTR.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxValInTR.Location = New System.Drawing.Point(457, 49)
        Me.TxValInTR.Name = "TxValInTR"
        Me.TxValInTR.Size = New System.Drawing.Size(32, 15)
        Me.TxValInTR.TabIndex = 88
        Me.TxValInTR.Text = "TEXT"
        Me.TxValInTR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(423, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 15)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "IN"
        '
        'BtTest
        '
        Me.BtTest.ActiveLinkColor = System.Drawing.Color.Blue
        Me.BtTest.AutoSize = True
        Me.BtTest.BackColor = System.Drawing.Color.Gainsboro
        Me.BtTest.Location = New System.Drawing.Point(404, 164)
        Me.BtTest.Name = "BtTest"
        Me.BtTest.Size = New System.Drawing.Size(44, 13)
        Me.BtTest.TabIndex = 90
        Me.BtTest.TabStop = True
        Me.BtTest.Text = "Test. . ."
        '
        'SigUp
        '
        Me.SigUp.BackColor = System.Drawing.Color.Gray
        Me.SigUp.Image = CType(resources.GetObject("SigUp.Image"), System.Drawing.Image)
        Me.SigUp.Location = New System.Drawing.Point(433, 119)
        Me.SigUp.Name = "SigUp"
        Me.SigUp.Size = New System.Drawing.Size(15, 16)
        Me.SigUp.TabIndex = 93
        Me.SigUp.TabStop = False
        Me.SigUp.Visible = False
        '
        'SigDn
        '
        Me.SigDn.BackColor = System.Drawing.Color.Gray
        Me.SigDn.Image = CType(resources.GetObject("SigDn.Image"), System.Drawing.Image)
        Me.SigDn.Location = New System.Drawing.Point(433, 138)
        Me.SigDn.Name = "SigDn"
        Me.SigDn.Size = New System.Drawing.Size(15, 17)
        Me.SigDn.TabIndex = 92
        Me.SigDn.TabStop = False
        Me.SigDn.Visible = False
        '
        'LedCalc
        '
        Me.LedCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedCalc.LEDColor = System.Drawing.Color.Fuchsia
        Me.LedCalc.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedCalc.LEDText = "CALC"
        Me.LedCalc.LEDValue = False
        Me.LedCalc.Location = New System.Drawing.Point(423, 68)
        Me.LedCalc.Margin = New System.Windows.Forms.Padding(0)
        Me.LedCalc.Name = "LedCalc"
        Me.LedCalc.Size = New System.Drawing.Size(28, 16)
        Me.LedCalc.TabIndex = 94
        Me.LedCalc.Tooltip = ""
        '
        'ProgressHeight
        '
        Me.ProgressHeight.Location = New System.Drawing.Point(415, 117)
        Me.ProgressHeight.Name = "ProgressHeight"
        Me.ProgressHeight.ProgressBackColor = System.Drawing.Color.Gray
        Me.ProgressHeight.ProgressForeColor = System.Drawing.Color.White
        Me.ProgressHeight.ProgressHVSelect = InterfacesAndClasses.Progress.tHVSelect.Horizontal
        Me.ProgressHeight.ProgressMaxValue = 255
        Me.ProgressHeight.ProgressMinValue = 0
        Me.ProgressHeight.ProgressValue = 10
        Me.ProgressHeight.Size = New System.Drawing.Size(37, 40)
        Me.ProgressHeight.TabIndex = 91
        '
        'LedQuer
        '
        Me.LedQuer.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedQuer.LEDColor = System.Drawing.Color.Lime
        Me.LedQuer.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedQuer.LEDText = "LED"
        Me.LedQuer.LEDValue = False
        Me.LedQuer.Location = New System.Drawing.Point(379, 100)
        Me.LedQuer.Margin = New System.Windows.Forms.Padding(0)
        Me.LedQuer.Name = "LedQuer"
        Me.LedQuer.Size = New System.Drawing.Size(28, 16)
        Me.LedQuer.TabIndex = 89
        Me.LedQuer.Tooltip = ""
        '
        'LedIn
        '
        Me.LedIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedIn.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedIn.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedIn.LEDText = ""
        Me.LedIn.LEDValue = False
        Me.LedIn.Location = New System.Drawing.Point(108, 77)
        Me.LedIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedIn.Name = "LedIn"
        Me.LedIn.Size = New System.Drawing.Size(16, 16)
        Me.LedIn.TabIndex = 84
        Me.LedIn.Tooltip = ""
        '
        'LedRegErr
        '
        Me.LedRegErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRegErr.LEDColor = System.Drawing.Color.Red
        Me.LedRegErr.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRegErr.LEDText = ""
        Me.LedRegErr.LEDValue = False
        Me.LedRegErr.Location = New System.Drawing.Point(147, 68)
        Me.LedRegErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedRegErr.Name = "LedRegErr"
        Me.LedRegErr.Size = New System.Drawing.Size(48, 16)
        Me.LedRegErr.TabIndex = 81
        Me.LedRegErr.Tooltip = ""
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = "ERR"
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(464, 161)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = "LedErr"
        Me.LedErr.Size = New System.Drawing.Size(27, 16)
        Me.LedErr.TabIndex = 78
        Me.LedErr.Tooltip = ""
        '
        'LedStatHalt
        '
        Me.LedStatHalt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatHalt.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedStatHalt.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatHalt.LEDText = "HALT"
        Me.LedStatHalt.LEDValue = True
        Me.LedStatHalt.Location = New System.Drawing.Point(379, 52)
        Me.LedStatHalt.Margin = New System.Windows.Forms.Padding(0)
        Me.LedStatHalt.Name = "LedStatHalt"
        Me.LedStatHalt.Size = New System.Drawing.Size(28, 16)
        Me.LedStatHalt.TabIndex = 44
        Me.LedStatHalt.Tooltip = ""
        '
        'LedStatUp
        '
        Me.LedStatUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatUp.LEDColor = System.Drawing.Color.Lime
        Me.LedStatUp.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatUp.LEDText = "UPAKT"
        Me.LedStatUp.LEDValue = False
        Me.LedStatUp.Location = New System.Drawing.Point(379, 68)
        Me.LedStatUp.Margin = New System.Windows.Forms.Padding(0)
        Me.LedStatUp.Name = "LedStatUp"
        Me.LedStatUp.Size = New System.Drawing.Size(28, 16)
        Me.LedStatUp.TabIndex = 43
        Me.LedStatUp.Tooltip = ""
        '
        'LedStatDn
        '
        Me.LedStatDn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatDn.LEDColor = System.Drawing.Color.Lime
        Me.LedStatDn.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedStatDn.LEDText = "DNAKT"
        Me.LedStatDn.LEDValue = False
        Me.LedStatDn.Location = New System.Drawing.Point(379, 84)
        Me.LedStatDn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedStatDn.Name = "LedStatDn"
        Me.LedStatDn.Size = New System.Drawing.Size(28, 16)
        Me.LedStatDn.TabIndex = 42
        Me.LedStatDn.Tooltip = ""
        '
        'LedCtrl
        '
        Me.LedCtrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedCtrl.LEDColor = System.Drawing.Color.Lime
        Me.LedCtrl.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedCtrl.LEDText = "CTRL"
        Me.LedCtrl.LEDValue = False
        Me.LedCtrl.Location = New System.Drawing.Point(463, 140)
        Me.LedCtrl.Margin = New System.Windows.Forms.Padding(0)
        Me.LedCtrl.Name = "LedCtrl"
        Me.LedCtrl.Size = New System.Drawing.Size(27, 16)
        Me.LedCtrl.TabIndex = 28
        Me.LedCtrl.Tooltip = ""
        '
        'LedDataWrite
        '
        Me.LedDataWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataWrite.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataWrite.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataWrite.LEDText = ""
        Me.LedDataWrite.LEDValue = False
        Me.LedDataWrite.Location = New System.Drawing.Point(473, 80)
        Me.LedDataWrite.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataWrite.Name = "LedDataWrite"
        Me.LedDataWrite.Size = New System.Drawing.Size(16, 16)
        Me.LedDataWrite.TabIndex = 27
        Me.LedDataWrite.Tooltip = ""
        '
        'LedDataRead
        '
        Me.LedDataRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataRead.LEDColor = System.Drawing.Color.Yellow
        Me.LedDataRead.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedDataRead.LEDText = ""
        Me.LedDataRead.LEDValue = False
        Me.LedDataRead.Location = New System.Drawing.Point(473, 101)
        Me.LedDataRead.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDataRead.Name = "LedDataRead"
        Me.LedDataRead.Size = New System.Drawing.Size(16, 16)
        Me.LedDataRead.TabIndex = 26
        Me.LedDataRead.Tooltip = ""
        '
        'LedOut
        '
        Me.LedOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedOut.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOut.LEDText = ""
        Me.LedOut.LEDValue = False
        Me.LedOut.Location = New System.Drawing.Point(108, 108)
        Me.LedOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOut.Name = "LedOut"
        Me.LedOut.Size = New System.Drawing.Size(16, 16)
        Me.LedOut.TabIndex = 25
        Me.LedOut.Tooltip = ""
        '
        'ModulBackground1
        '
        Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground1.HouseBase = True
        Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground1.Name = "ModulBackground1"
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.StoreM
        Me.ModulBackground1.Size = New System.Drawing.Size(800, 195)
        Me.ModulBackground1.TabIndex = 55
        '
        'CBForcedSaveRestore
        '
        Me.CBForcedSaveRestore.AutoSize = True
        Me.CBForcedSaveRestore.BackColor = System.Drawing.Color.Gainsboro
        Me.CBForcedSaveRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBForcedSaveRestore.Location = New System.Drawing.Point(226, 154)
        Me.CBForcedSaveRestore.Name = "CBForcedSaveRestore"
        Me.CBForcedSaveRestore.Size = New System.Drawing.Size(57, 16)
        Me.CBForcedSaveRestore.TabIndex = 103
        Me.CBForcedSaveRestore.Text = "Restore"
        Me.CBForcedSaveRestore.UseVisualStyleBackColor = False
        '
        'CBForceDn
        '
        Me.CBForceDn.AutoSize = True
        Me.CBForceDn.BackColor = System.Drawing.Color.Gainsboro
        Me.CBForceDn.Location = New System.Drawing.Point(226, 140)
        Me.CBForceDn.Name = "CBForceDn"
        Me.CBForceDn.Size = New System.Drawing.Size(36, 17)
        Me.CBForceDn.TabIndex = 102
        Me.CBForceDn.Text = "Dn"
        Me.CBForceDn.UseVisualStyleBackColor = False
        '
        'CBForceUp
        '
        Me.CBForceUp.AutoSize = True
        Me.CBForceUp.BackColor = System.Drawing.Color.Gainsboro
        Me.CBForceUp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBForceUp.Location = New System.Drawing.Point(256, 140)
        Me.CBForceUp.Name = "CBForceUp"
        Me.CBForceUp.Size = New System.Drawing.Size(66, 17)
        Me.CBForceUp.TabIndex = 101
        Me.CBForceUp.Text = "Up Force"
        Me.CBForceUp.UseVisualStyleBackColor = False
        '
        'RenleVexTS_Store_Smpl_A
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CBForcedSaveRestore)
        Me.Controls.Add(Me.CBForceDn)
        Me.Controls.Add(Me.CBForceUp)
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
        Me.Name = "RenleVexTS_Store_Smpl_A"
        Me.Size = New System.Drawing.Size(800, 195)
        Me.Panel1.ResumeLayout(False)
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SigUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SigDn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
