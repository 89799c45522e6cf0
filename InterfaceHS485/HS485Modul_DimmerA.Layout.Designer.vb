Partial Public Class HS485Modul_DimmerA
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Title = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Value = New System.Windows.Forms.Label()
        Me.DBName = New System.Windows.Forms.Label()
        Me.DBPath = New System.Windows.Forms.Label()
        Me.DBAttributes = New System.Windows.Forms.Label()
        Me.Ads1 = New System.Windows.Forms.Label()
        Me.Ads2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxSendValue = New System.Windows.Forms.Label()
        Me.LedDimPerSec = New InterfacesAndClasses.LED()
        Me.LEDNoAck = New InterfacesAndClasses.LED()
        Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground()
        Me.CMOnOff = New System.Windows.Forms.ContextMenu()
        Me.MCOnOff_Off = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_10 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_20 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_30 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_40 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_50 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_60 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_70 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_80 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_90 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_On = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_VeryFast = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_Fast = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_Med = New System.Windows.Forms.MenuItem()
        Me.MCOnOff_Slow = New System.Windows.Forms.MenuItem()
        Me.BusUpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DimTimer = New System.Timers.Timer()
        Me.DimPerSecTimer = New System.Timers.Timer()
        Me.FileSystemWatcher = New System.IO.FileSystemWatcher()
        CType(Me.DimTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DimPerSecTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Silver
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(100, 11)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(399, 15)
        Me.Title.TabIndex = 0
        Me.Title.Text = "Benennung Dimmer00"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(333, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Value"
        '
        'Value
        '
        Me.Value.BackColor = System.Drawing.Color.White
        Me.Value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Value.ContextMenu = Me.CMOnOff
        Me.Value.Location = New System.Drawing.Point(333, 53)
        Me.Value.Name = "Value"
        Me.Value.Size = New System.Drawing.Size(54, 17)
        Me.Value.TabIndex = 2
        Me.Value.Text = "0"
        Me.Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DBName
        '
        Me.DBName.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBName.Location = New System.Drawing.Point(573, 18)
        Me.DBName.Name = "DBName"
        Me.DBName.Size = New System.Drawing.Size(215, 15)
        Me.DBName.TabIndex = 3
        Me.DBName.Text = "Dateiname"
        '
        'DBPath
        '
        Me.DBPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBPath.Location = New System.Drawing.Point(573, 37)
        Me.DBPath.Name = "DBPath"
        Me.DBPath.Size = New System.Drawing.Size(216, 27)
        Me.DBPath.TabIndex = 4
        Me.DBPath.Text = "Path"
        '
        'DBAttributes
        '
        Me.DBAttributes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBAttributes.Location = New System.Drawing.Point(573, 67)
        Me.DBAttributes.Name = "DBAttributes"
        Me.DBAttributes.Size = New System.Drawing.Size(217, 73)
        Me.DBAttributes.TabIndex = 5
        Me.DBAttributes.Text = "DBAttributes"
        '
        'Ads1
        '
        Me.Ads1.BackColor = System.Drawing.Color.White
        Me.Ads1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Ads1.Location = New System.Drawing.Point(140, 50)
        Me.Ads1.Name = "Ads1"
        Me.Ads1.Size = New System.Drawing.Size(70, 17)
        Me.Ads1.TabIndex = 6
        Me.Ads1.Text = "Modul"
        Me.Ads1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ads2
        '
        Me.Ads2.BackColor = System.Drawing.Color.White
        Me.Ads2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Ads2.Location = New System.Drawing.Point(212, 50)
        Me.Ads2.Name = "Ads2"
        Me.Ads2.Size = New System.Drawing.Size(30, 17)
        Me.Ads2.TabIndex = 7
        Me.Ads2.Text = "Aktor"
        Me.Ads2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(333, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 17)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "VOut"
        '
        'TxSendValue
        '
        Me.TxSendValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxSendValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxSendValue.Location = New System.Drawing.Point(333, 113)
        Me.TxSendValue.Name = "TxSendValue"
        Me.TxSendValue.Size = New System.Drawing.Size(43, 17)
        Me.TxSendValue.TabIndex = 9
        Me.TxSendValue.Text = "?"
        '
        'LedDimPerSec
        '
        Me.LedDimPerSec.LEDColor = System.Drawing.Color.Aqua
        Me.LedDimPerSec.LEDText = "/s"
        Me.LedDimPerSec.LEDValue = False
        Me.LedDimPerSec.Location = New System.Drawing.Point(391, 72)
        Me.LedDimPerSec.Margin = New System.Windows.Forms.Padding(0)
        Me.LedDimPerSec.Name = "LedDimPerSec"
        Me.LedDimPerSec.Size = New System.Drawing.Size(39, 16)
        Me.LedDimPerSec.TabIndex = 10
        Me.LedDimPerSec.Tooltip = ""
        '
        'LEDNoAck
        '
        Me.LEDNoAck.LEDColor = System.Drawing.Color.Red
        Me.LEDNoAck.LEDText = "NoAck"
        Me.LEDNoAck.LEDValue = False
        Me.LEDNoAck.Location = New System.Drawing.Point(140, 69)
        Me.LEDNoAck.Margin = New System.Windows.Forms.Padding(0)
        Me.LEDNoAck.Name = "LEDNoAck"
        Me.LEDNoAck.Size = New System.Drawing.Size(54, 16)
        Me.LEDNoAck.TabIndex = 11
        Me.LEDNoAck.Tooltip = ""
        '
        'ModulBackground1
        '
        Me.ModulBackground1.ContextMenu = Me.CMOnOff
        Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground1.HouseBase = True
        Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground1.Name = "ModulBackground1"
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.Groesse_801_x_150
        Me.ModulBackground1.Size = New System.Drawing.Size(800, 150)
        Me.ModulBackground1.TabIndex = 12
        '
        'CMOnOff
        '
        Me.CMOnOff.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MCOnOff_Off, Me.MCOnOff_10, Me.MCOnOff_20, Me.MCOnOff_30, Me.MCOnOff_40, Me.MCOnOff_50, Me.MCOnOff_60, Me.MCOnOff_70, Me.MCOnOff_80, Me.MCOnOff_90, Me.MCOnOff_On, Me.MenuItem4, Me.MCOnOff_VeryFast, Me.MCOnOff_Fast, Me.MCOnOff_Med, Me.MCOnOff_Slow})
        Me.MCOnOff_Off.Index = 0
        Me.MCOnOff_Off.Text = "Aus"
        Me.MCOnOff_10.Index = 1
        Me.MCOnOff_10.Text = "10%"
        Me.MCOnOff_20.Index = 2
        Me.MCOnOff_20.Text = "20%"
        Me.MCOnOff_30.Index = 3
        Me.MCOnOff_30.Text = "30%"
        Me.MCOnOff_40.Index = 4
        Me.MCOnOff_40.Text = "40%"
        Me.MCOnOff_50.Index = 5
        Me.MCOnOff_50.Text = "50%"
        Me.MCOnOff_60.Index = 6
        Me.MCOnOff_60.Text = "60%"
        Me.MCOnOff_70.Index = 7
        Me.MCOnOff_70.Text = "70%"
        Me.MCOnOff_80.Index = 8
        Me.MCOnOff_80.Text = "80%"
        Me.MCOnOff_90.Index = 9
        Me.MCOnOff_90.Text = "90%"
        Me.MCOnOff_On.Index = 10
        Me.MCOnOff_On.Text = "An"
        Me.MenuItem4.Index = 11
        Me.MenuItem4.Text = "-"
        Me.MCOnOff_VeryFast.Index = 12
        Me.MCOnOff_VeryFast.RadioCheck = True
        Me.MCOnOff_VeryFast.Text = "Verzögerung sehr schnell"
        Me.MCOnOff_Fast.Checked = True
        Me.MCOnOff_Fast.Index = 13
        Me.MCOnOff_Fast.RadioCheck = True
        Me.MCOnOff_Fast.Text = "Verzögerung schnell"
        Me.MCOnOff_Med.Index = 14
        Me.MCOnOff_Med.RadioCheck = True
        Me.MCOnOff_Med.Text = "Verzögerung mittel"
        Me.MCOnOff_Slow.Index = 15
        Me.MCOnOff_Slow.RadioCheck = True
        Me.MCOnOff_Slow.Text = "Verzögerung langsam"
        '
        'BusUpdateTimer
        '
        Me.BusUpdateTimer.Interval = 60000
        '
        'DimTimer
        '
        Me.DimTimer.Interval = 50.0R
        Me.DimTimer.SynchronizingObject = Me
        '
        'DimPerSecTimer
        '
        Me.DimPerSecTimer.Interval = 1000.0R
        Me.DimPerSecTimer.SynchronizingObject = Me
        '
        'FileSystemWatcher
        '
        Me.FileSystemWatcher.SynchronizingObject = Me
        '
        'HS485Modul_DimmerA
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LEDNoAck)
        Me.Controls.Add(Me.LedDimPerSec)
        Me.Controls.Add(Me.TxSendValue)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Ads2)
        Me.Controls.Add(Me.Ads1)
        Me.Controls.Add(Me.DBAttributes)
        Me.Controls.Add(Me.DBPath)
        Me.Controls.Add(Me.DBName)
        Me.Controls.Add(Me.Value)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.ModulBackground1)
        Me.Name = "HS485Modul_DimmerA"
        Me.Size = New System.Drawing.Size(800, 150)
        CType(Me.DimTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DimPerSecTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
