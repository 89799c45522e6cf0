<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LocalGateway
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LocalGateway))
        Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LedScann = New InterfacesAndClasses.LED()
        Me.LedOk = New InterfacesAndClasses.LED()
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.TxLastIn = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtSimIn = New System.Windows.Forms.Button()
        Me.SenderTimer = New System.Timers.Timer()
        Me.LedPrg = New InterfacesAndClasses.LED()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SenderTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ModulBackground1
        '
        Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground1.HouseBase = False
        Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground1.Name = "ModulBackground1"
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Frame
        Me.ModulBackground1.Size = New System.Drawing.Size(750, 148)
        Me.ModulBackground1.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 16)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "   New Remote Account"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(568, 41)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 58
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(568, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Local"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LedScann
        '
        Me.LedScann.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedScann.LEDColor = System.Drawing.Color.Aqua
        Me.LedScann.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedScann.LEDText = "Input Scann"
        Me.LedScann.LEDValue = False
        Me.LedScann.Location = New System.Drawing.Point(452, 29)
        Me.LedScann.Name = "LedScann"
        Me.LedScann.Size = New System.Drawing.Size(36, 16)
        Me.LedScann.TabIndex = 73
        Me.LedScann.Tooltip = ""
        '
        'LedOk
        '
        Me.LedOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOk.LEDColor = System.Drawing.Color.Lime
        Me.LedOk.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedOk.LEDText = "Output OK"
        Me.LedOk.LEDValue = False
        Me.LedOk.Location = New System.Drawing.Point(452, 50)
        Me.LedOk.Name = "LedOk"
        Me.LedOk.Size = New System.Drawing.Size(36, 16)
        Me.LedOk.TabIndex = 72
        Me.LedOk.Tooltip = ""
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = "Output Error"
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(452, 116)
        Me.LedErr.Name = "LedErr"
        Me.LedErr.Size = New System.Drawing.Size(36, 16)
        Me.LedErr.TabIndex = 71
        Me.LedErr.Tooltip = ""
        '
        'TxLastIn
        '
        Me.TxLastIn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxLastIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxLastIn.ForeColor = System.Drawing.Color.Black
        Me.TxLastIn.Location = New System.Drawing.Point(28, 44)
        Me.TxLastIn.Name = "TxLastIn"
        Me.TxLastIn.Size = New System.Drawing.Size(404, 88)
        Me.TxLastIn.TabIndex = 74
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(28, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(364, 16)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Last Message"
        '
        'BtSimIn
        '
        Me.BtSimIn.BackColor = System.Drawing.Color.LightGray
        Me.BtSimIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.BtSimIn.ForeColor = System.Drawing.Color.Black
        Me.BtSimIn.Location = New System.Drawing.Point(392, 29)
        Me.BtSimIn.Name = "BtSimIn"
        Me.BtSimIn.Size = New System.Drawing.Size(40, 16)
        Me.BtSimIn.TabIndex = 75
        Me.BtSimIn.Text = "Sim"
        Me.BtSimIn.UseVisualStyleBackColor = False
        '
        'SenderTimer
        '
        Me.SenderTimer.Enabled = True
        Me.SenderTimer.Interval = 10000.0R
        Me.SenderTimer.SynchronizingObject = Me
        '
        'LedPrg
        '
        Me.LedPrg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedPrg.LEDColor = System.Drawing.Color.Blue
        Me.LedPrg.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedPrg.LEDText = "Program Active"
        Me.LedPrg.LEDValue = False
        Me.LedPrg.Location = New System.Drawing.Point(452, 72)
        Me.LedPrg.Name = "LedPrg"
        Me.LedPrg.Size = New System.Drawing.Size(36, 16)
        Me.LedPrg.TabIndex = 77
        Me.LedPrg.Tooltip = ""
        '
        'LocalGateway
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LedPrg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtSimIn)
        Me.Controls.Add(Me.TxLastIn)
        Me.Controls.Add(Me.LedScann)
        Me.Controls.Add(Me.LedOk)
        Me.Controls.Add(Me.LedErr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ModulBackground1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "LocalGateway"
        Me.Size = New System.Drawing.Size(750, 148)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SenderTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LedScann As InterfacesAndClasses.LED
    Friend WithEvents LedOk As InterfacesAndClasses.LED
    Friend WithEvents LedErr As InterfacesAndClasses.LED
    Friend WithEvents TxLastIn As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtSimIn As System.Windows.Forms.Button
    Friend WithEvents SenderTimer As System.Timers.Timer
    Friend WithEvents LedPrg As InterfacesAndClasses.LED

End Class
