Partial Class Device_DoorPhone
    Inherits System.Windows.Forms.UserControl

    Private _components As System.ComponentModel.IContainer

    Friend WithEvents lblSip As System.Windows.Forms.Label
    Friend WithEvents txtSip As System.Windows.Forms.TextBox
    Friend WithEvents txtWanIp As System.Windows.Forms.TextBox
    Friend WithEvents lblWanIp As System.Windows.Forms.Label
    Friend WithEvents txtEthernetIp As System.Windows.Forms.TextBox
    Friend WithEvents lblEthernetIp As System.Windows.Forms.Label
    Friend WithEvents txtMacAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblMacAddress As System.Windows.Forms.Label
    Friend WithEvents txtSubnetMask As System.Windows.Forms.TextBox
    Friend WithEvents lblSubnetMask As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtClientType As System.Windows.Forms.TextBox
    Friend WithEvents lblClientType As System.Windows.Forms.Label
    Friend WithEvents txtDistDisarm As System.Windows.Forms.TextBox
    Friend WithEvents lblLog As System.Windows.Forms.Label
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents tmrStatus As System.Windows.Forms.Timer
    Friend WithEvents btnClientType As System.Windows.Forms.Button
    Friend WithEvents axSipAgent As AxMiriTra.AxZalvinorSIPUserAgentOCX
    Friend WithEvents lblIr As System.Windows.Forms.Label
    Friend WithEvents lblVolume As System.Windows.Forms.Label
    Friend WithEvents trkIr As System.Windows.Forms.TrackBar
    Friend WithEvents trkVolume As System.Windows.Forms.TrackBar
    Friend WithEvents tmrPoll As System.Windows.Forms.Timer
    Friend WithEvents ledDoorOpen As InterfacesAndClasses.LED
    Friend WithEvents ledDistDisarm As InterfacesAndClasses.LED
    Friend WithEvents ledArmingSp As InterfacesAndClasses.LED
    Friend WithEvents ledSipReg As InterfacesAndClasses.LED
    Friend WithEvents ledEthernet As InterfacesAndClasses.LED
    Friend WithEvents ledAlive As InterfacesAndClasses.LED
    Friend WithEvents ledIrMcu As InterfacesAndClasses.LED
    Friend WithEvents ledIrRx As InterfacesAndClasses.LED
    Friend WithEvents ledIrTx As InterfacesAndClasses.LED
    Friend WithEvents txtIpCameras As System.Windows.Forms.TextBox
    Friend WithEvents lblIpCameras As System.Windows.Forms.Label
    Friend WithEvents ledPing As InterfacesAndClasses.LED
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents tmrKeepAlive As System.Windows.Forms.Timer
    Friend WithEvents prgIrLed As System.Windows.Forms.ProgressBar
    Friend WithEvents tmrDelay As System.Windows.Forms.Timer
    Friend WithEvents trkIrLed As System.Windows.Forms.TrackBar
    Friend WithEvents lblIrLed As System.Windows.Forms.Label
    Friend WithEvents chkAutoTelegroido As System.Windows.Forms.CheckBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents btnCall As System.Windows.Forms.Button
    Friend WithEvents lblAutoanswer As System.Windows.Forms.Label
    Friend WithEvents txtAutoanswer As System.Windows.Forms.TextBox
    Friend WithEvents lnkPot As System.Windows.Forms.LinkLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Device_DoorPhone))
        Me.lblSip = New System.Windows.Forms.Label
        Me.txtSip = New System.Windows.Forms.TextBox
        Me.txtWanIp = New System.Windows.Forms.TextBox
        Me.lblWanIp = New System.Windows.Forms.Label
        Me.txtEthernetIp = New System.Windows.Forms.TextBox
        Me.lblEthernetIp = New System.Windows.Forms.Label
        Me.txtMacAddress = New System.Windows.Forms.TextBox
        Me.lblMacAddress = New System.Windows.Forms.Label
        Me.txtSubnetMask = New System.Windows.Forms.TextBox
        Me.lblSubnetMask = New System.Windows.Forms.Label
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.lblPort = New System.Windows.Forms.Label
        Me.txtClientType = New System.Windows.Forms.TextBox
        Me.lblClientType = New System.Windows.Forms.Label
        Me.txtDistDisarm = New System.Windows.Forms.TextBox
        Me.lblLog = New System.Windows.Forms.Label
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.lnkClear = New System.Windows.Forms.LinkLabel
        Me.tmrStatus = New System.Windows.Forms.Timer(Me._components)
        Me.btnClientType = New System.Windows.Forms.Button
        Me.axSipAgent = New AxMiriTra.AxZalvinorSIPUserAgentOCX
        Me.lblIr = New System.Windows.Forms.Label
        Me.lblVolume = New System.Windows.Forms.Label
        Me.trkIr = New System.Windows.Forms.TrackBar
        Me.trkVolume = New System.Windows.Forms.TrackBar
        Me.tmrPoll = New System.Windows.Forms.Timer(Me._components)
        Me.ledDoorOpen = New InterfacesAndClasses.LED
        Me.ledDistDisarm = New InterfacesAndClasses.LED
        Me.ledArmingSp = New InterfacesAndClasses.LED
        Me.ledSipReg = New InterfacesAndClasses.LED
        Me.ledEthernet = New InterfacesAndClasses.LED
        Me.ledAlive = New InterfacesAndClasses.LED
        Me.ledIrMcu = New InterfacesAndClasses.LED
        Me.ledIrRx = New InterfacesAndClasses.LED
        Me.ledIrTx = New InterfacesAndClasses.LED
        Me.txtIpCameras = New System.Windows.Forms.TextBox
        Me.lblIpCameras = New System.Windows.Forms.Label
        Me.ledPing = New InterfacesAndClasses.LED
        Me.lblTitle = New System.Windows.Forms.Label
        Me.tmrKeepAlive = New System.Windows.Forms.Timer(Me._components)
        Me.prgIrLed = New System.Windows.Forms.ProgressBar
        Me.tmrDelay = New System.Windows.Forms.Timer(Me._components)
        Me.trkIrLed = New System.Windows.Forms.TrackBar
        Me.lblIrLed = New System.Windows.Forms.Label
        Me.chkAutoTelegroido = New System.Windows.Forms.CheckBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.btnCall = New System.Windows.Forms.Button
        Me.lblAutoanswer = New System.Windows.Forms.Label
        Me.txtAutoanswer = New System.Windows.Forms.TextBox
        Me.lnkPot = New System.Windows.Forms.LinkLabel
        CType(Me.axSipAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkIr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkIrLed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSip
        '
        Me.lblSip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSip.Location = New System.Drawing.Point(213, 64)
        Me.lblSip.Name = "lblSip"
        Me.lblSip.Size = New System.Drawing.Size(158, 14)
        Me.lblSip.TabIndex = 1
        Me.lblSip.Text = "SIP"
        '
        'txtSip
        '
        Me.txtSip.BackColor = System.Drawing.Color.White
        Me.txtSip.Location = New System.Drawing.Point(213, 78)
        Me.txtSip.Name = "txtSip"
        Me.txtSip.ReadOnly = True
        Me.txtSip.Size = New System.Drawing.Size(158, 20)
        Me.txtSip.TabIndex = 2
        '
        'txtWanIp
        '
        Me.txtWanIp.BackColor = System.Drawing.Color.White
        Me.txtWanIp.Location = New System.Drawing.Point(213, 115)
        Me.txtWanIp.Name = "txtWanIp"
        Me.txtWanIp.ReadOnly = True
        Me.txtWanIp.Size = New System.Drawing.Size(236, 20)
        Me.txtWanIp.TabIndex = 4
        '
        'lblWanIp
        '
        Me.lblWanIp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWanIp.Location = New System.Drawing.Point(213, 101)
        Me.lblWanIp.Name = "lblWanIp"
        Me.lblWanIp.Size = New System.Drawing.Size(236, 14)
        Me.lblWanIp.TabIndex = 3
        Me.lblWanIp.Text = "WAN IP"
        '
        'txtEthernetIp
        '
        Me.txtEthernetIp.BackColor = System.Drawing.Color.White
        Me.txtEthernetIp.Location = New System.Drawing.Point(213, 40)
        Me.txtEthernetIp.Name = "txtEthernetIp"
        Me.txtEthernetIp.ReadOnly = True
        Me.txtEthernetIp.Size = New System.Drawing.Size(158, 20)
        Me.txtEthernetIp.TabIndex = 6
        '
        'lblEthernetIp
        '
        Me.lblEthernetIp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEthernetIp.Location = New System.Drawing.Point(213, 26)
        Me.lblEthernetIp.Name = "lblEthernetIp"
        Me.lblEthernetIp.Size = New System.Drawing.Size(158, 14)
        Me.lblEthernetIp.TabIndex = 5
        Me.lblEthernetIp.Text = "Ethernet IP"
        '
        'txtMacAddress
        '
        Me.txtMacAddress.BackColor = System.Drawing.Color.White
        Me.txtMacAddress.Location = New System.Drawing.Point(377, 40)
        Me.txtMacAddress.Name = "txtMacAddress"
        Me.txtMacAddress.ReadOnly = True
        Me.txtMacAddress.Size = New System.Drawing.Size(158, 20)
        Me.txtMacAddress.TabIndex = 8
        '
        'lblMacAddress
        '
        Me.lblMacAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMacAddress.Location = New System.Drawing.Point(377, 26)
        Me.lblMacAddress.Name = "lblMacAddress"
        Me.lblMacAddress.Size = New System.Drawing.Size(158, 14)
        Me.lblMacAddress.TabIndex = 7
        Me.lblMacAddress.Text = "MAC Addr"
        '
        'txtSubnetMask
        '
        Me.txtSubnetMask.BackColor = System.Drawing.Color.White
        Me.txtSubnetMask.Location = New System.Drawing.Point(377, 77)
        Me.txtSubnetMask.Name = "txtSubnetMask"
        Me.txtSubnetMask.ReadOnly = True
        Me.txtSubnetMask.Size = New System.Drawing.Size(158, 20)
        Me.txtSubnetMask.TabIndex = 10
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubnetMask.Location = New System.Drawing.Point(377, 63)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.Size = New System.Drawing.Size(158, 14)
        Me.lblSubnetMask.TabIndex = 9
        Me.lblSubnetMask.Text = "Subnet Mask"
        '
        'txtPort
        '
        Me.txtPort.BackColor = System.Drawing.Color.White
        Me.txtPort.Location = New System.Drawing.Point(455, 115)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.ReadOnly = True
        Me.txtPort.Size = New System.Drawing.Size(80, 20)
        Me.txtPort.TabIndex = 12
        Me.txtPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPort
        '
        Me.lblPort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPort.Location = New System.Drawing.Point(455, 101)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(80, 14)
        Me.lblPort.TabIndex = 11
        Me.lblPort.Text = "Port"
        '
        'txtClientType
        '
        Me.txtClientType.BackColor = System.Drawing.Color.White
        Me.txtClientType.Location = New System.Drawing.Point(3, 40)
        Me.txtClientType.Name = "txtClientType"
        Me.txtClientType.Size = New System.Drawing.Size(180, 20)
        Me.txtClientType.TabIndex = 14
        '
        'lblClientType
        '
        Me.lblClientType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClientType.Location = New System.Drawing.Point(3, 26)
        Me.lblClientType.Name = "lblClientType"
        Me.lblClientType.Size = New System.Drawing.Size(199, 14)
        Me.lblClientType.TabIndex = 13
        Me.lblClientType.Text = "Client Type"
        '
        'txtDistDisarm
        '
        Me.txtDistDisarm.BackColor = System.Drawing.Color.White
        Me.txtDistDisarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistDisarm.Location = New System.Drawing.Point(105, 117)
        Me.txtDistDisarm.Name = "txtDistDisarm"
        Me.txtDistDisarm.ReadOnly = True
        Me.txtDistDisarm.Size = New System.Drawing.Size(21, 17)
        Me.txtDistDisarm.TabIndex = 78
        '
        'lblLog
        '
        Me.lblLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLog.Location = New System.Drawing.Point(5, 141)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(529, 16)
        Me.lblLog.TabIndex = 79
        Me.lblLog.Text = "Log"
        '
        'txtLog
        '
        Me.txtLog.BackColor = System.Drawing.Color.White
        Me.txtLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLog.Location = New System.Drawing.Point(5, 158)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(529, 91)
        Me.txtLog.TabIndex = 80
        '
        'lnkClear
        '
        Me.lnkClear.ActiveLinkColor = System.Drawing.Color.Gray
        Me.lnkClear.AutoSize = True
        Me.lnkClear.DisabledLinkColor = System.Drawing.Color.Gray
        Me.lnkClear.LinkColor = System.Drawing.Color.Gray
        Me.lnkClear.Location = New System.Drawing.Point(2, 123)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(46, 13)
        Me.lnkClear.TabIndex = 82
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "CLEAR"
        '
        'tmrStatus
        '
        Me.tmrStatus.Interval = 1000
        '
        'btnClientType
        '
        Me.btnClientType.Location = New System.Drawing.Point(183, 40)
        Me.btnClientType.Name = "btnClientType"
        Me.btnClientType.Size = New System.Drawing.Size(19, 20)
        Me.btnClientType.TabIndex = 83
        Me.btnClientType.Text = "..."
        Me.btnClientType.UseVisualStyleBackColor = True
        '
        'axSipAgent
        '
        Me.axSipAgent.Enabled = True
        Me.axSipAgent.Location = New System.Drawing.Point(504, 26)
        Me.axSipAgent.Name = "axSipAgent"
        Me.axSipAgent.OcxState = CType(resources.GetObject("awfaesk9Gm.OcxState"), System.Windows.Forms.AxHost.State)
        Me.axSipAgent.Size = New System.Drawing.Size(31, 34)
        Me.axSipAgent.TabIndex = 86
        Me.axSipAgent.Visible = False
        '
        'lblIr
        '
        Me.lblIr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIr.Location = New System.Drawing.Point(540, 141)
        Me.lblIr.Name = "lblIr"
        Me.lblIr.Size = New System.Drawing.Size(34, 108)
        Me.lblIr.TabIndex = 87
        Me.lblIr.Text = "IR"
        '
        'lblVolume
        '
        Me.lblVolume.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVolume.Location = New System.Drawing.Point(577, 141)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(34, 108)
        Me.lblVolume.TabIndex = 88
        Me.lblVolume.Text = "Vol"
        '
        'trkIr
        '
        Me.trkIr.AutoSize = False
        Me.trkIr.Location = New System.Drawing.Point(545, 154)
        Me.trkIr.Maximum = 255
        Me.trkIr.Name = "trkIr"
        Me.trkIr.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trkIr.Size = New System.Drawing.Size(23, 86)
        Me.trkIr.TabIndex = 89
        '
        'trkVolume
        '
        Me.trkVolume.AutoSize = False
        Me.trkVolume.Location = New System.Drawing.Point(582, 154)
        Me.trkVolume.Maximum = 255
        Me.trkVolume.Name = "trkVolume"
        Me.trkVolume.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trkVolume.Size = New System.Drawing.Size(23, 86)
        Me.trkVolume.TabIndex = 90
        '
        'tmrPoll
        '
        Me.tmrPoll.Interval = 1000
        '
        'ledDoorOpen
        '
        Me.ledDoorOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledDoorOpen.LEDColor = System.Drawing.Color.Red
        Me.ledDoorOpen.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledDoorOpen.LEDText = "Door Open"
        Me.ledDoorOpen.LEDValue = False
        Me.ledDoorOpen.Location = New System.Drawing.Point(56, 81)
        Me.ledDoorOpen.Margin = New System.Windows.Forms.Padding(0)
        Me.ledDoorOpen.Name = "ledDoorOpen"
        Me.ledDoorOpen.Size = New System.Drawing.Size(70, 16)
        Me.ledDoorOpen.TabIndex = 81
        Me.ledDoorOpen.Tooltip = ""
        '
        'ledDistDisarm
        '
        Me.ledDistDisarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledDistDisarm.LEDColor = System.Drawing.Color.Blue
        Me.ledDistDisarm.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledDistDisarm.LEDText = "Dist Disarm"
        Me.ledDistDisarm.LEDValue = False
        Me.ledDistDisarm.Location = New System.Drawing.Point(56, 117)
        Me.ledDistDisarm.Margin = New System.Windows.Forms.Padding(0)
        Me.ledDistDisarm.Name = "ledDistDisarm"
        Me.ledDistDisarm.Size = New System.Drawing.Size(51, 16)
        Me.ledDistDisarm.TabIndex = 77
        Me.ledDistDisarm.Tooltip = ""
        '
        'ledArmingSp
        '
        Me.ledArmingSp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledArmingSp.LEDColor = System.Drawing.Color.Fuchsia
        Me.ledArmingSp.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledArmingSp.LEDText = "Arming SP"
        Me.ledArmingSp.LEDValue = False
        Me.ledArmingSp.Location = New System.Drawing.Point(56, 63)
        Me.ledArmingSp.Margin = New System.Windows.Forms.Padding(0)
        Me.ledArmingSp.Name = "ledArmingSp"
        Me.ledArmingSp.Size = New System.Drawing.Size(70, 16)
        Me.ledArmingSp.TabIndex = 76
        Me.ledArmingSp.Tooltip = ""
        '
        'ledSipReg
        '
        Me.ledSipReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledSipReg.LEDColor = System.Drawing.Color.Red
        Me.ledSipReg.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledSipReg.LEDText = "SIP Reg"
        Me.ledSipReg.LEDValue = False
        Me.ledSipReg.Location = New System.Drawing.Point(3, 81)
        Me.ledSipReg.Margin = New System.Windows.Forms.Padding(0)
        Me.ledSipReg.Name = "ledSipReg"
        Me.ledSipReg.Size = New System.Drawing.Size(47, 16)
        Me.ledSipReg.TabIndex = 75
        Me.ledSipReg.Tooltip = ""
        '
        'ledEthernet
        '
        Me.ledEthernet.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledEthernet.LEDColor = System.Drawing.Color.Lime
        Me.ledEthernet.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledEthernet.LEDText = "Ethernet"
        Me.ledEthernet.LEDValue = False
        Me.ledEthernet.Location = New System.Drawing.Point(3, 63)
        Me.ledEthernet.Margin = New System.Windows.Forms.Padding(0)
        Me.ledEthernet.Name = "ledEthernet"
        Me.ledEthernet.Size = New System.Drawing.Size(47, 16)
        Me.ledEthernet.TabIndex = 74
        Me.ledEthernet.Tooltip = ""
        '
        'ledAlive
        '
        Me.ledAlive.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledAlive.LEDColor = System.Drawing.Color.Lime
        Me.ledAlive.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledAlive.LEDText = "Alive"
        Me.ledAlive.LEDValue = False
        Me.ledAlive.Location = New System.Drawing.Point(132, 117)
        Me.ledAlive.Margin = New System.Windows.Forms.Padding(0)
        Me.ledAlive.Name = "ledAlive"
        Me.ledAlive.Size = New System.Drawing.Size(70, 16)
        Me.ledAlive.TabIndex = 73
        Me.ledAlive.Tooltip = ""
        '
        'ledIrMcu
        '
        Me.ledIrMcu.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledIrMcu.LEDColor = System.Drawing.Color.Yellow
        Me.ledIrMcu.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledIrMcu.LEDText = "IR MCU"
        Me.ledIrMcu.LEDValue = False
        Me.ledIrMcu.Location = New System.Drawing.Point(132, 99)
        Me.ledIrMcu.Margin = New System.Windows.Forms.Padding(0)
        Me.ledIrMcu.Name = "ledIrMcu"
        Me.ledIrMcu.Size = New System.Drawing.Size(70, 16)
        Me.ledIrMcu.TabIndex = 72
        Me.ledIrMcu.Tooltip = ""
        '
        'ledIrRx
        '
        Me.ledIrRx.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledIrRx.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledIrRx.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledIrRx.LEDText = "IR Rx"
        Me.ledIrRx.LEDValue = False
        Me.ledIrRx.Location = New System.Drawing.Point(132, 81)
        Me.ledIrRx.Margin = New System.Windows.Forms.Padding(0)
        Me.ledIrRx.Name = "ledIrRx"
        Me.ledIrRx.Size = New System.Drawing.Size(70, 16)
        Me.ledIrRx.TabIndex = 71
        Me.ledIrRx.Tooltip = ""
        '
        'ledIrTx
        '
        Me.ledIrTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledIrTx.LEDColor = System.Drawing.Color.Cyan
        Me.ledIrTx.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledIrTx.LEDText = "IR Tx"
        Me.ledIrTx.LEDValue = False
        Me.ledIrTx.Location = New System.Drawing.Point(132, 63)
        Me.ledIrTx.Margin = New System.Windows.Forms.Padding(0)
        Me.ledIrTx.Name = "ledIrTx"
        Me.ledIrTx.Size = New System.Drawing.Size(70, 16)
        Me.ledIrTx.TabIndex = 70
        Me.ledIrTx.Tooltip = ""
        '
        'txtIpCameras
        '
        Me.txtIpCameras.BackColor = System.Drawing.Color.White
        Me.txtIpCameras.Location = New System.Drawing.Point(540, 40)
        Me.txtIpCameras.Name = "txtIpCameras"
        Me.txtIpCameras.ReadOnly = True
        Me.txtIpCameras.Size = New System.Drawing.Size(44, 20)
        Me.txtIpCameras.TabIndex = 92
        '
        'lblIpCameras
        '
        Me.lblIpCameras.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIpCameras.Location = New System.Drawing.Point(541, 26)
        Me.lblIpCameras.Name = "lblIpCameras"
        Me.lblIpCameras.Size = New System.Drawing.Size(72, 14)
        Me.lblIpCameras.TabIndex = 91
        Me.lblIpCameras.Text = "IP Cameras"
        '
        'ledPing
        '
        Me.ledPing.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledPing.LEDColor = System.Drawing.Color.Lime
        Me.ledPing.LEDFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ledPing.LEDText = "PING"
        Me.ledPing.LEDValue = False
        Me.ledPing.Location = New System.Drawing.Point(583, 40)
        Me.ledPing.Margin = New System.Windows.Forms.Padding(0)
        Me.ledPing.Name = "ledPing"
        Me.ledPing.Size = New System.Drawing.Size(29, 20)
        Me.ledPing.TabIndex = 93
        Me.ledPing.Tooltip = ""
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.DarkGray
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(3, 6)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(653, 15)
        Me.lblTitle.TabIndex = 94
        Me.lblTitle.Text = "Door Phone"
        '
        'tmrKeepAlive
        '
        Me.tmrKeepAlive.Interval = 20000
        '
        'prgIrLed
        '
        Me.prgIrLed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.prgIrLed.Location = New System.Drawing.Point(617, 237)
        Me.prgIrLed.Maximum = 255
        Me.prgIrLed.Name = "prgIrLed"
        Me.prgIrLed.Size = New System.Drawing.Size(36, 10)
        Me.prgIrLed.Step = 1
        Me.prgIrLed.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgIrLed.TabIndex = 95
        '
        'tmrDelay
        '
        '
        'trkIrLed
        '
        Me.trkIrLed.AutoSize = False
        Me.trkIrLed.Location = New System.Drawing.Point(623, 154)
        Me.trkIrLed.Maximum = 255
        Me.trkIrLed.Name = "trkIrLed"
        Me.trkIrLed.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trkIrLed.Size = New System.Drawing.Size(23, 86)
        Me.trkIrLed.TabIndex = 97
        '
        'lblIrLed
        '
        Me.lblIrLed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIrLed.Location = New System.Drawing.Point(615, 141)
        Me.lblIrLed.Name = "lblIrLed"
        Me.lblIrLed.Size = New System.Drawing.Size(41, 108)
        Me.lblIrLed.TabIndex = 96
        Me.lblIrLed.Text = "IR Led"
        '
        'chkAutoTelegroido
        '
        Me.chkAutoTelegroido.Location = New System.Drawing.Point(542, 98)
        Me.chkAutoTelegroido.Name = "chkAutoTelegroido"
        Me.chkAutoTelegroido.Size = New System.Drawing.Size(111, 17)
        Me.chkAutoTelegroido.TabIndex = 98
        Me.chkAutoTelegroido.Text = "Auto Telegroido"
        Me.chkAutoTelegroido.UseVisualStyleBackColor = True
        '
        'lblPhone
        '
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.Location = New System.Drawing.Point(539, 115)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(45, 20)
        Me.lblPhone.TabIndex = 99
        Me.lblPhone.Text = "Phone"
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.Color.White
        Me.txtPhone.Location = New System.Drawing.Point(583, 115)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(47, 20)
        Me.txtPhone.TabIndex = 100
        Me.txtPhone.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCall
        '
        Me.btnCall.Location = New System.Drawing.Point(629, 115)
        Me.btnCall.Name = "btnCall"
        Me.btnCall.Size = New System.Drawing.Size(27, 19)
        Me.btnCall.TabIndex = 102
        Me.btnCall.Text = "Call"
        Me.btnCall.UseCompatibleTextRendering = True
        Me.btnCall.UseVisualStyleBackColor = True
        '
        'lblAutoanswer
        '
        Me.lblAutoanswer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAutoanswer.Location = New System.Drawing.Point(541, 61)
        Me.lblAutoanswer.Name = "lblAutoanswer"
        Me.lblAutoanswer.Size = New System.Drawing.Size(72, 14)
        Me.lblAutoanswer.TabIndex = 103
        Me.lblAutoanswer.Text = "Autoanswer"
        '
        'txtAutoanswer
        '
        Me.txtAutoanswer.BackColor = System.Drawing.Color.White
        Me.txtAutoanswer.Location = New System.Drawing.Point(541, 75)
        Me.txtAutoanswer.Name = "txtAutoanswer"
        Me.txtAutoanswer.ReadOnly = True
        Me.txtAutoanswer.Size = New System.Drawing.Size(72, 20)
        Me.txtAutoanswer.TabIndex = 104
        Me.txtAutoanswer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnkPot
        '
        Me.lnkPot.ActiveLinkColor = System.Drawing.Color.Gray
        Me.lnkPot.AutoSize = True
        Me.lnkPot.DisabledLinkColor = System.Drawing.Color.Gray
        Me.lnkPot.LinkColor = System.Drawing.Color.Gray
        Me.lnkPot.Location = New System.Drawing.Point(612, 40)
        Me.lnkPot.Name = "lnkPot"
        Me.lnkPot.Size = New System.Drawing.Size(22, 13)
        Me.lnkPot.TabIndex = 105
        Me.lnkPot.TabStop = True
        Me.lnkPot.Text = "POT"
        Me.lnkPot.VisitedLinkColor = System.Drawing.Color.Silver
        '
        'Device_DoorPhone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.lnkPot)
        Me.Controls.Add(Me.txtAutoanswer)
        Me.Controls.Add(Me.lblAutoanswer)
        Me.Controls.Add(Me.btnCall)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.chkAutoTelegroido)
        Me.Controls.Add(Me.prgIrLed)
        Me.Controls.Add(Me.trkIrLed)
        Me.Controls.Add(Me.lblIrLed)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.ledPing)
        Me.Controls.Add(Me.txtIpCameras)
        Me.Controls.Add(Me.lblIpCameras)
        Me.Controls.Add(Me.trkVolume)
        Me.Controls.Add(Me.trkIr)
        Me.Controls.Add(Me.lblVolume)
        Me.Controls.Add(Me.lblIr)
        Me.Controls.Add(Me.axSipAgent)
        Me.Controls.Add(Me.btnClientType)
        Me.Controls.Add(Me.lnkClear)
        Me.Controls.Add(Me.ledDoorOpen)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.lblLog)
        Me.Controls.Add(Me.txtDistDisarm)
        Me.Controls.Add(Me.ledDistDisarm)
        Me.Controls.Add(Me.ledArmingSp)
        Me.Controls.Add(Me.ledSipReg)
        Me.Controls.Add(Me.ledEthernet)
        Me.Controls.Add(Me.ledAlive)
        Me.Controls.Add(Me.ledIrMcu)
        Me.Controls.Add(Me.ledIrRx)
        Me.Controls.Add(Me.ledIrTx)
        Me.Controls.Add(Me.txtClientType)
        Me.Controls.Add(Me.lblClientType)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.txtSubnetMask)
        Me.Controls.Add(Me.lblSubnetMask)
        Me.Controls.Add(Me.txtMacAddress)
        Me.Controls.Add(Me.lblMacAddress)
        Me.Controls.Add(Me.txtEthernetIp)
        Me.Controls.Add(Me.lblEthernetIp)
        Me.Controls.Add(Me.txtWanIp)
        Me.Controls.Add(Me.lblWanIp)
        Me.Controls.Add(Me.txtSip)
        Me.Controls.Add(Me.lblSip)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Device_DoorPhone"
        Me.Size = New System.Drawing.Size(664, 258)
        CType(Me.axSipAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkIr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkIrLed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
