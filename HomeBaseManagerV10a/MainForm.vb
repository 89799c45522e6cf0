Imports Runtime.ProtectedLoader

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " From Windows-Forms generated Code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.StatusBarMain = New System.Windows.Forms.StatusBar
        Me.StatusBarPanelMain = New System.Windows.Forms.StatusBarPanel
        Me.ILTabs = New System.Windows.Forms.ImageList(Me.components)
        Me.TabBrowser = New System.Windows.Forms.TabPage
        Me.PanelBrowser1 = New Browser.PanelBrowser
        Me.TabInterfaces = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabGround = New System.Windows.Forms.TabPage
        Me.GroundTab = New System.Windows.Forms.TabControl
        Me.Ground_Julian = New System.Windows.Forms.TabPage
        Me.Ground_Page1 = New System.Windows.Forms.TabPage
        Me.Ground_eHomeServer = New System.Windows.Forms.TabPage
        Me.Ground_Page2 = New System.Windows.Forms.TabPage
        Me.Ground_Presente = New System.Windows.Forms.TabPage
        Me.Ground_Status = New System.Windows.Forms.TabPage
        Me.Ground_Page3 = New System.Windows.Forms.TabPage
        Me.Ground_SONOserver = New System.Windows.Forms.TabPage
        Me.Ground_Page4 = New System.Windows.Forms.TabPage
        Me.Ground_Page5 = New System.Windows.Forms.TabPage
        Me.Ground_Page6 = New System.Windows.Forms.TabPage
        Me.Ground_Page7 = New System.Windows.Forms.TabPage
        Me.Ground_Visi = New System.Windows.Forms.TabPage
        Me.TabService = New System.Windows.Forms.TabPage
        Me.ServicePanel = New System.Windows.Forms.Panel
        Me.TxProcessLog = New System.Windows.Forms.TextBox
        Me.SystemPerformancePanel1 = New HouseBaseSystem.SystemPerformancePanel
        Me.DataPerformancePanel1 = New HouseBaseSystem.DataPerformancePanel
        Me.BackupManuell = New System.Windows.Forms.Button
        Me.BackupInterval = New System.Windows.Forms.NumericUpDown
        Me.LbBackupInterval = New System.Windows.Forms.Label
        Me.BackupHour = New System.Windows.Forms.NumericUpDown
        Me.BackupMin = New System.Windows.Forms.NumericUpDown
        Me.LbServiceTitle = New System.Windows.Forms.Label
        Me.LEDFehler = New InterfacesAndClasses.LED
        Me.LedBackupBusy = New InterfacesAndClasses.LED
        Me.LedBackupFertig = New InterfacesAndClasses.LED
        Me.BtBackupPath = New System.Windows.Forms.Button
        Me.LbBackupCaption = New System.Windows.Forms.Label
        Me.PicBackup = New System.Windows.Forms.PictureBox
        Me.LbBackupTime = New System.Windows.Forms.Label
        Me.LbBackupPath = New System.Windows.Forms.Label
        Me.TxStatus = New System.Windows.Forms.Label
        Me.TabStatus = New System.Windows.Forms.TabPage
        Me.MainTab = New System.Windows.Forms.TabControl
        Me.TabLog = New System.Windows.Forms.TabPage
        Me.LogMainPanel1 = New Log.LogMainPanel
        Me.TopPanel = New System.Windows.Forms.Panel
        Me.BtTop = New System.Windows.Forms.Button
        Me.Teaser = New System.Windows.Forms.PictureBox
        Me.CBErrBeep = New System.Windows.Forms.CheckBox
        Me.ILApp = New System.Windows.Forms.ImageList(Me.components)
        Me.CBErrInfo = New System.Windows.Forms.CheckBox
        Me.LEDMainErr = New InterfacesAndClasses.LED
        Me.CtrlTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BackupBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.BackupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ServiceTimer = New System.Timers.Timer
        CType(Me.StatusBarPanelMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBrowser.SuspendLayout()
        Me.TabInterfaces.SuspendLayout()
        Me.TabGround.SuspendLayout()
        Me.GroundTab.SuspendLayout()
        Me.TabService.SuspendLayout()
        Me.ServicePanel.SuspendLayout()
        CType(Me.BackupInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackupHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackupMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTab.SuspendLayout()
        Me.TabLog.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        CType(Me.Teaser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusBarMain
        '
        Me.StatusBarMain.Location = New System.Drawing.Point(0, 710)
        Me.StatusBarMain.Name = NativeLoader.DecryptString(272)
        Me.StatusBarMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelMain})
        Me.StatusBarMain.ShowPanels = True
        Me.StatusBarMain.Size = New System.Drawing.Size(1016, 24)
        Me.StatusBarMain.TabIndex = 1
        Me.StatusBarMain.Text = NativeLoader.DecryptString(296)
        '
        'StatusBarPanelMain
        '
        Me.StatusBarPanelMain.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanelMain.Name = NativeLoader.DecryptString(320)
        Me.StatusBarPanelMain.Text = NativeLoader.DecryptString(354)
        Me.StatusBarPanelMain.Width = 999
        '
        'ILTabs
        '
        Me.ILTabs.ImageStream = CType(resources.GetObject(NativeLoader.DecryptString(370)), System.Windows.Forms.ImageListStreamer)
        Me.ILTabs.TransparentColor = System.Drawing.Color.Transparent
        ' The images are not in the tree and their keys are hidden: blank placeholders stand in.
        If Me.ILTabs.Images.Count = 0 Then Me.ILTabs.Images.AddRange(Enumerable.Repeat(Of System.Drawing.Image)(New System.Drawing.Bitmap(16, 16), 25).ToArray())
        Me.ILTabs.Images.SetKeyName(0, "")
        Me.ILTabs.Images.SetKeyName(1, "")
        Me.ILTabs.Images.SetKeyName(2, "")
        Me.ILTabs.Images.SetKeyName(3, "")
        Me.ILTabs.Images.SetKeyName(4, "")
        Me.ILTabs.Images.SetKeyName(5, "")
        Me.ILTabs.Images.SetKeyName(6, "")
        Me.ILTabs.Images.SetKeyName(7, "")
        Me.ILTabs.Images.SetKeyName(8, "")
        Me.ILTabs.Images.SetKeyName(9, NativeLoader.DecryptString(422))
        Me.ILTabs.Images.SetKeyName(10, NativeLoader.DecryptString(452))
        Me.ILTabs.Images.SetKeyName(11, NativeLoader.DecryptString(480))
        Me.ILTabs.Images.SetKeyName(12, NativeLoader.DecryptString(514))
        Me.ILTabs.Images.SetKeyName(13, NativeLoader.DecryptString(550))
        Me.ILTabs.Images.SetKeyName(14, NativeLoader.DecryptString(588))
        Me.ILTabs.Images.SetKeyName(15, NativeLoader.DecryptString(618))
        Me.ILTabs.Images.SetKeyName(16, NativeLoader.DecryptString(652))
        Me.ILTabs.Images.SetKeyName(17, NativeLoader.DecryptString(684))
        Me.ILTabs.Images.SetKeyName(18, NativeLoader.DecryptString(722))
        Me.ILTabs.Images.SetKeyName(19, "")
        Me.ILTabs.Images.SetKeyName(20, NativeLoader.DecryptString(756))
        Me.ILTabs.Images.SetKeyName(21, NativeLoader.DecryptString(798))
        Me.ILTabs.Images.SetKeyName(22, NativeLoader.DecryptString(830))
        Me.ILTabs.Images.SetKeyName(23, NativeLoader.DecryptString(858))
        Me.ILTabs.Images.SetKeyName(24, NativeLoader.DecryptString(890))
        '
        'TabBrowser
        '
        Me.TabBrowser.Controls.Add(Me.PanelBrowser1)
        Me.TabBrowser.Location = New System.Drawing.Point(4, 24)
        Me.TabBrowser.Name = NativeLoader.DecryptString(924)
        Me.TabBrowser.Size = New System.Drawing.Size(1008, 650)
        Me.TabBrowser.TabIndex = 0
        Me.TabBrowser.Text = NativeLoader.DecryptString(948)
        '
        'PanelBrowser1
        '
        Me.PanelBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.PanelBrowser1.Name = NativeLoader.DecryptString(966)
        Me.PanelBrowser1.Size = New System.Drawing.Size(1008, 650)
        Me.PanelBrowser1.TabIndex = 0
        '
        'TabInterfaces
        '
        Me.TabInterfaces.Controls.Add(Me.TabControl1)
        Me.TabInterfaces.Location = New System.Drawing.Point(4, 24)
        Me.TabInterfaces.Name = NativeLoader.DecryptString(996)
        Me.TabInterfaces.Size = New System.Drawing.Size(1008, 650)
        Me.TabInterfaces.TabIndex = 2
        Me.TabInterfaces.Text = NativeLoader.DecryptString(1024)
        '
        'TabControl1
        '
        Me.TabControl1.CausesValidation = False
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.ILTabs
        Me.TabControl1.ItemSize = New System.Drawing.Size(100, 30)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = NativeLoader.DecryptString(1048)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1008, 650)
        Me.TabControl1.TabIndex = 0
        '
        'TabGround
        '
        Me.TabGround.Controls.Add(Me.GroundTab)
        Me.TabGround.Location = New System.Drawing.Point(4, 24)
        Me.TabGround.Name = NativeLoader.DecryptString(1078)
        Me.TabGround.Size = New System.Drawing.Size(1008, 650)
        Me.TabGround.TabIndex = 3
        Me.TabGround.Text = NativeLoader.DecryptString(1094)
        '
        'GroundTab
        '
        Me.GroundTab.Controls.Add(Me.Ground_Julian)
        Me.GroundTab.Controls.Add(Me.Ground_Page1)
        Me.GroundTab.Controls.Add(Me.Ground_eHomeServer)
        Me.GroundTab.Controls.Add(Me.Ground_Page2)
        Me.GroundTab.Controls.Add(Me.Ground_Presente)
        Me.GroundTab.Controls.Add(Me.Ground_Status)
        Me.GroundTab.Controls.Add(Me.Ground_Page3)
        Me.GroundTab.Controls.Add(Me.Ground_SONOserver)
        Me.GroundTab.Controls.Add(Me.Ground_Page4)
        Me.GroundTab.Controls.Add(Me.Ground_Page5)
        Me.GroundTab.Controls.Add(Me.Ground_Page6)
        Me.GroundTab.Controls.Add(Me.Ground_Page7)
        Me.GroundTab.Controls.Add(Me.Ground_Visi)
        Me.GroundTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroundTab.Font = New System.Drawing.Font(NativeLoader.DecryptString(1124), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroundTab.ItemSize = New System.Drawing.Size(180, 20)
        Me.GroundTab.Location = New System.Drawing.Point(0, 0)
        Me.GroundTab.Name = NativeLoader.DecryptString(1168)
        Me.GroundTab.SelectedIndex = 0
        Me.GroundTab.Size = New System.Drawing.Size(1008, 650)
        Me.GroundTab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.GroundTab.TabIndex = 0
        Me.GroundTab.Tag = ""
        '
        'Ground_Julian
        '
        Me.Ground_Julian.AutoScroll = True
        Me.Ground_Julian.ImageIndex = 2
        Me.Ground_Julian.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Julian.Name = NativeLoader.DecryptString(1194)
        Me.Ground_Julian.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Julian.TabIndex = 1
        Me.Ground_Julian.Text = NativeLoader.DecryptString(1224)
        Me.Ground_Julian.UseVisualStyleBackColor = True
        '
        'Ground_Page1
        '
        Me.Ground_Page1.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Page1.Name = NativeLoader.DecryptString(1254)
        Me.Ground_Page1.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Page1.TabIndex = 8
        Me.Ground_Page1.Text = NativeLoader.DecryptString(1292)
        Me.Ground_Page1.UseVisualStyleBackColor = True
        '
        'Ground_eHomeServer
        '
        Me.Ground_eHomeServer.ImageIndex = 6
        Me.Ground_eHomeServer.Location = New System.Drawing.Point(4, 24)
        Me.Ground_eHomeServer.Name = NativeLoader.DecryptString(1318)
        Me.Ground_eHomeServer.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_eHomeServer.TabIndex = 6
        Me.Ground_eHomeServer.Text = NativeLoader.DecryptString(1358)
        Me.Ground_eHomeServer.UseVisualStyleBackColor = True
        '
        'Ground_Page2
        '
        Me.Ground_Page2.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Page2.Name = NativeLoader.DecryptString(1388)
        Me.Ground_Page2.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Page2.TabIndex = 10
        Me.Ground_Page2.Text = NativeLoader.DecryptString(1416)
        Me.Ground_Page2.UseVisualStyleBackColor = True
        '
        'Ground_Presente
        '
        Me.Ground_Presente.ImageIndex = 3
        Me.Ground_Presente.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Presente.Name = NativeLoader.DecryptString(1430)
        Me.Ground_Presente.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Presente.TabIndex = 3
        Me.Ground_Presente.Text = NativeLoader.DecryptString(1464)
        Me.Ground_Presente.UseVisualStyleBackColor = True
        '
        'Ground_Status
        '
        Me.Ground_Status.ImageIndex = 2
        Me.Ground_Status.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Status.Name = NativeLoader.DecryptString(1512)
        Me.Ground_Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ground_Status.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Status.TabIndex = 2
        Me.Ground_Status.Text = NativeLoader.DecryptString(1542)
        Me.Ground_Status.UseVisualStyleBackColor = True
        '
        'Ground_Page3
        '
        Me.Ground_Page3.ImageIndex = 7
        Me.Ground_Page3.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Page3.Name = NativeLoader.DecryptString(1558)
        Me.Ground_Page3.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Page3.TabIndex = 7
        Me.Ground_Page3.Text = NativeLoader.DecryptString(1590)
        Me.Ground_Page3.UseVisualStyleBackColor = True
        '
        'Ground_SONOserver
        '
        Me.Ground_SONOserver.AutoScroll = True
        Me.Ground_SONOserver.BackColor = System.Drawing.Color.White
        Me.Ground_SONOserver.ImageIndex = 0
        Me.Ground_SONOserver.Location = New System.Drawing.Point(4, 24)
        Me.Ground_SONOserver.Name = NativeLoader.DecryptString(1610)
        Me.Ground_SONOserver.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_SONOserver.TabIndex = 0
        Me.Ground_SONOserver.Text = NativeLoader.DecryptString(1648)
        Me.Ground_SONOserver.UseVisualStyleBackColor = True
        '
        'Ground_Page4
        '
        Me.Ground_Page4.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Page4.Name = NativeLoader.DecryptString(1688)
        Me.Ground_Page4.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Page4.TabIndex = 9
        Me.Ground_Page4.Text = NativeLoader.DecryptString(1718)
        Me.Ground_Page4.UseVisualStyleBackColor = True
        '
        'Ground_Page5
        '
        Me.Ground_Page5.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Page5.Name = NativeLoader.DecryptString(1750)
        Me.Ground_Page5.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Page5.TabIndex = 13
        Me.Ground_Page5.Text = NativeLoader.DecryptString(1786)
        Me.Ground_Page5.UseVisualStyleBackColor = True
        '
        'Ground_Page6
        '
        Me.Ground_Page6.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Page6.Name = NativeLoader.DecryptString(1818)
        Me.Ground_Page6.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Page6.TabIndex = 11
        Me.Ground_Page6.Text = NativeLoader.DecryptString(1860)
        Me.Ground_Page6.UseVisualStyleBackColor = True
        '
        'Ground_Page7
        '
        Me.Ground_Page7.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Page7.Name = NativeLoader.DecryptString(1888)
        Me.Ground_Page7.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Page7.TabIndex = 12
        Me.Ground_Page7.Text = NativeLoader.DecryptString(1924)
        Me.Ground_Page7.UseVisualStyleBackColor = True
        '
        'Ground_Visi
        '
        Me.Ground_Visi.ImageIndex = 4
        Me.Ground_Visi.Location = New System.Drawing.Point(4, 24)
        Me.Ground_Visi.Name = NativeLoader.DecryptString(1946)
        Me.Ground_Visi.Size = New System.Drawing.Size(1000, 622)
        Me.Ground_Visi.TabIndex = 4
        Me.Ground_Visi.Text = NativeLoader.DecryptString(1972)
        Me.Ground_Visi.UseVisualStyleBackColor = True
        '
        'TabService
        '
        Me.TabService.Controls.Add(Me.ServicePanel)
        Me.TabService.Location = New System.Drawing.Point(4, 24)
        Me.TabService.Name = NativeLoader.DecryptString(2004)
        Me.TabService.Size = New System.Drawing.Size(1008, 650)
        Me.TabService.TabIndex = 4
        Me.TabService.Text = NativeLoader.DecryptString(2028)
        '
        'ServicePanel
        '
        Me.ServicePanel.AutoScroll = True
        Me.ServicePanel.AutoScrollMinSize = New System.Drawing.Size(0, 1700)
        Me.ServicePanel.Controls.Add(Me.TxProcessLog)
        Me.ServicePanel.Controls.Add(Me.SystemPerformancePanel1)
        Me.ServicePanel.Controls.Add(Me.DataPerformancePanel1)
        Me.ServicePanel.Controls.Add(Me.BackupManuell)
        Me.ServicePanel.Controls.Add(Me.BackupInterval)
        Me.ServicePanel.Controls.Add(Me.LbBackupInterval)
        Me.ServicePanel.Controls.Add(Me.BackupHour)
        Me.ServicePanel.Controls.Add(Me.BackupMin)
        Me.ServicePanel.Controls.Add(Me.LbServiceTitle)
        Me.ServicePanel.Controls.Add(Me.LEDFehler)
        Me.ServicePanel.Controls.Add(Me.LedBackupBusy)
        Me.ServicePanel.Controls.Add(Me.LedBackupFertig)
        Me.ServicePanel.Controls.Add(Me.BtBackupPath)
        Me.ServicePanel.Controls.Add(Me.LbBackupCaption)
        Me.ServicePanel.Controls.Add(Me.PicBackup)
        Me.ServicePanel.Controls.Add(Me.LbBackupTime)
        Me.ServicePanel.Controls.Add(Me.LbBackupPath)
        Me.ServicePanel.Controls.Add(Me.TxStatus)
        Me.ServicePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServicePanel.Location = New System.Drawing.Point(0, 0)
        Me.ServicePanel.Name = NativeLoader.DecryptString(2044)
        Me.ServicePanel.Size = New System.Drawing.Size(1008, 650)
        Me.ServicePanel.TabIndex = 0
        '
        'TxProcessLog
        '
        Me.TxProcessLog.BackColor = System.Drawing.SystemColors.Control
        Me.TxProcessLog.Font = New System.Drawing.Font(NativeLoader.DecryptString(2072), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxProcessLog.Location = New System.Drawing.Point(264, 36)
        Me.TxProcessLog.Multiline = True
        Me.TxProcessLog.Name = NativeLoader.DecryptString(2116)
        Me.TxProcessLog.ReadOnly = True
        Me.TxProcessLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxProcessLog.Size = New System.Drawing.Size(364, 164)
        Me.TxProcessLog.TabIndex = 18
        Me.TxProcessLog.Text = NativeLoader.DecryptString(2144)
        '
        'SystemPerformancePanel1
        '
        Me.SystemPerformancePanel1.BackColor = System.Drawing.SystemColors.Control
        Me.SystemPerformancePanel1.Location = New System.Drawing.Point(0, 536)
        Me.SystemPerformancePanel1.Name = NativeLoader.DecryptString(2164)
        Me.SystemPerformancePanel1.Size = New System.Drawing.Size(980, 360)
        Me.SystemPerformancePanel1.TabIndex = 17
        '
        'DataPerformancePanel1
        '
        Me.DataPerformancePanel1.BackColor = System.Drawing.SystemColors.Control
        Me.DataPerformancePanel1.Location = New System.Drawing.Point(0, 208)
        Me.DataPerformancePanel1.Name = NativeLoader.DecryptString(2214)
        Me.DataPerformancePanel1.Size = New System.Drawing.Size(984, 328)
        Me.DataPerformancePanel1.TabIndex = 16
        '
        'BackupManuell
        '
        Me.BackupManuell.Enabled = False
        Me.BackupManuell.Location = New System.Drawing.Point(888, 160)
        Me.BackupManuell.Name = NativeLoader.DecryptString(2260)
        Me.BackupManuell.Size = New System.Drawing.Size(88, 32)
        Me.BackupManuell.TabIndex = 15
        Me.BackupManuell.Text = NativeLoader.DecryptString(2290)
        '
        'BackupInterval
        '
        Me.BackupInterval.Location = New System.Drawing.Point(936, 88)
        Me.BackupInterval.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.BackupInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.BackupInterval.Name = NativeLoader.DecryptString(2324)
        Me.BackupInterval.Size = New System.Drawing.Size(40, 20)
        Me.BackupInterval.TabIndex = 13
        Me.BackupInterval.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'LbBackupInterval
        '
        Me.LbBackupInterval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbBackupInterval.Location = New System.Drawing.Point(640, 88)
        Me.LbBackupInterval.Name = NativeLoader.DecryptString(2356)
        Me.LbBackupInterval.Size = New System.Drawing.Size(336, 20)
        Me.LbBackupInterval.TabIndex = 12
        Me.LbBackupInterval.Text = NativeLoader.DecryptString(2372)
        '
        'BackupHour
        '
        Me.BackupHour.Location = New System.Drawing.Point(896, 64)
        Me.BackupHour.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.BackupHour.Name = NativeLoader.DecryptString(2422)
        Me.BackupHour.Size = New System.Drawing.Size(40, 20)
        Me.BackupHour.TabIndex = 10
        Me.BackupHour.Value = New Decimal(New Integer() {23, 0, 0, 0})
        '
        'BackupMin
        '
        Me.BackupMin.Location = New System.Drawing.Point(936, 64)
        Me.BackupMin.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.BackupMin.Name = NativeLoader.DecryptString(2446)
        Me.BackupMin.Size = New System.Drawing.Size(40, 20)
        Me.BackupMin.TabIndex = 9
        Me.BackupMin.Value = New Decimal(New Integer() {54, 0, 0, 0})
        '
        'LbServiceTitle
        '
        Me.LbServiceTitle.BackColor = System.Drawing.Color.Silver
        Me.LbServiceTitle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LbServiceTitle.Font = New System.Drawing.Font(NativeLoader.DecryptString(2468), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbServiceTitle.Location = New System.Drawing.Point(9, 8)
        Me.LbServiceTitle.Name = NativeLoader.DecryptString(2482)
        Me.LbServiceTitle.Size = New System.Drawing.Size(975, 20)
        Me.LbServiceTitle.TabIndex = 8
        Me.LbServiceTitle.Text = NativeLoader.DecryptString(2498)
        '
        'LEDFehler
        '
        Me.LEDFehler.Font = New System.Drawing.Font(NativeLoader.DecryptString(2514), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEDFehler.LEDColor = System.Drawing.Color.Red
        Me.LEDFehler.LEDFont = New System.Drawing.Font(NativeLoader.DecryptString(2558), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEDFehler.LEDText = NativeLoader.DecryptString(2572)
        Me.LEDFehler.LEDValue = False
        Me.LEDFehler.Location = New System.Drawing.Point(200, 145)
        Me.LEDFehler.Margin = New System.Windows.Forms.Padding(0)
        Me.LEDFehler.Name = NativeLoader.DecryptString(2588)
        Me.LEDFehler.Size = New System.Drawing.Size(54, 54)
        Me.LEDFehler.TabIndex = 6
        Me.LEDFehler.Tooltip = ""
        '
        'LedBackupBusy
        '
        Me.LedBackupBusy.Font = New System.Drawing.Font(NativeLoader.DecryptString(2610), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBackupBusy.LEDColor = System.Drawing.Color.Yellow
        Me.LedBackupBusy.LEDFont = New System.Drawing.Font(NativeLoader.DecryptString(2654), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBackupBusy.LEDText = NativeLoader.DecryptString(2668)
        Me.LedBackupBusy.LEDValue = False
        Me.LedBackupBusy.Location = New System.Drawing.Point(200, 90)
        Me.LedBackupBusy.Margin = New System.Windows.Forms.Padding(0)
        Me.LedBackupBusy.Name = NativeLoader.DecryptString(2696)
        Me.LedBackupBusy.Size = New System.Drawing.Size(54, 54)
        Me.LedBackupBusy.TabIndex = 5
        Me.LedBackupBusy.Tooltip = ""
        '
        'LedBackupFertig
        '
        Me.LedBackupFertig.Font = New System.Drawing.Font(NativeLoader.DecryptString(2728), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBackupFertig.LEDColor = System.Drawing.Color.Lime
        Me.LedBackupFertig.LEDFont = New System.Drawing.Font(NativeLoader.DecryptString(2772), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBackupFertig.LEDText = NativeLoader.DecryptString(2816)
        Me.LedBackupFertig.LEDValue = True
        Me.LedBackupFertig.Location = New System.Drawing.Point(200, 36)
        Me.LedBackupFertig.Margin = New System.Windows.Forms.Padding(0)
        Me.LedBackupFertig.Name = NativeLoader.DecryptString(2846)
        Me.LedBackupFertig.Size = New System.Drawing.Size(54, 54)
        Me.LedBackupFertig.TabIndex = 4
        Me.LedBackupFertig.Tooltip = ""
        '
        'BtBackupPath
        '
        Me.BtBackupPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtBackupPath.Location = New System.Drawing.Point(952, 112)
        Me.BtBackupPath.Name = NativeLoader.DecryptString(2880)
        Me.BtBackupPath.Size = New System.Drawing.Size(24, 20)
        Me.BtBackupPath.TabIndex = 3
        Me.BtBackupPath.Text = NativeLoader.DecryptString(2908)
        '
        'LbBackupCaption
        '
        Me.LbBackupCaption.Font = New System.Drawing.Font(NativeLoader.DecryptString(2918), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbBackupCaption.Location = New System.Drawing.Point(8, 136)
        Me.LbBackupCaption.Name = NativeLoader.DecryptString(2962)
        Me.LbBackupCaption.Size = New System.Drawing.Size(168, 64)
        Me.LbBackupCaption.TabIndex = 2
        Me.LbBackupCaption.Text = NativeLoader.DecryptString(2986)
        Me.LbBackupCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicBackup
        '
        Me.PicBackup.Image = CType(resources.GetObject(NativeLoader.DecryptString(2996)), System.Drawing.Image)
        Me.PicBackup.Location = New System.Drawing.Point(40, 56)
        Me.PicBackup.Name = NativeLoader.DecryptString(3034)
        Me.PicBackup.Size = New System.Drawing.Size(112, 96)
        Me.PicBackup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBackup.TabIndex = 1
        Me.PicBackup.TabStop = False
        '
        'LbBackupTime
        '
        Me.LbBackupTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbBackupTime.Location = New System.Drawing.Point(640, 64)
        Me.LbBackupTime.Name = NativeLoader.DecryptString(3060)
        Me.LbBackupTime.Size = New System.Drawing.Size(336, 20)
        Me.LbBackupTime.TabIndex = 11
        Me.LbBackupTime.Text = NativeLoader.DecryptString(3076)
        '
        'LbBackupPath
        '
        Me.LbBackupPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbBackupPath.Location = New System.Drawing.Point(640, 112)
        Me.LbBackupPath.Name = NativeLoader.DecryptString(3114)
        Me.LbBackupPath.Size = New System.Drawing.Size(336, 20)
        Me.LbBackupPath.TabIndex = 14
        Me.LbBackupPath.Text = NativeLoader.DecryptString(3130)
        '
        'TxStatus
        '
        Me.TxStatus.BackColor = System.Drawing.SystemColors.Control
        Me.TxStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxStatus.Font = New System.Drawing.Font(NativeLoader.DecryptString(3150), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxStatus.Location = New System.Drawing.Point(640, 36)
        Me.TxStatus.Name = NativeLoader.DecryptString(3194)
        Me.TxStatus.Size = New System.Drawing.Size(336, 22)
        Me.TxStatus.TabIndex = 14
        Me.TxStatus.Text = NativeLoader.DecryptString(3214)
        Me.TxStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabStatus
        '
        Me.TabStatus.AutoScroll = True
        Me.TabStatus.AutoScrollMinSize = New System.Drawing.Size(0, 1000)
        Me.TabStatus.Location = New System.Drawing.Point(4, 24)
        Me.TabStatus.Name = NativeLoader.DecryptString(3230)
        Me.TabStatus.Size = New System.Drawing.Size(1008, 650)
        Me.TabStatus.TabIndex = 1
        Me.TabStatus.Text = NativeLoader.DecryptString(3252)
        '
        'MainTab
        '
        Me.MainTab.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.MainTab.Controls.Add(Me.TabBrowser)
        Me.MainTab.Controls.Add(Me.TabInterfaces)
        Me.MainTab.Controls.Add(Me.TabGround)
        Me.MainTab.Controls.Add(Me.TabService)
        Me.MainTab.Controls.Add(Me.TabStatus)
        Me.MainTab.Controls.Add(Me.TabLog)
        Me.MainTab.ItemSize = New System.Drawing.Size(100, 20)
        Me.MainTab.Location = New System.Drawing.Point(0, 32)
        Me.MainTab.Name = NativeLoader.DecryptString(3268)
        Me.MainTab.SelectedIndex = 0
        Me.MainTab.Size = New System.Drawing.Size(1016, 678)
        Me.MainTab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MainTab.TabIndex = 0
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.LogMainPanel1)
        Me.TabLog.Location = New System.Drawing.Point(4, 24)
        Me.TabLog.Name = NativeLoader.DecryptString(3286)
        Me.TabLog.Size = New System.Drawing.Size(1008, 650)
        Me.TabLog.TabIndex = 5
        Me.TabLog.Text = NativeLoader.DecryptString(3302)
        '
        'LogMainPanel1
        '
        Me.LogMainPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogMainPanel1.Location = New System.Drawing.Point(0, 0)
        Me.LogMainPanel1.Name = NativeLoader.DecryptString(3312)
        Me.LogMainPanel1.Size = New System.Drawing.Size(1008, 650)
        Me.LogMainPanel1.TabIndex = 0
        '
        'TopPanel
        '
        Me.TopPanel.BackColor = System.Drawing.Color.White
        Me.TopPanel.Controls.Add(Me.BtTop)
        Me.TopPanel.Controls.Add(Me.Teaser)
        Me.TopPanel.Controls.Add(Me.CBErrBeep)
        Me.TopPanel.Controls.Add(Me.CBErrInfo)
        Me.TopPanel.Controls.Add(Me.LEDMainErr)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = NativeLoader.DecryptString(3342)
        Me.TopPanel.Size = New System.Drawing.Size(1016, 30)
        Me.TopPanel.TabIndex = 2
        '
        'BtTop
        '
        Me.BtTop.BackColor = System.Drawing.Color.Gray
        Me.BtTop.Font = New System.Drawing.Font(NativeLoader.DecryptString(3362), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtTop.Location = New System.Drawing.Point(840, 3)
        Me.BtTop.Name = NativeLoader.DecryptString(3406)
        Me.BtTop.Size = New System.Drawing.Size(54, 24)
        Me.BtTop.TabIndex = 7
        Me.BtTop.Text = NativeLoader.DecryptString(3420)
        Me.BtTop.UseCompatibleTextRendering = True
        Me.BtTop.UseVisualStyleBackColor = False
        '
        'Teaser
        '
        Me.Teaser.Image = CType(resources.GetObject(NativeLoader.DecryptString(3430)), System.Drawing.Image)
        Me.Teaser.Location = New System.Drawing.Point(0, 0)
        Me.Teaser.Name = NativeLoader.DecryptString(3458)
        Me.Teaser.Size = New System.Drawing.Size(600, 30)
        Me.Teaser.TabIndex = 6
        Me.Teaser.TabStop = False
        '
        'CBErrBeep
        '
        Me.CBErrBeep.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBErrBeep.BackColor = System.Drawing.Color.DarkRed
        Me.CBErrBeep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBErrBeep.ImageIndex = 1
        Me.CBErrBeep.ImageList = Me.ILApp
        Me.CBErrBeep.Location = New System.Drawing.Point(900, 3)
        Me.CBErrBeep.Name = NativeLoader.DecryptString(3474)
        Me.CBErrBeep.Size = New System.Drawing.Size(28, 24)
        Me.CBErrBeep.TabIndex = 4
        Me.CBErrBeep.UseVisualStyleBackColor = False
        '
        'ILApp
        '
        Me.ILApp.ImageStream = CType(resources.GetObject(NativeLoader.DecryptString(3496)), System.Windows.Forms.ImageListStreamer)
        Me.ILApp.TransparentColor = System.Drawing.Color.Transparent
        ' The images are not in the tree and their keys are hidden: blank placeholders stand in.
        If Me.ILApp.Images.Count = 0 Then Me.ILApp.Images.AddRange(Enumerable.Repeat(Of System.Drawing.Image)(New System.Drawing.Bitmap(16, 16), 2).ToArray())
        Me.ILApp.Images.SetKeyName(0, "")
        Me.ILApp.Images.SetKeyName(1, "")
        '
        'CBErrInfo
        '
        Me.CBErrInfo.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBErrInfo.BackColor = System.Drawing.Color.DarkRed
        Me.CBErrInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBErrInfo.ImageIndex = 0
        Me.CBErrInfo.ImageList = Me.ILApp
        Me.CBErrInfo.Location = New System.Drawing.Point(928, 3)
        Me.CBErrInfo.Name = NativeLoader.DecryptString(3534)
        Me.CBErrInfo.Size = New System.Drawing.Size(28, 24)
        Me.CBErrInfo.TabIndex = 3
        Me.CBErrInfo.UseVisualStyleBackColor = False
        '
        'LEDMainErr
        '
        Me.LEDMainErr.Font = New System.Drawing.Font(NativeLoader.DecryptString(3556), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEDMainErr.LEDColor = System.Drawing.Color.Red
        Me.LEDMainErr.LEDFont = New System.Drawing.Font(NativeLoader.DecryptString(3600), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEDMainErr.LEDText = NativeLoader.DecryptString(3644)
        Me.LEDMainErr.LEDValue = False
        Me.LEDMainErr.Location = New System.Drawing.Point(956, 3)
        Me.LEDMainErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LEDMainErr.Name = NativeLoader.DecryptString(3654)
        Me.LEDMainErr.Size = New System.Drawing.Size(56, 24)
        Me.LEDMainErr.TabIndex = 0
        Me.LEDMainErr.Tooltip = ""
        '
        'CtrlTimer
        '
        Me.CtrlTimer.Enabled = True
        Me.CtrlTimer.Interval = 1000
        '
        'BackupTimer
        '
        Me.BackupTimer.Enabled = True
        Me.BackupTimer.Interval = 5000
        '
        'CheckTimer
        '
        Me.CheckTimer.Interval = 100000
        '
        'ServiceTimer
        '
        Me.ServiceTimer.Interval = 10000.0R
        '
        'MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.MainTab)
        Me.Controls.Add(Me.StatusBarMain)
        Me.Controls.Add(Me.TopPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject(NativeLoader.DecryptString(3678)), System.Drawing.Icon)
        Me.Name = NativeLoader.DecryptString(3702)
        Me.Text = NativeLoader.DecryptString(3722)
        CType(Me.StatusBarPanelMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBrowser.ResumeLayout(False)
        Me.TabInterfaces.ResumeLayout(False)
        Me.TabGround.ResumeLayout(False)
        Me.GroundTab.ResumeLayout(False)
        Me.TabService.ResumeLayout(False)
        Me.ServicePanel.ResumeLayout(False)
        Me.ServicePanel.PerformLayout()
        CType(Me.BackupInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackupHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackupMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTab.ResumeLayout(False)
        Me.TabLog.ResumeLayout(False)
        Me.TopPanel.ResumeLayout(False)
        CType(Me.Teaser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
