<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eHomeServer_HandyGateway_Nokia
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents Background As InterfacesAndClasses.ModulBackground
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents TxLed As InterfacesAndClasses.LED
    Friend WithEvents RxLed As InterfacesAndClasses.LED
    Friend WithEvents OnlineLed As InterfacesAndClasses.LED
    Friend WithEvents SimOutButton As System.Windows.Forms.Button
    Friend WithEvents SimOutTitleLabel As System.Windows.Forms.Label
    Friend WithEvents LastOutLabel As System.Windows.Forms.Label
    Friend WithEvents LastInLabel As System.Windows.Forms.Label
    Friend WithEvents RxTitleLabel As System.Windows.Forms.Label
    Friend WithEvents ConnectTimer As System.Timers.Timer
    Friend WithEvents SimInButton As System.Windows.Forms.Button
    Friend WithEvents SenderTimer As System.Timers.Timer
    Friend WithEvents ReconLink As System.Windows.Forms.LinkLabel
    Friend WithEvents ErrorLed As InterfacesAndClasses.LED
    Friend WithEvents OkLed As InterfacesAndClasses.LED
    Friend WithEvents ScanLed As InterfacesAndClasses.LED
    Friend WithEvents SimCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressLed As InterfacesAndClasses.LED

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eHomeServer_HandyGateway_Nokia))
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.Background = New InterfacesAndClasses.ModulBackground()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.TxLed = New InterfacesAndClasses.LED()
        Me.RxLed = New InterfacesAndClasses.LED()
        Me.OnlineLed = New InterfacesAndClasses.LED()
        Me.SimOutButton = New System.Windows.Forms.Button()
        Me.SimOutTitleLabel = New System.Windows.Forms.Label()
        Me.LastOutLabel = New System.Windows.Forms.Label()
        Me.SimInButton = New System.Windows.Forms.Button()
        Me.LastInLabel = New System.Windows.Forms.Label()
        Me.RxTitleLabel = New System.Windows.Forms.Label()
        Me.ConnectTimer = New System.Timers.Timer()
        Me.SenderTimer = New System.Timers.Timer()
        Me.ReconLink = New System.Windows.Forms.LinkLabel()
        Me.ErrorLed = New InterfacesAndClasses.LED()
        Me.OkLed = New InterfacesAndClasses.LED()
        Me.ScanLed = New InterfacesAndClasses.LED()
        Me.SimCheckBox = New System.Windows.Forms.CheckBox()
        Me.ProgressLed = New InterfacesAndClasses.LED()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SenderTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogoBox
        '
        Me.LogoBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoBox.Location = New System.Drawing.Point(568, 88)
        Me.LogoBox.Name = "PictureBox1"
        Me.LogoBox.Size = New System.Drawing.Size(64, 64)
        Me.LogoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoBox.TabIndex = 0
        Me.LogoBox.TabStop = False
        '
        'Background
        '
        Me.Background.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Background.HouseBase = False
        Me.Background.Location = New System.Drawing.Point(0, 0)
        Me.Background.Name = "ModulBackground1"
        Me.Background.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Farbverlauf_System
        Me.Background.Size = New System.Drawing.Size(750, 240)
        Me.Background.TabIndex = 55
        '
        'HeaderLabel
        '
        Me.HeaderLabel.BackColor = System.Drawing.Color.Silver
        Me.HeaderLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.Color.Black
        Me.HeaderLabel.Location = New System.Drawing.Point(20, 16)
        Me.HeaderLabel.Name = "Label1"
        Me.HeaderLabel.Size = New System.Drawing.Size(480, 16)
        Me.HeaderLabel.TabIndex = 56
        Me.HeaderLabel.Text = "Nokia  PCSuite  SMS-Gateway"
        '
        'TxLed
        '
        Me.TxLed.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxLed.LEDColor = System.Drawing.Color.Yellow
        Me.TxLed.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxLed.LEDText = "TX"
        Me.TxLed.LEDValue = False
        Me.TxLed.Location = New System.Drawing.Point(604, 180)
        Me.TxLed.Name = "LedTx"
        Me.TxLed.Size = New System.Drawing.Size(28, 16)
        Me.TxLed.TabIndex = 57
        Me.TxLed.Tooltip = ""
        '
        'RxLed
        '
        Me.RxLed.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RxLed.LEDColor = System.Drawing.Color.Lime
        Me.RxLed.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RxLed.LEDText = "RX"
        Me.RxLed.LEDValue = False
        Me.RxLed.Location = New System.Drawing.Point(572, 180)
        Me.RxLed.Name = "LedRx"
        Me.RxLed.Size = New System.Drawing.Size(28, 16)
        Me.RxLed.TabIndex = 58
        Me.RxLed.Tooltip = ""
        '
        'OnlineLed
        '
        Me.OnlineLed.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnlineLed.LEDColor = System.Drawing.Color.Blue
        Me.OnlineLed.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnlineLed.LEDText = "OnLine"
        Me.OnlineLed.LEDValue = False
        Me.OnlineLed.Location = New System.Drawing.Point(572, OnlineLedTop)
        Me.OnlineLed.Name = "LedOnLine"
        Me.OnlineLed.Size = New System.Drawing.Size(60, 16)
        Me.OnlineLed.TabIndex = 59
        Me.OnlineLed.Tooltip = ""
        '
        'SimOutButton
        '
        Me.SimOutButton.BackColor = System.Drawing.Color.LightGray
        Me.SimOutButton.Font = New System.Drawing.Font("Arial Narrow", 7.0!)
        Me.SimOutButton.ForeColor = System.Drawing.Color.Black
        Me.SimOutButton.Location = New System.Drawing.Point(264, 40)
        Me.SimOutButton.Name = "BtSimOut"
        Me.SimOutButton.Size = New System.Drawing.Size(40, 16)
        Me.SimOutButton.TabIndex = 62
        Me.SimOutButton.Text = "Sim"
        Me.SimOutButton.UseVisualStyleBackColor = False
        '
        'SimOutTitleLabel
        '
        Me.SimOutTitleLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SimOutTitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SimOutTitleLabel.ForeColor = System.Drawing.Color.Black
        Me.SimOutTitleLabel.Location = New System.Drawing.Point(304, 40)
        Me.SimOutTitleLabel.Name = "Label5"
        Me.SimOutTitleLabel.Size = New System.Drawing.Size(188, 16)
        Me.SimOutTitleLabel.TabIndex = 61
        Me.SimOutTitleLabel.Text = "Outgoing message queue"
        Me.SimOutTitleLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LastOutLabel
        '
        Me.LastOutLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LastOutLabel.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastOutLabel.ForeColor = System.Drawing.Color.Black
        Me.LastOutLabel.Location = New System.Drawing.Point(264, 56)
        Me.LastOutLabel.Name = "TxLastOut"
        Me.LastOutLabel.Size = New System.Drawing.Size(228, 144)
        Me.LastOutLabel.TabIndex = 60
        '
        'SimInButton
        '
        Me.SimInButton.BackColor = System.Drawing.Color.LightGray
        Me.SimInButton.Font = New System.Drawing.Font("Arial Narrow", 7.0!)
        Me.SimInButton.ForeColor = System.Drawing.Color.Black
        Me.SimInButton.Location = New System.Drawing.Point(216, 40)
        Me.SimInButton.Name = "BtSimIn"
        Me.SimInButton.Size = New System.Drawing.Size(40, 16)
        Me.SimInButton.TabIndex = 65
        Me.SimInButton.Text = "Sim"
        Me.SimInButton.UseVisualStyleBackColor = False
        '
        'LastInLabel
        '
        Me.LastInLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LastInLabel.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastInLabel.ForeColor = System.Drawing.Color.Black
        Me.LastInLabel.Location = New System.Drawing.Point(28, 56)
        Me.LastInLabel.Name = "TxLastIn"
        Me.LastInLabel.Size = New System.Drawing.Size(228, 144)
        Me.LastInLabel.TabIndex = 63
        '
        'RxTitleLabel
        '
        Me.RxTitleLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RxTitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RxTitleLabel.ForeColor = System.Drawing.Color.Black
        Me.RxTitleLabel.Location = New System.Drawing.Point(28, 40)
        Me.RxTitleLabel.Name = "Label2"
        Me.RxTitleLabel.Size = New System.Drawing.Size(188, 16)
        Me.RxTitleLabel.TabIndex = 66
        Me.RxTitleLabel.Text = "Incoming message queue"
        '
        'ConnectTimer
        '
        Me.ConnectTimer.Enabled = True
        Me.ConnectTimer.Interval = 120000.0R
        Me.ConnectTimer.SynchronizingObject = Me
        '
        'SenderTimer
        '
        Me.SenderTimer.Enabled = True
        Me.SenderTimer.Interval = 10000.0R
        Me.SenderTimer.SynchronizingObject = Me
        '
        'ReconLink
        '
        Me.ReconLink.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ReconLink.Location = New System.Drawing.Point(504, 148)
        Me.ReconLink.Name = "BtRecon"
        Me.ReconLink.Size = New System.Drawing.Size(60, 23)
        Me.ReconLink.TabIndex = ReconLinkTabIndex
        Me.ReconLink.TabStop = True
        Me.ReconLink.Text = "Connect"
        Me.ReconLink.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ReconLink.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'ErrorLed
        '
        Me.ErrorLed.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLed.LEDColor = System.Drawing.Color.Red
        Me.ErrorLed.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLed.LEDText = "Err"
        Me.ErrorLed.LEDValue = False
        Me.ErrorLed.Location = New System.Drawing.Point(460, 204)
        Me.ErrorLed.Name = "LedErr"
        Me.ErrorLed.Size = New System.Drawing.Size(32, 16)
        Me.ErrorLed.TabIndex = 68
        Me.ErrorLed.Tooltip = ""
        '
        'OkLed
        '
        Me.OkLed.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkLed.LEDColor = System.Drawing.Color.Lime
        Me.OkLed.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkLed.LEDText = "Ok"
        Me.OkLed.LEDValue = False
        Me.OkLed.Location = New System.Drawing.Point(424, 204)
        Me.OkLed.Name = "LedOk"
        Me.OkLed.Size = New System.Drawing.Size(32, 16)
        Me.OkLed.TabIndex = 69
        Me.OkLed.Tooltip = ""
        '
        'ScanLed
        '
        Me.ScanLed.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanLed.LEDColor = System.Drawing.Color.Aqua
        Me.ScanLed.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanLed.LEDText = "Scann"
        Me.ScanLed.LEDValue = False
        Me.ScanLed.Location = New System.Drawing.Point(348, 204)
        Me.ScanLed.Name = "LedScann"
        Me.ScanLed.Size = New System.Drawing.Size(36, 16)
        Me.ScanLed.TabIndex = ScanLedTabIndex
        Me.ScanLed.Tooltip = ""
        '
        'SimCheckBox
        '
        Me.SimCheckBox.BackColor = System.Drawing.Color.Gainsboro
        Me.SimCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SimCheckBox.Location = New System.Drawing.Point(28, 204)
        Me.SimCheckBox.Name = "CBSim"
        Me.SimCheckBox.Size = New System.Drawing.Size(44, 16)
        Me.SimCheckBox.TabIndex = 71
        Me.SimCheckBox.Text = "Sim"
        Me.SimCheckBox.UseVisualStyleBackColor = False
        '
        'ProgressLed
        '
        Me.ProgressLed.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressLed.LEDColor = System.Drawing.Color.Blue
        Me.ProgressLed.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressLed.LEDText = "Prg"
        Me.ProgressLed.LEDValue = False
        Me.ProgressLed.Location = New System.Drawing.Point(388, 204)
        Me.ProgressLed.Name = "LedPrg"
        Me.ProgressLed.Size = New System.Drawing.Size(32, 16)
        Me.ProgressLed.TabIndex = 72
        Me.ProgressLed.Tooltip = ""
        '
        'eHomeServer_HandyGateway_Nokia
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ProgressLed)
        Me.Controls.Add(Me.SimCheckBox)
        Me.Controls.Add(Me.ScanLed)
        Me.Controls.Add(Me.OkLed)
        Me.Controls.Add(Me.ErrorLed)
        Me.Controls.Add(Me.ReconLink)
        Me.Controls.Add(Me.RxTitleLabel)
        Me.Controls.Add(Me.SimInButton)
        Me.Controls.Add(Me.LastInLabel)
        Me.Controls.Add(Me.SimOutButton)
        Me.Controls.Add(Me.SimOutTitleLabel)
        Me.Controls.Add(Me.LastOutLabel)
        Me.Controls.Add(Me.OnlineLed)
        Me.Controls.Add(Me.RxLed)
        Me.Controls.Add(Me.TxLed)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.LogoBox)
        Me.Controls.Add(Me.Background)
        Me.Name = "eHomeServer_HandyGateway_Nokia"
        Me.Size = New System.Drawing.Size(750, 240)
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SenderTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
