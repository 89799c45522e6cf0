<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormWebPanel
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormWebPanel))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.InfoBox = New System.Windows.Forms.Label()
        Me.DialPanel = New System.Windows.Forms.Panel()
        Me.DialDispl = New System.Windows.Forms.Button()
        Me.Dial3 = New System.Windows.Forms.Button()
        Me.Dial2 = New System.Windows.Forms.Button()
        Me.Dial1 = New System.Windows.Forms.Button()
        Me.Dial6 = New System.Windows.Forms.Button()
        Me.Dial5 = New System.Windows.Forms.Button()
        Me.Dial4 = New System.Windows.Forms.Button()
        Me.Dial9 = New System.Windows.Forms.Button()
        Me.Dial8 = New System.Windows.Forms.Button()
        Me.DialC = New System.Windows.Forms.Button()
        Me.ImageListPhone = New System.Windows.Forms.ImageList(Me.components)
        Me.DialOK = New System.Windows.Forms.Button()
        Me.Dial7 = New System.Windows.Forms.Button()
        Me.Dial0 = New System.Windows.Forms.Button()
        Me.LEDError = New System.Windows.Forms.Label()
        Me.BtTelephone = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.VAXSIPUserAgentOCX = New AxMiriTra.AxZalvinorSIPUserAgentOCX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtClose = New System.Windows.Forms.Button()
        Me.BtExpand = New System.Windows.Forms.Button()
        Me.BtBoot2 = New System.Windows.Forms.Button()
        Me.CtrlPanel = New System.Windows.Forms.Panel()
        Me.BtInfo = New System.Windows.Forms.Button()
        Me.BtCall = New System.Windows.Forms.Button()
        Me.BtURL = New System.Windows.Forms.Button()
        Me.BtReduce = New System.Windows.Forms.Button()
        Me.BtBoot = New System.Windows.Forms.Button()
        Me.BtKeyboard = New System.Windows.Forms.Button()
        Me.BtTop = New System.Windows.Forms.Button()
        Me.BtStop = New System.Windows.Forms.Button()
        Me.BtRefresh = New System.Windows.Forms.Button()
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BootTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PeriodicTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RingTimer = New System.Windows.Forms.Timer(Me.components)
        Me.AutoBootTimer = New System.Windows.Forms.Timer(Me.components)
        Me.InfoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.DialPanel.SuspendLayout()
        CType(Me.VAXSIPUserAgentOCX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CtrlPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.InfoBox)
        Me.Panel1.Controls.Add(Me.DialPanel)
        Me.Panel1.Controls.Add(Me.LEDError)
        Me.Panel1.Controls.Add(Me.BtTelephone)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.VAXSIPUserAgentOCX)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.BtClose)
        Me.Panel1.Controls.Add(Me.BtExpand)
        Me.Panel1.Controls.Add(Me.BtBoot2)
        Me.Panel1.Controls.Add(Me.CtrlPanel)
        Me.Panel1.Controls.Add(Me.WebBrowser)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(655, 359)
        Me.Panel1.TabIndex = 0
        '
        'InfoBox
        '
        Me.InfoBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InfoBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoBox.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.InfoBox.Location = New System.Drawing.Point(129, 260)
        Me.InfoBox.Margin = New System.Windows.Forms.Padding(15)
        Me.InfoBox.Name = "InfoBox"
        Me.InfoBox.Padding = New System.Windows.Forms.Padding(10)
        Me.InfoBox.Size = New System.Drawing.Size(208, 67)
        Me.InfoBox.TabIndex = 17
        Me.InfoBox.Text = "Label1"
        Me.InfoBox.Visible = False
        '
        'DialPanel
        '
        Me.DialPanel.BackColor = System.Drawing.Color.Gray
        Me.DialPanel.Controls.Add(Me.DialDispl)
        Me.DialPanel.Controls.Add(Me.Dial3)
        Me.DialPanel.Controls.Add(Me.Dial2)
        Me.DialPanel.Controls.Add(Me.Dial1)
        Me.DialPanel.Controls.Add(Me.Dial6)
        Me.DialPanel.Controls.Add(Me.Dial5)
        Me.DialPanel.Controls.Add(Me.Dial4)
        Me.DialPanel.Controls.Add(Me.Dial9)
        Me.DialPanel.Controls.Add(Me.Dial8)
        Me.DialPanel.Controls.Add(Me.DialC)
        Me.DialPanel.Controls.Add(Me.DialOK)
        Me.DialPanel.Controls.Add(Me.Dial7)
        Me.DialPanel.Controls.Add(Me.Dial0)
        Me.DialPanel.ForeColor = System.Drawing.Color.Silver
        Me.DialPanel.Location = New System.Drawing.Point(425, 91)
        Me.DialPanel.Name = "DialPanel"
        Me.DialPanel.Size = New System.Drawing.Size(145, 236)
        Me.DialPanel.TabIndex = 16
        Me.DialPanel.Visible = False
        '
        'DialDispl
        '
        Me.DialDispl.BackColor = System.Drawing.Color.DarkGray
        Me.DialDispl.Enabled = False
        Me.DialDispl.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.DialDispl.FlatAppearance.BorderSize = 0
        Me.DialDispl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DialDispl.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DialDispl.ForeColor = System.Drawing.Color.Silver
        Me.DialDispl.ImageIndex = 0
        Me.DialDispl.Location = New System.Drawing.Point(3, 3)
        Me.DialDispl.Name = "DialDispl"
        Me.DialDispl.Size = New System.Drawing.Size(138, 36)
        Me.DialDispl.TabIndex = 27
        Me.DialDispl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DialDispl.UseVisualStyleBackColor = False
        '
        'Dial3
        '
        Me.Dial3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial3.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial3.FlatAppearance.BorderSize = 0
        Me.Dial3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial3.ForeColor = System.Drawing.Color.Silver
        Me.Dial3.ImageIndex = 0
        Me.Dial3.Location = New System.Drawing.Point(99, 45)
        Me.Dial3.Name = "Dial3"
        Me.Dial3.Size = New System.Drawing.Size(42, 42)
        Me.Dial3.TabIndex = 26
        Me.Dial3.Text = "3"
        Me.Dial3.UseVisualStyleBackColor = False
        '
        'Dial2
        '
        Me.Dial2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial2.FlatAppearance.BorderSize = 0
        Me.Dial2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial2.ForeColor = System.Drawing.Color.Silver
        Me.Dial2.ImageIndex = 0
        Me.Dial2.Location = New System.Drawing.Point(51, 45)
        Me.Dial2.Name = "Dial2"
        Me.Dial2.Size = New System.Drawing.Size(42, 42)
        Me.Dial2.TabIndex = 25
        Me.Dial2.Text = "2"
        Me.Dial2.UseVisualStyleBackColor = False
        '
        'Dial1
        '
        Me.Dial1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial1.FlatAppearance.BorderSize = 0
        Me.Dial1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial1.ForeColor = System.Drawing.Color.Silver
        Me.Dial1.ImageIndex = 0
        Me.Dial1.Location = New System.Drawing.Point(3, 45)
        Me.Dial1.Name = "Dial1"
        Me.Dial1.Size = New System.Drawing.Size(42, 42)
        Me.Dial1.TabIndex = 24
        Me.Dial1.Text = "1"
        Me.Dial1.UseVisualStyleBackColor = False
        '
        'Dial6
        '
        Me.Dial6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial6.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial6.FlatAppearance.BorderSize = 0
        Me.Dial6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial6.ForeColor = System.Drawing.Color.Silver
        Me.Dial6.ImageIndex = 0
        Me.Dial6.Location = New System.Drawing.Point(99, 93)
        Me.Dial6.Name = "Dial6"
        Me.Dial6.Size = New System.Drawing.Size(42, 42)
        Me.Dial6.TabIndex = 23
        Me.Dial6.Text = "6"
        Me.Dial6.UseVisualStyleBackColor = False
        '
        'Dial5
        '
        Me.Dial5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial5.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial5.FlatAppearance.BorderSize = 0
        Me.Dial5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial5.ForeColor = System.Drawing.Color.Silver
        Me.Dial5.ImageIndex = 0
        Me.Dial5.Location = New System.Drawing.Point(51, 93)
        Me.Dial5.Name = "Dial5"
        Me.Dial5.Size = New System.Drawing.Size(42, 42)
        Me.Dial5.TabIndex = 22
        Me.Dial5.Text = "5"
        Me.Dial5.UseVisualStyleBackColor = False
        '
        'Dial4
        '
        Me.Dial4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial4.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial4.FlatAppearance.BorderSize = 0
        Me.Dial4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial4.ForeColor = System.Drawing.Color.Silver
        Me.Dial4.ImageIndex = 0
        Me.Dial4.Location = New System.Drawing.Point(3, 93)
        Me.Dial4.Name = "Dial4"
        Me.Dial4.Size = New System.Drawing.Size(42, 42)
        Me.Dial4.TabIndex = 21
        Me.Dial4.Text = "4"
        Me.Dial4.UseVisualStyleBackColor = False
        '
        'Dial9
        '
        Me.Dial9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial9.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial9.FlatAppearance.BorderSize = 0
        Me.Dial9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial9.ForeColor = System.Drawing.Color.Silver
        Me.Dial9.ImageIndex = 0
        Me.Dial9.Location = New System.Drawing.Point(99, 141)
        Me.Dial9.Name = "Dial9"
        Me.Dial9.Size = New System.Drawing.Size(42, 42)
        Me.Dial9.TabIndex = 20
        Me.Dial9.Text = "9"
        Me.Dial9.UseVisualStyleBackColor = False
        '
        'Dial8
        '
        Me.Dial8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial8.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial8.FlatAppearance.BorderSize = 0
        Me.Dial8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial8.ForeColor = System.Drawing.Color.Silver
        Me.Dial8.ImageIndex = 0
        Me.Dial8.Location = New System.Drawing.Point(51, 141)
        Me.Dial8.Name = "Dial8"
        Me.Dial8.Size = New System.Drawing.Size(42, 42)
        Me.Dial8.TabIndex = 19
        Me.Dial8.Text = "8"
        Me.Dial8.UseVisualStyleBackColor = False
        '
        'DialC
        '
        Me.DialC.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DialC.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.DialC.FlatAppearance.BorderSize = 0
        Me.DialC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DialC.ImageIndex = 1
        Me.DialC.ImageList = Me.ImageListPhone
        Me.DialC.Location = New System.Drawing.Point(3, 189)
        Me.DialC.Name = "DialC"
        Me.DialC.Size = New System.Drawing.Size(42, 42)
        Me.DialC.TabIndex = 18
        Me.DialC.UseVisualStyleBackColor = False
        '
        'ImageListPhone
        '
        Me.ImageListPhone.ImageStream = CType(resources.GetObject("ImageListPhone.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPhone.TransparentColor = System.Drawing.Color.Transparent
        ' The phone images aren't in the tree (the resx is empty): blank placeholders keep the four
        ' indexes the telephone button's state uses.
        Me.ImageListPhone.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageListPhone.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageListPhone.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageListPhone.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageListPhone.Images.SetKeyName(0, "ringning_stop.gif")
        Me.ImageListPhone.Images.SetKeyName(1, "ringning.gif")
        Me.ImageListPhone.Images.SetKeyName(2, "Ringing_incoming.gif")
        Me.ImageListPhone.Images.SetKeyName(3, "Ringing_outgoing.gif")
        '
        'DialOK
        '
        Me.DialOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DialOK.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.DialOK.FlatAppearance.BorderSize = 0
        Me.DialOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DialOK.ImageIndex = 0
        Me.DialOK.ImageList = Me.ImageListPhone
        Me.DialOK.Location = New System.Drawing.Point(99, 189)
        Me.DialOK.Name = "DialOK"
        Me.DialOK.Size = New System.Drawing.Size(42, 42)
        Me.DialOK.TabIndex = 17
        Me.DialOK.UseVisualStyleBackColor = False
        '
        'Dial7
        '
        Me.Dial7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial7.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial7.FlatAppearance.BorderSize = 0
        Me.Dial7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial7.ForeColor = System.Drawing.Color.Silver
        Me.Dial7.ImageIndex = 0
        Me.Dial7.Location = New System.Drawing.Point(3, 141)
        Me.Dial7.Name = "Dial7"
        Me.Dial7.Size = New System.Drawing.Size(42, 42)
        Me.Dial7.TabIndex = 16
        Me.Dial7.Text = "7"
        Me.Dial7.UseVisualStyleBackColor = False
        '
        'Dial0
        '
        Me.Dial0.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dial0.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Dial0.FlatAppearance.BorderSize = 0
        Me.Dial0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Dial0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dial0.ForeColor = System.Drawing.Color.Silver
        Me.Dial0.ImageIndex = 0
        Me.Dial0.Location = New System.Drawing.Point(51, 189)
        Me.Dial0.Name = "Dial0"
        Me.Dial0.Size = New System.Drawing.Size(42, 42)
        Me.Dial0.TabIndex = 15
        Me.Dial0.Text = "0"
        Me.Dial0.UseVisualStyleBackColor = False
        '
        'LEDError
        '
        Me.LEDError.AutoSize = True
        Me.LEDError.BackColor = System.Drawing.Color.Red
        Me.LEDError.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEDError.ForeColor = System.Drawing.Color.White
        Me.LEDError.Location = New System.Drawing.Point(197, 0)
        Me.LEDError.Name = "LEDError"
        Me.LEDError.Size = New System.Drawing.Size(30, 12)
        Me.LEDError.TabIndex = 14
        Me.LEDError.Text = "Error"
        Me.LEDError.Visible = False
        '
        'BtTelephone
        '
        Me.BtTelephone.BackColor = System.Drawing.Color.DimGray
        Me.BtTelephone.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtTelephone.FlatAppearance.BorderSize = 0
        Me.BtTelephone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtTelephone.ImageIndex = 0
        Me.BtTelephone.ImageList = Me.ImageListPhone
        Me.BtTelephone.Location = New System.Drawing.Point(343, 57)
        Me.BtTelephone.Name = "BtTelephone"
        Me.BtTelephone.Size = New System.Drawing.Size(42, 42)
        Me.BtTelephone.TabIndex = 13
        Me.BtTelephone.UseVisualStyleBackColor = False
        Me.BtTelephone.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(19, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "P"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'VAXSIPUserAgentOCX
        '
        Me.VAXSIPUserAgentOCX.Enabled = True
        Me.VAXSIPUserAgentOCX.Location = New System.Drawing.Point(3, 31)
        Me.VAXSIPUserAgentOCX.Name = "VAXSIPUserAgentOCX"
        Me.VAXSIPUserAgentOCX.OcxState = CType(resources.GetObject("VAXSIPUserAgentOCX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VAXSIPUserAgentOCX.Size = New System.Drawing.Size(42, 22)
        Me.VAXSIPUserAgentOCX.TabIndex = 11
        Me.VAXSIPUserAgentOCX.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'BtClose
        '
        Me.BtClose.BackColor = System.Drawing.Color.DimGray
        Me.BtClose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtClose.FlatAppearance.BorderSize = 0
        Me.BtClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtClose.Image = CType(resources.GetObject("BtClose.Image"), System.Drawing.Image)
        Me.BtClose.Location = New System.Drawing.Point(343, 11)
        Me.BtClose.Name = "BtClose"
        Me.BtClose.Size = New System.Drawing.Size(42, 42)
        Me.BtClose.TabIndex = 9
        Me.BtClose.UseVisualStyleBackColor = False
        Me.BtClose.Visible = False
        '
        'BtExpand
        '
        Me.BtExpand.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtExpand.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtExpand.FlatAppearance.BorderSize = 0
        Me.BtExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtExpand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtExpand.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.BtExpand.Image = CType(resources.GetObject("BtExpand.Image"), System.Drawing.Image)
        Me.BtExpand.Location = New System.Drawing.Point(196, 140)
        Me.BtExpand.Name = "BtExpand"
        Me.BtExpand.Size = New System.Drawing.Size(32, 32)
        Me.BtExpand.TabIndex = 8
        Me.BtExpand.UseVisualStyleBackColor = False
        '
        'BtBoot2
        '
        Me.BtBoot2.BackColor = System.Drawing.Color.DimGray
        Me.BtBoot2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtBoot2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtBoot2.Image = CType(resources.GetObject("BtBoot2.Image"), System.Drawing.Image)
        Me.BtBoot2.Location = New System.Drawing.Point(196, 91)
        Me.BtBoot2.Name = "BtBoot2"
        Me.BtBoot2.Size = New System.Drawing.Size(32, 32)
        Me.BtBoot2.TabIndex = 7
        Me.BtBoot2.UseVisualStyleBackColor = False
        Me.BtBoot2.Visible = False
        '
        'CtrlPanel
        '
        Me.CtrlPanel.AutoSize = True
        Me.CtrlPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtrlPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CtrlPanel.Controls.Add(Me.BtInfo)
        Me.CtrlPanel.Controls.Add(Me.BtCall)
        Me.CtrlPanel.Controls.Add(Me.BtURL)
        Me.CtrlPanel.Controls.Add(Me.BtReduce)
        Me.CtrlPanel.Controls.Add(Me.BtBoot)
        Me.CtrlPanel.Controls.Add(Me.BtKeyboard)
        Me.CtrlPanel.Controls.Add(Me.BtTop)
        Me.CtrlPanel.Controls.Add(Me.BtStop)
        Me.CtrlPanel.Controls.Add(Me.BtRefresh)
        Me.CtrlPanel.Location = New System.Drawing.Point(56, 200)
        Me.CtrlPanel.Name = "CtrlPanel"
        Me.CtrlPanel.Size = New System.Drawing.Size(320, 38)
        Me.CtrlPanel.TabIndex = 4
        Me.CtrlPanel.Visible = False
        '
        'BtInfo
        '
        Me.BtInfo.BackColor = System.Drawing.Color.DimGray
        Me.BtInfo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtInfo.FlatAppearance.BorderSize = 0
        Me.BtInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtInfo.Image = CType(resources.GetObject("BtInfo.Image"), System.Drawing.Image)
        Me.BtInfo.Location = New System.Drawing.Point(3, 3)
        Me.BtInfo.Name = "BtInfo"
        Me.BtInfo.Size = New System.Drawing.Size(32, 32)
        Me.BtInfo.TabIndex = 8
        Me.BtInfo.UseVisualStyleBackColor = False
        '
        'BtCall
        '
        Me.BtCall.BackColor = System.Drawing.Color.DimGray
        Me.BtCall.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtCall.FlatAppearance.BorderSize = 0
        Me.BtCall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtCall.Image = CType(resources.GetObject("BtCall.Image"), System.Drawing.Image)
        Me.BtCall.Location = New System.Drawing.Point(285, 3)
        Me.BtCall.Name = "BtCall"
        Me.BtCall.Size = New System.Drawing.Size(32, 32)
        Me.BtCall.TabIndex = 13
        Me.BtCall.UseVisualStyleBackColor = False
        '
        'BtURL
        '
        Me.BtURL.BackColor = System.Drawing.Color.DimGray
        Me.BtURL.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtURL.FlatAppearance.BorderSize = 0
        Me.BtURL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtURL.ForeColor = System.Drawing.Color.Silver
        Me.BtURL.Location = New System.Drawing.Point(178, 3)
        Me.BtURL.Name = "BtURL"
        Me.BtURL.Size = New System.Drawing.Size(32, 32)
        Me.BtURL.TabIndex = 7
        Me.BtURL.Text = "ABC"
        Me.BtURL.UseVisualStyleBackColor = False
        '
        'BtReduce
        '
        Me.BtReduce.BackColor = System.Drawing.Color.DarkGray
        Me.BtReduce.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtReduce.FlatAppearance.BorderSize = 0
        Me.BtReduce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtReduce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtReduce.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.BtReduce.Image = CType(resources.GetObject("BtReduce.Image"), System.Drawing.Image)
        Me.BtReduce.Location = New System.Drawing.Point(143, 3)
        Me.BtReduce.Name = "BtReduce"
        Me.BtReduce.Size = New System.Drawing.Size(32, 32)
        Me.BtReduce.TabIndex = 6
        Me.BtReduce.UseVisualStyleBackColor = False
        '
        'BtBoot
        '
        Me.BtBoot.BackColor = System.Drawing.Color.DimGray
        Me.BtBoot.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtBoot.FlatAppearance.BorderSize = 0
        Me.BtBoot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtBoot.Image = CType(resources.GetObject("BtBoot.Image"), System.Drawing.Image)
        Me.BtBoot.Location = New System.Drawing.Point(108, 3)
        Me.BtBoot.Name = "BtBoot"
        Me.BtBoot.Size = New System.Drawing.Size(32, 32)
        Me.BtBoot.TabIndex = 5
        Me.BtBoot.UseVisualStyleBackColor = False
        '
        'BtKeyboard
        '
        Me.BtKeyboard.BackColor = System.Drawing.Color.DimGray
        Me.BtKeyboard.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtKeyboard.FlatAppearance.BorderSize = 0
        Me.BtKeyboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtKeyboard.Image = CType(resources.GetObject("BtKeyboard.Image"), System.Drawing.Image)
        Me.BtKeyboard.Location = New System.Drawing.Point(249, 3)
        Me.BtKeyboard.Name = "BtKeyboard"
        Me.BtKeyboard.Size = New System.Drawing.Size(32, 32)
        Me.BtKeyboard.TabIndex = 4
        Me.BtKeyboard.UseVisualStyleBackColor = False
        '
        'BtTop
        '
        Me.BtTop.BackColor = System.Drawing.Color.Gray
        Me.BtTop.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtTop.FlatAppearance.BorderSize = 0
        Me.BtTop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtTop.Image = CType(resources.GetObject("BtTop.Image"), System.Drawing.Image)
        Me.BtTop.Location = New System.Drawing.Point(213, 3)
        Me.BtTop.Name = "BtTop"
        Me.BtTop.Size = New System.Drawing.Size(32, 32)
        Me.BtTop.TabIndex = 3
        Me.BtTop.UseVisualStyleBackColor = False
        '
        'BtStop
        '
        Me.BtStop.BackColor = System.Drawing.Color.DimGray
        Me.BtStop.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtStop.FlatAppearance.BorderSize = 0
        Me.BtStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtStop.Image = CType(resources.GetObject("BtStop.Image"), System.Drawing.Image)
        Me.BtStop.Location = New System.Drawing.Point(73, 3)
        Me.BtStop.Name = "BtStop"
        Me.BtStop.Size = New System.Drawing.Size(32, 32)
        Me.BtStop.TabIndex = 2
        Me.BtStop.UseVisualStyleBackColor = False
        '
        'BtRefresh
        '
        Me.BtRefresh.BackColor = System.Drawing.Color.DimGray
        Me.BtRefresh.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtRefresh.FlatAppearance.BorderSize = 0
        Me.BtRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtRefresh.Image = CType(resources.GetObject("BtRefresh.Image"), System.Drawing.Image)
        Me.BtRefresh.Location = New System.Drawing.Point(38, 3)
        Me.BtRefresh.Name = "BtRefresh"
        Me.BtRefresh.Size = New System.Drawing.Size(32, 32)
        Me.BtRefresh.TabIndex = 1
        Me.BtRefresh.UseVisualStyleBackColor = False
        '
        'WebBrowser
        '
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.ScriptErrorsSuppressed = True
        Me.WebBrowser.Size = New System.Drawing.Size(653, 357)
        Me.WebBrowser.TabIndex = 0
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 10000
        '
        'BootTimer
        '
        Me.BootTimer.Interval = 3000
        '
        'PeriodicTimer
        '
        Me.PeriodicTimer.Interval = 1000
        '
        'RingTimer
        '
        Me.RingTimer.Interval = 2000
        '
        'AutoBootTimer
        '
        Me.AutoBootTimer.Interval = 3000
        '
        'InfoTimer
        '
        Me.InfoTimer.Interval = 3000
        '
        'FormWebPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 359)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FormWebPanel"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.DialPanel.ResumeLayout(False)
        CType(Me.VAXSIPUserAgentOCX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CtrlPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents CtrlPanel As System.Windows.Forms.Panel
    Friend WithEvents BtRefresh As System.Windows.Forms.Button
    Friend WithEvents BtTop As System.Windows.Forms.Button
    Friend WithEvents BtStop As System.Windows.Forms.Button
    Friend WithEvents BtKeyboard As System.Windows.Forms.Button
    Friend WithEvents BtBoot As System.Windows.Forms.Button
    Friend WithEvents BtReduce As System.Windows.Forms.Button
    Friend WithEvents BtBoot2 As System.Windows.Forms.Button
    Friend WithEvents BootTimer As System.Windows.Forms.Timer
    Friend WithEvents BtExpand As System.Windows.Forms.Button
    Friend WithEvents BtURL As System.Windows.Forms.Button
    Friend WithEvents PeriodicTimer As System.Windows.Forms.Timer
    Friend WithEvents BtClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VAXSIPUserAgentOCX As AxMiriTra.AxZalvinorSIPUserAgentOCX
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtInfo As System.Windows.Forms.Button
    Friend WithEvents BtCall As System.Windows.Forms.Button
    Friend WithEvents ImageListPhone As System.Windows.Forms.ImageList
    Friend WithEvents BtTelephone As System.Windows.Forms.Button
    Friend WithEvents RingTimer As System.Windows.Forms.Timer
    Friend WithEvents LEDError As System.Windows.Forms.Label
    Friend WithEvents DialPanel As System.Windows.Forms.Panel
    Friend WithEvents Dial7 As System.Windows.Forms.Button
    Friend WithEvents Dial0 As System.Windows.Forms.Button
    Friend WithEvents DialDispl As System.Windows.Forms.Button
    Friend WithEvents Dial3 As System.Windows.Forms.Button
    Friend WithEvents Dial2 As System.Windows.Forms.Button
    Friend WithEvents Dial1 As System.Windows.Forms.Button
    Friend WithEvents Dial6 As System.Windows.Forms.Button
    Friend WithEvents Dial5 As System.Windows.Forms.Button
    Friend WithEvents Dial4 As System.Windows.Forms.Button
    Friend WithEvents Dial9 As System.Windows.Forms.Button
    Friend WithEvents Dial8 As System.Windows.Forms.Button
    Friend WithEvents DialC As System.Windows.Forms.Button
    Friend WithEvents DialOK As System.Windows.Forms.Button
    Friend WithEvents InfoBox As System.Windows.Forms.Label
    Friend WithEvents AutoBootTimer As System.Windows.Forms.Timer
    Friend WithEvents InfoTimer As System.Windows.Forms.Timer

End Class
