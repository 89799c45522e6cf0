Partial Class RenleVexTS_Interface
    Inherits System.Windows.Forms.UserControl

    'Requird by the Windows Form Designer


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.TxPort = New System.Windows.Forms.Label()
        Me.TxOutConsole = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DisplayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StartTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TxInputValues = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RequestTimer = New System.Windows.Forms.Timer(Me.components)
        Me.InQueueTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxByteWrite = New System.Windows.Forms.Label()
        Me.TxByteRead = New System.Windows.Forms.Label()
        Me.TxCycles = New System.Windows.Forms.Label()
        Me.BtReconnect = New System.Windows.Forms.LinkLabel()
        Me.TXQueueLength = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxBroadcast = New System.Windows.Forms.TextBox()
        Me.LedInOK = New InterfacesAndClasses.LED()
        Me.LedACK = New InterfacesAndClasses.LED()
        Me.LedChng = New InterfacesAndClasses.LED()
        Me.LedOnLine = New InterfacesAndClasses.LED()
        Me.LedNoAds = New InterfacesAndClasses.LED()
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.LedOK = New InterfacesAndClasses.LED()
        Me.LedRSIn = New InterfacesAndClasses.LED()
        Me.LedRSOut = New InterfacesAndClasses.LED()
        Me.LedBusOut = New InterfacesAndClasses.LED()
        Me.LedBusIn = New InterfacesAndClasses.LED()
        Me.ModulBackground = New InterfacesAndClasses.ModulBackground()
        Me.LedBC = New InterfacesAndClasses.LED()
        Me.DirectGatewayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DG_FileSystemWatcher = New System.IO.FileSystemWatcher()
        CType(Me.DG_FileSystemWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxPort
        '
        Me.TxPort.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxPort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxPort.ForeColor = System.Drawing.Color.Black
        Me.TxPort.Location = New System.Drawing.Point(620, 192)
        Me.TxPort.Name = ""
        Me.TxPort.Size = New System.Drawing.Size(92, 38)
        Me.TxPort.TabIndex = 33
        Me.TxPort.Text = ""
        '
        'TxOutConsole
        '
        Me.TxOutConsole.BackColor = System.Drawing.Color.LightGray
        Me.TxOutConsole.Font = New System.Drawing.Font("", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxOutConsole.ForeColor = System.Drawing.Color.Black
        Me.TxOutConsole.Location = New System.Drawing.Point(341, 57)
        Me.TxOutConsole.Multiline = True
        Me.TxOutConsole.Name = ""
        Me.TxOutConsole.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxOutConsole.Size = New System.Drawing.Size(110, 155)
        Me.TxOutConsole.TabIndex = 43
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(100, 20)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(400, 14)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = ""
        '
        'DisplayTimer
        '
        Me.DisplayTimer.Interval = 1000
        '
        'TxInputValues
        '
        Me.TxInputValues.BackColor = System.Drawing.Color.LightGray
        Me.TxInputValues.Font = New System.Drawing.Font("", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxInputValues.ForeColor = System.Drawing.Color.Black
        Me.TxInputValues.Location = New System.Drawing.Point(131, 57)
        Me.TxInputValues.Multiline = True
        Me.TxInputValues.Name = ""
        Me.TxInputValues.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxInputValues.Size = New System.Drawing.Size(204, 155)
        Me.TxInputValues.TabIndex = 49
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(131, 39)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(204, 17)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(341, 39)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RequestTimer
        '
        Me.RequestTimer.Interval = 500
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(523, 256)
        Me.Label5.Name = ""
        Me.Label5.Size = New System.Drawing.Size(53, 15)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.UseCompatibleTextRendering = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(633, 256)
        Me.Label8.Name = ""
        Me.Label8.Size = New System.Drawing.Size(53, 15)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = ""
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.UseCompatibleTextRendering = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(578, 256)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(53, 15)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = ""
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.UseCompatibleTextRendering = True
        '
        'TxByteWrite
        '
        Me.TxByteWrite.BackColor = System.Drawing.Color.White
        Me.TxByteWrite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxByteWrite.ForeColor = System.Drawing.Color.Black
        Me.TxByteWrite.Location = New System.Drawing.Point(633, 272)
        Me.TxByteWrite.Name = ""
        Me.TxByteWrite.Size = New System.Drawing.Size(53, 16)
        Me.TxByteWrite.TabIndex = 57
        Me.TxByteWrite.Text = ""
        Me.TxByteWrite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxByteRead
        '
        Me.TxByteRead.BackColor = System.Drawing.Color.White
        Me.TxByteRead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxByteRead.ForeColor = System.Drawing.Color.Black
        Me.TxByteRead.Location = New System.Drawing.Point(578, 272)
        Me.TxByteRead.Name = ""
        Me.TxByteRead.Size = New System.Drawing.Size(53, 16)
        Me.TxByteRead.TabIndex = 56
        Me.TxByteRead.Text = ""
        Me.TxByteRead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxCycles
        '
        Me.TxCycles.BackColor = System.Drawing.Color.White
        Me.TxCycles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxCycles.ForeColor = System.Drawing.Color.Black
        Me.TxCycles.Location = New System.Drawing.Point(523, 272)
        Me.TxCycles.Name = ""
        Me.TxCycles.Size = New System.Drawing.Size(53, 16)
        Me.TxCycles.TabIndex = 61
        Me.TxCycles.Text = ""
        Me.TxCycles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtReconnect
        '
        Me.BtReconnect.AutoSize = True
        Me.BtReconnect.Font = New System.Drawing.Font("", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtReconnect.LinkColor = System.Drawing.Color.Silver
        Me.BtReconnect.Location = New System.Drawing.Point(631, 131)
        Me.BtReconnect.Name = ""
        Me.BtReconnect.Size = New System.Drawing.Size(43, 9)
        Me.BtReconnect.TabIndex = 62
        Me.BtReconnect.TabStop = True
        Me.BtReconnect.Text = ""
        Me.BtReconnect.VisitedLinkColor = System.Drawing.Color.Silver
        '
        'TXQueueLength
        '
        Me.TXQueueLength.BackColor = System.Drawing.Color.White
        Me.TXQueueLength.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TXQueueLength.ForeColor = System.Drawing.Color.Black
        Me.TXQueueLength.Location = New System.Drawing.Point(558, 218)
        Me.TXQueueLength.Name = ""
        Me.TXQueueLength.Size = New System.Drawing.Size(53, 16)
        Me.TXQueueLength.TabIndex = 64
        Me.TXQueueLength.Text = ""
        Me.TXQueueLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(558, 202)
        Me.Label6.Name = ""
        Me.Label6.Size = New System.Drawing.Size(53, 15)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.UseCompatibleTextRendering = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(131, 218)
        Me.Label4.Name = ""
        Me.Label4.Size = New System.Drawing.Size(320, 17)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxBroadcast
        '
        Me.TxBroadcast.BackColor = System.Drawing.Color.LightGray
        Me.TxBroadcast.Font = New System.Drawing.Font("", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxBroadcast.ForeColor = System.Drawing.Color.Black
        Me.TxBroadcast.Location = New System.Drawing.Point(131, 235)
        Me.TxBroadcast.Multiline = True
        Me.TxBroadcast.Name = ""
        Me.TxBroadcast.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxBroadcast.Size = New System.Drawing.Size(320, 70)
        Me.TxBroadcast.TabIndex = 66
        '
        'LedInOK
        '
        Me.LedInOK.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedInOK.LEDColor = System.Drawing.Color.GreenYellow
        Me.LedInOK.LEDFont = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedInOK.LEDText = ""
        Me.LedInOK.LEDValue = False
        Me.LedInOK.Location = New System.Drawing.Point(460, 196)
        Me.LedInOK.Margin = New System.Windows.Forms.Padding(0)
        Me.LedInOK.Name = ""
        Me.LedInOK.Size = New System.Drawing.Size(35, 16)
        Me.LedInOK.TabIndex = 55
        Me.LedInOK.Tooltip = ""
        '
        'LedACK
        '
        Me.LedACK.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedACK.LEDColor = System.Drawing.Color.GreenYellow
        Me.LedACK.LEDFont = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedACK.LEDText = ""
        Me.LedACK.LEDValue = False
        Me.LedACK.Location = New System.Drawing.Point(460, 176)
        Me.LedACK.Margin = New System.Windows.Forms.Padding(0)
        Me.LedACK.Name = ""
        Me.LedACK.Size = New System.Drawing.Size(35, 16)
        Me.LedACK.TabIndex = 54
        Me.LedACK.Tooltip = ""
        '
        'LedChng
        '
        Me.LedChng.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedChng.LEDColor = System.Drawing.Color.Cyan
        Me.LedChng.LEDFont = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedChng.LEDText = ""
        Me.LedChng.LEDValue = False
        Me.LedChng.Location = New System.Drawing.Point(460, 71)
        Me.LedChng.Margin = New System.Windows.Forms.Padding(0)
        Me.LedChng.Name = ""
        Me.LedChng.Size = New System.Drawing.Size(35, 16)
        Me.LedChng.TabIndex = 53
        Me.LedChng.Tooltip = ""
        '
        'LedOnLine
        '
        Me.LedOnLine.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOnLine.LEDColor = System.Drawing.Color.Cyan
        Me.LedOnLine.LEDFont = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOnLine.LEDText = ""
        Me.LedOnLine.LEDValue = False
        Me.LedOnLine.Location = New System.Drawing.Point(541, 145)
        Me.LedOnLine.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOnLine.Name = ""
        Me.LedOnLine.Size = New System.Drawing.Size(46, 16)
        Me.LedOnLine.TabIndex = 47
        Me.LedOnLine.Tooltip = ""
        '
        'LedNoAds
        '
        Me.LedNoAds.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedNoAds.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedNoAds.LEDFont = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedNoAds.LEDText = ""
        Me.LedNoAds.LEDValue = False
        Me.LedNoAds.Location = New System.Drawing.Point(460, 218)
        Me.LedNoAds.Margin = New System.Windows.Forms.Padding(0)
        Me.LedNoAds.Name = ""
        Me.LedNoAds.Size = New System.Drawing.Size(35, 16)
        Me.LedNoAds.TabIndex = 45
        Me.LedNoAds.Tooltip = ""
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LedErr.LEDFont = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = ""
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(460, 287)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = ""
        Me.LedErr.Size = New System.Drawing.Size(35, 16)
        Me.LedErr.TabIndex = 39
        Me.LedErr.Tooltip = ""
        '
        'LedOK
        '
        Me.LedOK.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOK.LEDColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LedOK.LEDFont = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOK.LEDText = ""
        Me.LedOK.LEDValue = False
        Me.LedOK.Location = New System.Drawing.Point(460, 237)
        Me.LedOK.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOK.Name = ""
        Me.LedOK.Size = New System.Drawing.Size(35, 16)
        Me.LedOK.TabIndex = 38
        Me.LedOK.Tooltip = ""
        '
        'LedRSIn
        '
        Me.LedRSIn.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRSIn.LEDColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LedRSIn.LEDFont = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRSIn.LEDText = ""
        Me.LedRSIn.LEDValue = False
        Me.LedRSIn.Location = New System.Drawing.Point(520, 176)
        Me.LedRSIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedRSIn.Name = ""
        Me.LedRSIn.Size = New System.Drawing.Size(16, 16)
        Me.LedRSIn.TabIndex = 37
        Me.LedRSIn.Tooltip = ""
        '
        'LedRSOut
        '
        Me.LedRSOut.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRSOut.LEDColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LedRSOut.LEDFont = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRSOut.LEDText = ""
        Me.LedRSOut.LEDValue = False
        Me.LedRSOut.Location = New System.Drawing.Point(595, 176)
        Me.LedRSOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LedRSOut.Name = ""
        Me.LedRSOut.Size = New System.Drawing.Size(16, 16)
        Me.LedRSOut.TabIndex = 36
        Me.LedRSOut.Tooltip = ""
        '
        'LedBusOut
        '
        Me.LedBusOut.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusOut.LEDColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LedBusOut.LEDFont = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusOut.LEDText = ""
        Me.LedBusOut.LEDValue = False
        Me.LedBusOut.Location = New System.Drawing.Point(108, 192)
        Me.LedBusOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LedBusOut.Name = ""
        Me.LedBusOut.Size = New System.Drawing.Size(16, 16)
        Me.LedBusOut.TabIndex = 35
        Me.LedBusOut.Tooltip = ""
        '
        'LedBusIn
        '
        Me.LedBusIn.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusIn.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedBusIn.LEDFont = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusIn.LEDText = ""
        Me.LedBusIn.LEDValue = False
        Me.LedBusIn.Location = New System.Drawing.Point(108, 124)
        Me.LedBusIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedBusIn.Name = ""
        Me.LedBusIn.Size = New System.Drawing.Size(16, 16)
        Me.LedBusIn.TabIndex = 34
        Me.LedBusIn.Tooltip = ""
        '
        'ModulBackground
        '
        Me.ModulBackground.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ModulBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground.HouseBase = True
        Me.ModulBackground.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground.Name = ""
        Me.ModulBackground.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.[Interface]
        Me.ModulBackground.Size = New System.Drawing.Size(853, 337)
        Me.ModulBackground.TabIndex = 0
        '
        'LedBC
        '
        Me.LedBC.Font = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBC.LEDColor = System.Drawing.Color.Fuchsia
        Me.LedBC.LEDFont = New System.Drawing.Font("", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBC.LEDText = ""
        Me.LedBC.LEDValue = False
        Me.LedBC.Location = New System.Drawing.Point(460, 256)
        Me.LedBC.Margin = New System.Windows.Forms.Padding(0)
        Me.LedBC.Name = ""
        Me.LedBC.Size = New System.Drawing.Size(35, 16)
        Me.LedBC.TabIndex = 67
        Me.LedBC.Tooltip = ""
        '
        'DirectGatewayTimer
        '
        Me.DirectGatewayTimer.Interval = 1000
        '
        'DG_FileSystemWatcher
        '
        Me.DG_FileSystemWatcher.EnableRaisingEvents = True
        Me.DG_FileSystemWatcher.SynchronizingObject = Me
        '
        'RenleVexTS_Interface
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LedBC)
        Me.Controls.Add(Me.TxBroadcast)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TXQueueLength)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BtReconnect)
        Me.Controls.Add(Me.TxCycles)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxByteWrite)
        Me.Controls.Add(Me.TxByteRead)
        Me.Controls.Add(Me.LedInOK)
        Me.Controls.Add(Me.LedACK)
        Me.Controls.Add(Me.LedChng)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxInputValues)
        Me.Controls.Add(Me.LedOnLine)
        Me.Controls.Add(Me.LedNoAds)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxOutConsole)
        Me.Controls.Add(Me.LedErr)
        Me.Controls.Add(Me.LedOK)
        Me.Controls.Add(Me.LedRSIn)
        Me.Controls.Add(Me.LedRSOut)
        Me.Controls.Add(Me.LedBusOut)
        Me.Controls.Add(Me.LedBusIn)
        Me.Controls.Add(Me.TxPort)
        Me.Controls.Add(Me.ModulBackground)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = ""
        Me.Size = New System.Drawing.Size(853, 337)
        CType(Me.DG_FileSystemWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents SerialPort As System.IO.Ports.SerialPort
    Private WithEvents TxPort As System.Windows.Forms.Label
    Private WithEvents TxOutConsole As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents DisplayTimer As System.Windows.Forms.Timer
    Private WithEvents StartTimer As System.Windows.Forms.Timer
    Private WithEvents TxInputValues As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents RequestTimer As System.Windows.Forms.Timer
    Private WithEvents InQueueTimer As System.Windows.Forms.Timer
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents TxByteWrite As System.Windows.Forms.Label
    Private WithEvents TxByteRead As System.Windows.Forms.Label
    Private WithEvents TxCycles As System.Windows.Forms.Label
    Private WithEvents BtReconnect As System.Windows.Forms.LinkLabel
    Private WithEvents TXQueueLength As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents TxBroadcast As System.Windows.Forms.TextBox
    Private WithEvents LedInOK As InterfacesAndClasses.LED
    Private WithEvents LedACK As InterfacesAndClasses.LED
    Private WithEvents LedChng As InterfacesAndClasses.LED
    Private WithEvents LedOnLine As InterfacesAndClasses.LED
    Private WithEvents LedNoAds As InterfacesAndClasses.LED
    Private WithEvents LedErr As InterfacesAndClasses.LED
    Private WithEvents LedOK As InterfacesAndClasses.LED
    Private WithEvents LedRSIn As InterfacesAndClasses.LED
    Private WithEvents LedRSOut As InterfacesAndClasses.LED
    Private WithEvents LedBusOut As InterfacesAndClasses.LED
    Private WithEvents LedBusIn As InterfacesAndClasses.LED
    Private WithEvents ModulBackground As InterfacesAndClasses.ModulBackground
    Private WithEvents LedBC As InterfacesAndClasses.LED
    Private WithEvents DirectGatewayTimer As System.Windows.Forms.Timer
    Private WithEvents DG_FileSystemWatcher As System.IO.FileSystemWatcher
End Class
