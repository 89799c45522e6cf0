<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eHomeServer_HandyGateway_StdPDU
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eHomeServer_HandyGateway_StdPDU))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtSimOut = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxLastOut = New System.Windows.Forms.Label()
        Me.BtSimIn = New System.Windows.Forms.Button()
        Me.TxLastIn = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ConnectTimer = New System.Timers.Timer()
        Me.SenderTimer = New System.Timers.Timer()
        Me.CBSim = New System.Windows.Forms.CheckBox()
        Me.LedPrg = New InterfacesAndClasses.LED()
        Me.LedScann = New InterfacesAndClasses.LED()
        Me.LedOk = New InterfacesAndClasses.LED()
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground()
        Me.TxComPort = New System.Windows.Forms.Label()
        Me.TxComLogLab = New System.Windows.Forms.Label()
        Me.BtTest = New System.Windows.Forms.LinkLabel()
        Me.SerialPortHandy = New System.IO.Ports.SerialPort(Me.components)
        Me.LedOnline = New InterfacesAndClasses.LED()
        Me.SerOutTimer = New System.Timers.Timer()
        Me.TxComLog = New System.Windows.Forms.TextBox()
        Me.SerInTimer = New System.Timers.Timer()
        Me.TxSignal = New System.Windows.Forms.Label()
        Me.CBDelSMS = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SenderTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerOutTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerInTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(556, 130)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 16)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Handy Gateway"
        '
        'BtSimOut
        '
        Me.BtSimOut.BackColor = System.Drawing.Color.LightGray
        Me.BtSimOut.Font = New System.Drawing.Font("Arial Narrow", 7.0!)
        Me.BtSimOut.ForeColor = System.Drawing.Color.Black
        Me.BtSimOut.Location = New System.Drawing.Point(264, 40)
        Me.BtSimOut.Name = "BtSimOut"
        Me.BtSimOut.Size = New System.Drawing.Size(40, 16)
        Me.BtSimOut.TabIndex = 62
        Me.BtSimOut.Text = "Sim"
        Me.BtSimOut.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(304, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(188, 16)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Letzte-Aktion-in"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxLastOut
        '
        Me.TxLastOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxLastOut.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxLastOut.ForeColor = System.Drawing.Color.Black
        Me.TxLastOut.Location = New System.Drawing.Point(264, 56)
        Me.TxLastOut.Name = "TxLastOut"
        Me.TxLastOut.Size = New System.Drawing.Size(228, 100)
        Me.TxLastOut.TabIndex = 60
        '
        'BtSimIn
        '
        Me.BtSimIn.BackColor = System.Drawing.Color.LightGray
        Me.BtSimIn.Font = New System.Drawing.Font("Arial Narrow", 7.0!)
        Me.BtSimIn.ForeColor = System.Drawing.Color.Black
        Me.BtSimIn.Location = New System.Drawing.Point(216, 40)
        Me.BtSimIn.Name = "BtSimIn"
        Me.BtSimIn.Size = New System.Drawing.Size(40, 16)
        Me.BtSimIn.TabIndex = 65
        Me.BtSimIn.Text = "SMS"
        Me.BtSimIn.UseVisualStyleBackColor = False
        '
        'TxLastIn
        '
        Me.TxLastIn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxLastIn.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxLastIn.ForeColor = System.Drawing.Color.Black
        Me.TxLastIn.Location = New System.Drawing.Point(28, 56)
        Me.TxLastIn.Name = "TxLastIn"
        Me.TxLastIn.Size = New System.Drawing.Size(228, 100)
        Me.TxLastIn.TabIndex = 63
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(28, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 16)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "SimIn"
        '
        'ConnectTimer
        '
        Me.ConnectTimer.Interval = 120000.0R
        Me.ConnectTimer.SynchronizingObject = Me
        '
        'SenderTimer
        '
        Me.SenderTimer.Enabled = True
        Me.SenderTimer.Interval = 30000.0R
        Me.SenderTimer.SynchronizingObject = Me
        '
        'CBSim
        '
        Me.CBSim.BackColor = System.Drawing.Color.Gainsboro
        Me.CBSim.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBSim.Location = New System.Drawing.Point(28, 284)
        Me.CBSim.Name = "CBSim"
        Me.CBSim.Size = New System.Drawing.Size(44, 16)
        Me.CBSim.TabIndex = 71
        Me.CBSim.Text = "Sim"
        Me.CBSim.UseVisualStyleBackColor = False
        '
        'LedPrg
        '
        Me.LedPrg.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedPrg.LEDColor = System.Drawing.Color.Blue
        Me.LedPrg.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedPrg.LEDText = "Prg"
        Me.LedPrg.LEDValue = False
        Me.LedPrg.Location = New System.Drawing.Point(388, 284)
        Me.LedPrg.Margin = New System.Windows.Forms.Padding(0)
        Me.LedPrg.Name = "LedPrg"
        Me.LedPrg.Size = New System.Drawing.Size(32, 16)
        Me.LedPrg.TabIndex = 72
        Me.LedPrg.Tooltip = ""
        '
        'LedScann
        '
        Me.LedScann.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedScann.LEDColor = System.Drawing.Color.Aqua
        Me.LedScann.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedScann.LEDText = "Scann"
        Me.LedScann.LEDValue = False
        Me.LedScann.Location = New System.Drawing.Point(348, 284)
        Me.LedScann.Margin = New System.Windows.Forms.Padding(0)
        Me.LedScann.Name = "LedScann"
        Me.LedScann.Size = New System.Drawing.Size(36, 16)
        Me.LedScann.TabIndex = 70
        Me.LedScann.Tooltip = ""
        '
        'LedOk
        '
        Me.LedOk.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOk.LEDColor = System.Drawing.Color.Lime
        Me.LedOk.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOk.LEDText = "Ok"
        Me.LedOk.LEDValue = False
        Me.LedOk.Location = New System.Drawing.Point(424, 284)
        Me.LedOk.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOk.Name = "LedOk"
        Me.LedOk.Size = New System.Drawing.Size(32, 16)
        Me.LedOk.TabIndex = 69
        Me.LedOk.Tooltip = ""
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = "Err"
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(460, 284)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = "LedErr"
        Me.LedErr.Size = New System.Drawing.Size(32, 16)
        Me.LedErr.TabIndex = 68
        Me.LedErr.Tooltip = ""
        '
        'ModulBackground1
        '
        Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground1.HouseBase = False
        Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground1.Name = "ModulBackground1"
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.HalfHory1
        Me.ModulBackground1.Size = New System.Drawing.Size(750, 329)
        Me.ModulBackground1.TabIndex = 55
        '
        'TxComPort
        '
        Me.TxComPort.BackColor = System.Drawing.Color.White
        Me.TxComPort.ForeColor = System.Drawing.Color.Black
        Me.TxComPort.Location = New System.Drawing.Point(504, 179)
        Me.TxComPort.Name = "TxComPort"
        Me.TxComPort.Size = New System.Drawing.Size(67, 16)
        Me.TxComPort.TabIndex = 73
        Me.TxComPort.Text = "Com Port 9"
        Me.TxComPort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TxComLogLab
        '
        Me.TxComLogLab.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxComLogLab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxComLogLab.ForeColor = System.Drawing.Color.Black
        Me.TxComLogLab.Location = New System.Drawing.Point(28, 163)
        Me.TxComLogLab.Name = "TxComLogLab"
        Me.TxComLogLab.Size = New System.Drawing.Size(464, 16)
        Me.TxComLogLab.TabIndex = 75
        Me.TxComLogLab.Text = "Com Log"
        '
        'BtTest
        '
        Me.BtTest.ActiveLinkColor = System.Drawing.Color.Silver
        Me.BtTest.AutoSize = True
        Me.BtTest.BackColor = System.Drawing.Color.Gainsboro
        Me.BtTest.LinkColor = System.Drawing.Color.Silver
        Me.BtTest.Location = New System.Drawing.Point(78, 287)
        Me.BtTest.Name = "BtTest"
        Me.BtTest.Size = New System.Drawing.Size(28, 13)
        Me.BtTest.TabIndex = 76
        Me.BtTest.TabStop = True
        Me.BtTest.Text = "Test"
        Me.BtTest.VisitedLinkColor = System.Drawing.Color.Silver
        '
        'SerialPortHandy
        '
        Me.SerialPortHandy.ReadTimeout = 500
        Me.SerialPortHandy.WriteTimeout = 500
        '
        'LedOnline
        '
        Me.LedOnline.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOnline.LEDColor = System.Drawing.Color.Lime
        Me.LedOnline.LEDFont = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOnline.LEDText = "Online"
        Me.LedOnline.LEDValue = False
        Me.LedOnline.Location = New System.Drawing.Point(567, 200)
        Me.LedOnline.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOnline.Name = "LedOnline"
        Me.LedOnline.Size = New System.Drawing.Size(48, 16)
        Me.LedOnline.TabIndex = 77
        Me.LedOnline.Tooltip = ""
        '
        'SerOutTimer
        '
        Me.SerOutTimer.Interval = 500.0R
        Me.SerOutTimer.SynchronizingObject = Me
        '
        'TxComLog
        '
        Me.TxComLog.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxComLog.Location = New System.Drawing.Point(28, 179)
        Me.TxComLog.Multiline = True
        Me.TxComLog.Name = "TxComLog"
        Me.TxComLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxComLog.Size = New System.Drawing.Size(463, 101)
        Me.TxComLog.TabIndex = 78
        '
        'SerInTimer
        '
        Me.SerInTimer.Interval = 1000.0R
        Me.SerInTimer.SynchronizingObject = Me
        '
        'TxSignal
        '
        Me.TxSignal.Location = New System.Drawing.Point(531, 101)
        Me.TxSignal.Name = "TxSignal"
        Me.TxSignal.Size = New System.Drawing.Size(114, 19)
        Me.TxSignal.TabIndex = 79
        Me.TxSignal.Text = "Kein Signal"
        Me.TxSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBDelSMS
        '
        Me.CBDelSMS.BackColor = System.Drawing.Color.Gainsboro
        Me.CBDelSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBDelSMS.Location = New System.Drawing.Point(134, 284)
        Me.CBDelSMS.Name = "CBDelSMS"
        Me.CBDelSMS.Size = New System.Drawing.Size(122, 16)
        Me.CBDelSMS.TabIndex = 80
        Me.CBDelSMS.Text = "Alle SMS löschen"
        Me.CBDelSMS.UseVisualStyleBackColor = False
        '
        'eHomeServer_HandyGateway_StdPDU
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CBDelSMS)
        Me.Controls.Add(Me.TxSignal)
        Me.Controls.Add(Me.TxComLog)
        Me.Controls.Add(Me.LedOnline)
        Me.Controls.Add(Me.BtTest)
        Me.Controls.Add(Me.TxComLogLab)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TxComPort)
        Me.Controls.Add(Me.LedPrg)
        Me.Controls.Add(Me.CBSim)
        Me.Controls.Add(Me.LedScann)
        Me.Controls.Add(Me.LedOk)
        Me.Controls.Add(Me.LedErr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtSimIn)
        Me.Controls.Add(Me.TxLastIn)
        Me.Controls.Add(Me.BtSimOut)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxLastOut)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ModulBackground1)
        Me.Name = "eHomeServer_HandyGateway_StdPDU"
        Me.Size = New System.Drawing.Size(750, 329)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SenderTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerOutTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerInTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtSimOut As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxLastOut As System.Windows.Forms.Label
    Friend WithEvents TxLastIn As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ConnectTimer As System.Timers.Timer
    Friend WithEvents BtSimIn As System.Windows.Forms.Button
    Friend WithEvents SenderTimer As System.Timers.Timer
    Friend WithEvents LedErr As InterfacesAndClasses.LED
    Friend WithEvents LedOk As InterfacesAndClasses.LED
    Friend WithEvents LedPrg As InterfacesAndClasses.LED
    Friend WithEvents LedScann As InterfacesAndClasses.LED
    Friend WithEvents TxComPort As System.Windows.Forms.Label
    Friend WithEvents TxComLogLab As System.Windows.Forms.Label
    Friend WithEvents BtTest As System.Windows.Forms.LinkLabel
    Friend WithEvents SerialPortHandy As System.IO.Ports.SerialPort
    Friend WithEvents LedOnline As InterfacesAndClasses.LED
    Friend WithEvents SerOutTimer As System.Timers.Timer
    Friend WithEvents TxComLog As System.Windows.Forms.TextBox
    Friend WithEvents SerInTimer As System.Timers.Timer
    Friend WithEvents TxSignal As System.Windows.Forms.Label
    Friend WithEvents CBDelSMS As System.Windows.Forms.CheckBox
    Friend WithEvents CBSim As System.Windows.Forms.CheckBox
End Class
