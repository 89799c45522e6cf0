<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MailGateway_Std_SMTP_POP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MailGateway_Std_SMTP_POP))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.SimInButton = New System.Windows.Forms.Button
        Me.SimOutButton = New System.Windows.Forms.Button
        Me.CaptionLabel = New System.Windows.Forms.Label
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.LogTextBox = New System.Windows.Forms.TextBox
        Me.CheckNowButton = New System.Windows.Forms.Button
        Me.SenderTimer = New System.Timers.Timer
        Me.ReceiveTimer = New System.Timers.Timer
        Me.AttachmentDialog = New System.Windows.Forms.OpenFileDialog
        Me.ReceiveLed = New InterfacesAndClasses.LED
        Me.ProgressLed = New InterfacesAndClasses.LED
        Me.ScanLed = New InterfacesAndClasses.LED
        Me.OkLed = New InterfacesAndClasses.LED
        Me.ErrorLed = New InterfacesAndClasses.LED
        Me.BackgroundPanel = New InterfacesAndClasses.ModulBackground
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SenderTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReceiveTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Silver
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Black
        Me.TitleLabel.Location = New System.Drawing.Point(20, 16)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(480, 16)
        Me.TitleLabel.TabIndex = 57
        Me.TitleLabel.Text = "SMTP Mail-Sender (SMTP-Server)"
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SubtitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SubtitleLabel.ForeColor = System.Drawing.Color.Black
        Me.SubtitleLabel.Location = New System.Drawing.Point(28, 40)
        Me.SubtitleLabel.Name = "Label2"
        Me.SubtitleLabel.Size = New System.Drawing.Size(188, 16)
        Me.SubtitleLabel.TabIndex = 68
        Me.SubtitleLabel.Text = "Connection Log:"
        '
        'SimInButton
        '
        Me.SimInButton.BackColor = System.Drawing.Color.LightGray
        Me.SimInButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.SimInButton.ForeColor = System.Drawing.Color.Black
        Me.SimInButton.Location = New System.Drawing.Point(216, 40)
        Me.SimInButton.Name = "BtSimIn"
        Me.SimInButton.Size = New System.Drawing.Size(40, 16)
        Me.SimInButton.TabIndex = 76
        Me.SimInButton.Text = "SimIn"
        Me.SimInButton.UseVisualStyleBackColor = False
        '
        'SimOutButton
        '
        Me.SimOutButton.BackColor = System.Drawing.Color.LightGray
        Me.SimOutButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.SimOutButton.ForeColor = System.Drawing.Color.Black
        Me.SimOutButton.Location = New System.Drawing.Point(264, 40)
        Me.SimOutButton.Name = "BtSimOut"
        Me.SimOutButton.Size = New System.Drawing.Size(40, 16)
        Me.SimOutButton.TabIndex = 75
        Me.SimOutButton.Text = "SimOut"
        Me.SimOutButton.UseVisualStyleBackColor = False
        '
        'CaptionLabel
        '
        Me.CaptionLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CaptionLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CaptionLabel.ForeColor = System.Drawing.Color.Black
        Me.CaptionLabel.Location = New System.Drawing.Point(304, 40)
        Me.CaptionLabel.Name = "Label5"
        Me.CaptionLabel.Size = New System.Drawing.Size(188, 16)
        Me.CaptionLabel.TabIndex = 74
        Me.CaptionLabel.Text = "Activity-LEDs"
        Me.CaptionLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(572, 88)
        Me.LogoPictureBox.Name = "PictureBox1"
        Me.LogoPictureBox.Size = New System.Drawing.Size(64, 64)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 81
        Me.LogoPictureBox.TabStop = False
        '
        'LogTextBox
        '
        Me.LogTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogTextBox.Location = New System.Drawing.Point(28, 60)
        Me.LogTextBox.Multiline = True
        Me.LogTextBox.Name = "TxLog"
        Me.LogTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LogTextBox.Size = New System.Drawing.Size(464, 140)
        Me.LogTextBox.TabIndex = 82
        '
        'CheckNowButton
        '
        Me.CheckNowButton.BackColor = System.Drawing.Color.LightGray
        Me.CheckNowButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.CheckNowButton.ForeColor = System.Drawing.Color.Black
        Me.CheckNowButton.Location = New System.Drawing.Point(228, 204)
        Me.CheckNowButton.Name = "BtCheckNow"
        Me.CheckNowButton.Size = New System.Drawing.Size(68, 16)
        Me.CheckNowButton.TabIndex = 83
        Me.CheckNowButton.Text = "Check Now"
        Me.CheckNowButton.UseVisualStyleBackColor = False
        Me.CheckNowButton.Visible = False
        '
        'SenderTimer
        '
        Me.SenderTimer.Enabled = True
        Me.SenderTimer.Interval = 10000.0R
        Me.SenderTimer.SynchronizingObject = Me
        '
        'ReceiveTimer
        '
        Me.ReceiveTimer.Interval = 60000.0R
        Me.ReceiveTimer.SynchronizingObject = Me
        '
        'AttachmentDialog
        '
        Me.AttachmentDialog.FileName = "OpenFileDialog1"
        '
        'ReceiveLed
        '
        Me.ReceiveLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiveLed.LEDColor = System.Drawing.Color.Aqua
        Me.ReceiveLed.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiveLed.LEDText = "Receive"
        Me.ReceiveLed.LEDValue = False
        Me.ReceiveLed.Location = New System.Drawing.Point(348, 204)
        Me.ReceiveLed.Margin = New System.Windows.Forms.Padding(0)
        Me.ReceiveLed.Name = "LedReceive"
        Me.ReceiveLed.Size = New System.Drawing.Size(36, 16)
        Me.ReceiveLed.TabIndex = 84
        Me.ReceiveLed.Tooltip = ""
        '
        'ProgressLed
        '
        Me.ProgressLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressLed.LEDColor = System.Drawing.Color.Blue
        Me.ProgressLed.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressLed.LEDText = "Prg"
        Me.ProgressLed.LEDValue = False
        Me.ProgressLed.Location = New System.Drawing.Point(388, 204)
        Me.ProgressLed.Margin = New System.Windows.Forms.Padding(0)
        Me.ProgressLed.Name = "LedPrg"
        Me.ProgressLed.Size = New System.Drawing.Size(32, 16)
        Me.ProgressLed.TabIndex = 80
        Me.ProgressLed.Tooltip = ""
        '
        'ScanLed
        '
        Me.ScanLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanLed.LEDColor = System.Drawing.Color.Aqua
        Me.ScanLed.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanLed.LEDText = "Scann"
        Me.ScanLed.LEDValue = False
        Me.ScanLed.Location = New System.Drawing.Point(308, 204)
        Me.ScanLed.Margin = New System.Windows.Forms.Padding(0)
        Me.ScanLed.Name = "LedScann"
        Me.ScanLed.Size = New System.Drawing.Size(36, 16)
        Me.ScanLed.TabIndex = 79
        Me.ScanLed.Tooltip = ""
        '
        'OkLed
        '
        Me.OkLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkLed.LEDColor = System.Drawing.Color.Lime
        Me.OkLed.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkLed.LEDText = "Ok"
        Me.OkLed.LEDValue = False
        Me.OkLed.Location = New System.Drawing.Point(424, 204)
        Me.OkLed.Margin = New System.Windows.Forms.Padding(0)
        Me.OkLed.Name = "LedOk"
        Me.OkLed.Size = New System.Drawing.Size(32, 16)
        Me.OkLed.TabIndex = 78
        Me.OkLed.Tooltip = ""
        '
        'ErrorLed
        '
        Me.ErrorLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLed.LEDColor = System.Drawing.Color.Red
        Me.ErrorLed.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLed.LEDText = "Err"
        Me.ErrorLed.LEDValue = False
        Me.ErrorLed.Location = New System.Drawing.Point(460, 204)
        Me.ErrorLed.Margin = New System.Windows.Forms.Padding(0)
        Me.ErrorLed.Name = "LedErr"
        Me.ErrorLed.Size = New System.Drawing.Size(32, 16)
        Me.ErrorLed.TabIndex = 77
        Me.ErrorLed.Tooltip = ""
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackgroundPanel.HouseBase = False
        Me.BackgroundPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPanel.Name = "ModulBackground1"
        Me.BackgroundPanel.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Messages
        Me.BackgroundPanel.Size = New System.Drawing.Size(750, 244)
        Me.BackgroundPanel.TabIndex = 56
        '
        'MailGateway_Std_SMTP_POP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ReceiveLed)
        Me.Controls.Add(Me.CheckNowButton)
        Me.Controls.Add(Me.LogTextBox)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.ProgressLed)
        Me.Controls.Add(Me.ScanLed)
        Me.Controls.Add(Me.OkLed)
        Me.Controls.Add(Me.ErrorLed)
        Me.Controls.Add(Me.SimInButton)
        Me.Controls.Add(Me.SimOutButton)
        Me.Controls.Add(Me.CaptionLabel)
        Me.Controls.Add(Me.SubtitleLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.BackgroundPanel)
        Me.Name = "MailGateway_Std_SMTP_POP"
        Me.Size = New System.Drawing.Size(750, 244)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SenderTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReceiveTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BackgroundPanel As InterfacesAndClasses.ModulBackground
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents ProgressLed As InterfacesAndClasses.LED
    Friend WithEvents ScanLed As InterfacesAndClasses.LED
    Friend WithEvents OkLed As InterfacesAndClasses.LED
    Friend WithEvents ErrorLed As InterfacesAndClasses.LED
    Friend WithEvents SimInButton As System.Windows.Forms.Button
    Friend WithEvents SimOutButton As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents LogTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CheckNowButton As System.Windows.Forms.Button
    Friend WithEvents SenderTimer As System.Timers.Timer
    Friend WithEvents ReceiveTimer As System.Timers.Timer
    Friend WithEvents ReceiveLed As InterfacesAndClasses.LED
    Friend WithEvents AttachmentDialog As System.Windows.Forms.OpenFileDialog

End Class
