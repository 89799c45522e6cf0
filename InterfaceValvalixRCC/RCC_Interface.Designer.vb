<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RCC_Interface
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TxPort = New System.Windows.Forms.Label()
        Me.Title = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxDestAds = New System.Windows.Forms.TextBox()
        Me.TxObjID = New System.Windows.Forms.TextBox()
        Me.Bt_Send = New System.Windows.Forms.Button()
        Me.CbService = New System.Windows.Forms.ComboBox()
        Me.CbObjType = New System.Windows.Forms.ComboBox()
        Me.CbPropID = New System.Windows.Forms.ComboBox()
        Me.BtDelLog = New System.Windows.Forms.Button()
        Me.ProtoInTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LastOut = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxResult = New System.Windows.Forms.TextBox()
        Me.LedOnLine = New InterfacesAndClasses.LED()
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.LedOK = New InterfacesAndClasses.LED()
        Me.LedRSIn = New InterfacesAndClasses.LED()
        Me.LedRSOut = New InterfacesAndClasses.LED()
        Me.LedBusOut = New InterfacesAndClasses.LED()
        Me.LedBusIn = New InterfacesAndClasses.LED()
        Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground()
        Me.TxBuffer = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TxPort
        '
        Me.TxPort.Location = New System.Drawing.Point(626, 157)
        Me.TxPort.Name = "TxPort"
        Me.TxPort.Size = New System.Drawing.Size(48, 16)
        Me.TxPort.TabIndex = 57
        Me.TxPort.Text = "TxPort"
        Me.TxPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Silver
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(101, 9)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(399, 15)
        Me.Title.TabIndex = 66
        Me.Title.Text = "Title"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(128, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(322, 16)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(127, 157)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(177, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 16)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(249, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(324, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 16)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(365, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 16)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxDestAds
        '
        Me.TxDestAds.Location = New System.Drawing.Point(127, 176)
        Me.TxDestAds.Name = "TxDestAds"
        Me.TxDestAds.Size = New System.Drawing.Size(48, 20)
        Me.TxDestAds.TabIndex = 78
        Me.TxDestAds.Text = "0"
        '
        'TxObjID
        '
        Me.TxObjID.Location = New System.Drawing.Point(324, 176)
        Me.TxObjID.Name = "TxObjID"
        Me.TxObjID.Size = New System.Drawing.Size(39, 20)
        Me.TxObjID.TabIndex = 82
        Me.TxObjID.Text = "0"
        '
        'Bt_Send
        '
        Me.Bt_Send.BackColor = System.Drawing.Color.Silver
        Me.Bt_Send.Location = New System.Drawing.Point(444, 157)
        Me.Bt_Send.Name = "Bt_Send"
        Me.Bt_Send.Size = New System.Drawing.Size(46, 39)
        Me.Bt_Send.TabIndex = 83
        Me.Bt_Send.Text = "Bt_Send"
        Me.Bt_Send.UseVisualStyleBackColor = False
        '
        'CbService
        '
        Me.CbService.FormattingEnabled = True
        Me.CbService.Items.AddRange(New Object() {"Item 1", "Item 2"})
        Me.CbService.Location = New System.Drawing.Point(177, 175)
        Me.CbService.Name = "CbService"
        Me.CbService.Size = New System.Drawing.Size(70, 21)
        Me.CbService.TabIndex = 84
        Me.CbService.Text = "Item 1"
        '
        'CbObjType
        '
        Me.CbObjType.FormattingEnabled = True
        Me.CbObjType.Items.AddRange(New Object() {"Item 1", "Item 2"})
        Me.CbObjType.Location = New System.Drawing.Point(249, 175)
        Me.CbObjType.Name = "CbObjType"
        Me.CbObjType.Size = New System.Drawing.Size(73, 21)
        Me.CbObjType.TabIndex = 85
        Me.CbObjType.Text = "Item 1"
        '
        'CbPropID
        '
        Me.CbPropID.FormattingEnabled = True
        Me.CbPropID.Items.AddRange(New Object() {"Item 1", "Item 2", "Item 3", "Item 4", "Item 5"})
        Me.CbPropID.Location = New System.Drawing.Point(365, 175)
        Me.CbPropID.Name = "CbPropID"
        Me.CbPropID.Size = New System.Drawing.Size(73, 21)
        Me.CbPropID.TabIndex = 86
        Me.CbPropID.Text = "Item 1"
        '
        'BtDelLog
        '
        Me.BtDelLog.BackColor = System.Drawing.Color.Silver
        Me.BtDelLog.Location = New System.Drawing.Point(456, 123)
        Me.BtDelLog.Name = "BtDelLog"
        Me.BtDelLog.Size = New System.Drawing.Size(37, 21)
        Me.BtDelLog.TabIndex = 87
        Me.BtDelLog.Text = "BtDelLog"
        Me.BtDelLog.UseVisualStyleBackColor = False
        '
        'ProtoInTimer
        '
        Me.ProtoInTimer.Interval = 1000
        '
        'LastOut
        '
        Me.LastOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastOut.Location = New System.Drawing.Point(128, 51)
        Me.LastOut.Multiline = True
        Me.LastOut.Name = "LastOut"
        Me.LastOut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LastOut.Size = New System.Drawing.Size(321, 100)
        Me.LastOut.TabIndex = 88
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(440, 213)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 21)
        Me.Button1.TabIndex = 89
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TxResult
        '
        Me.TxResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxResult.Location = New System.Drawing.Point(127, 202)
        Me.TxResult.Multiline = True
        Me.TxResult.Name = "TxResult"
        Me.TxResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxResult.Size = New System.Drawing.Size(311, 32)
        Me.TxResult.TabIndex = 90
        '
        'LedOnLine
        '
        Me.LedOnLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOnLine.LEDColor = System.Drawing.Color.Lime
        Me.LedOnLine.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOnLine.LEDText = "Online"
        Me.LedOnLine.LEDValue = False
        Me.LedOnLine.Location = New System.Drawing.Point(543, 140)
        Me.LedOnLine.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOnLine.Name = "LedOnLine"
        Me.LedOnLine.Size = New System.Drawing.Size(48, 16)
        Me.LedOnLine.TabIndex = 65
        Me.LedOnLine.Tooltip = ""
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = "Err"
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(458, 70)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = "LedErr"
        Me.LedErr.Size = New System.Drawing.Size(35, 16)
        Me.LedErr.TabIndex = 63
        Me.LedErr.Tooltip = ""
        '
        'LedOK
        '
        Me.LedOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOK.LEDColor = System.Drawing.Color.Lime
        Me.LedOK.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOK.LEDText = "OK"
        Me.LedOK.LEDValue = False
        Me.LedOK.Location = New System.Drawing.Point(458, 46)
        Me.LedOK.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOK.Name = "LedOK"
        Me.LedOK.Size = New System.Drawing.Size(35, 16)
        Me.LedOK.TabIndex = 62
        Me.LedOK.Tooltip = ""
        '
        'LedRSIn
        '
        Me.LedRSIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRSIn.LEDColor = System.Drawing.Color.Lime
        Me.LedRSIn.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRSIn.LEDText = "E"
        Me.LedRSIn.LEDValue = False
        Me.LedRSIn.Location = New System.Drawing.Point(517, 107)
        Me.LedRSIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedRSIn.Name = "LedRSIn"
        Me.LedRSIn.Size = New System.Drawing.Size(16, 16)
        Me.LedRSIn.TabIndex = 61
        Me.LedRSIn.Tooltip = ""
        '
        'LedRSOut
        '
        Me.LedRSOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRSOut.LEDColor = System.Drawing.Color.Lime
        Me.LedRSOut.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedRSOut.LEDText = "A"
        Me.LedRSOut.LEDValue = False
        Me.LedRSOut.Location = New System.Drawing.Point(598, 107)
        Me.LedRSOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LedRSOut.Name = "LedRSOut"
        Me.LedRSOut.Size = New System.Drawing.Size(16, 16)
        Me.LedRSOut.TabIndex = 60
        Me.LedRSOut.Tooltip = ""
        '
        'LedBusOut
        '
        Me.LedBusOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusOut.LEDColor = System.Drawing.Color.Lime
        Me.LedBusOut.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusOut.LEDText = "Out"
        Me.LedBusOut.LEDValue = False
        Me.LedBusOut.Location = New System.Drawing.Point(106, 151)
        Me.LedBusOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LedBusOut.Name = "LedBusOut"
        Me.LedBusOut.Size = New System.Drawing.Size(16, 16)
        Me.LedBusOut.TabIndex = 59
        Me.LedBusOut.Tooltip = ""
        '
        'LedBusIn
        '
        Me.LedBusIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusIn.LEDColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LedBusIn.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedBusIn.LEDText = "In"
        Me.LedBusIn.LEDValue = False
        Me.LedBusIn.Location = New System.Drawing.Point(106, 96)
        Me.LedBusIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedBusIn.Name = "LedBusIn"
        Me.LedBusIn.Size = New System.Drawing.Size(16, 16)
        Me.LedBusIn.TabIndex = 58
        Me.LedBusIn.Tooltip = ""
        '
        'ModulBackground1
        '
        Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground1.HouseBase = True
        Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground1.Name = "ModulBackground1"
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.HouseBase
        Me.ModulBackground1.Size = New System.Drawing.Size(700, 265)
        Me.ModulBackground1.TabIndex = 56
        '
        'TxBuffer
        '
        Me.TxBuffer.Location = New System.Drawing.Point(540, 82)
        Me.TxBuffer.Name = "TxBuffer"
        Me.TxBuffer.Size = New System.Drawing.Size(61, 16)
        Me.TxBuffer.TabIndex = 91
        Me.TxBuffer.Text = "buff_len"
        '
        'RCC_Interface
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TxBuffer)
        Me.Controls.Add(Me.TxResult)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LastOut)
        Me.Controls.Add(Me.BtDelLog)
        Me.Controls.Add(Me.CbPropID)
        Me.Controls.Add(Me.CbObjType)
        Me.Controls.Add(Me.CbService)
        Me.Controls.Add(Me.Bt_Send)
        Me.Controls.Add(Me.TxObjID)
        Me.Controls.Add(Me.TxDestAds)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.LedOnLine)
        Me.Controls.Add(Me.LedErr)
        Me.Controls.Add(Me.LedOK)
        Me.Controls.Add(Me.LedRSIn)
        Me.Controls.Add(Me.LedRSOut)
        Me.Controls.Add(Me.LedBusOut)
        Me.Controls.Add(Me.LedBusIn)
        Me.Controls.Add(Me.TxPort)
        Me.Controls.Add(Me.ModulBackground1)
        Me.Name = "RCC_Interface"
        Me.Size = New System.Drawing.Size(700, 265)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LedOnLine As InterfacesAndClasses.LED
    Friend WithEvents LedErr As InterfacesAndClasses.LED
    Friend WithEvents LedOK As InterfacesAndClasses.LED
    Friend WithEvents LedRSIn As InterfacesAndClasses.LED
    Friend WithEvents LedRSOut As InterfacesAndClasses.LED
    Friend WithEvents LedBusOut As InterfacesAndClasses.LED
    Friend WithEvents LedBusIn As InterfacesAndClasses.LED
    Friend WithEvents TxPort As System.Windows.Forms.Label
    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxDestAds As System.Windows.Forms.TextBox
    Friend WithEvents TxObjID As System.Windows.Forms.TextBox
    Friend WithEvents Bt_Send As System.Windows.Forms.Button
    Friend WithEvents CbService As System.Windows.Forms.ComboBox
    Friend WithEvents CbObjType As System.Windows.Forms.ComboBox
    Friend WithEvents CbPropID As System.Windows.Forms.ComboBox
    Friend WithEvents BtDelLog As System.Windows.Forms.Button
    Friend WithEvents ProtoInTimer As System.Windows.Forms.Timer
    Friend WithEvents LastOut As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TxResult As System.Windows.Forms.TextBox
    Friend WithEvents TxBuffer As System.Windows.Forms.Label

End Class
