<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RCC_RxMeteo_A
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
        Me.Title = New System.Windows.Forms.Label()
        Me.DBName = New System.Windows.Forms.Label()
        Me.TxAddress = New System.Windows.Forms.Label()
        Me.TxValue = New System.Windows.Forms.Label()
        Me.LedIn = New InterfacesAndClasses.LED()
        Me.LedErr = New InterfacesAndClasses.LED()
        Me.RequestTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ModulBackground1 = New InterfacesAndClasses.ModulBackground()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Transparent
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(8, 4)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(200, 16)
        Me.Title.TabIndex = 0
        Me.Title.Text = "Title"
        '
        'DBName
        '
        Me.DBName.BackColor = System.Drawing.Color.Transparent
        Me.DBName.Location = New System.Drawing.Point(8, 24)
        Me.DBName.Name = "DBName"
        Me.DBName.Size = New System.Drawing.Size(200, 16)
        Me.DBName.TabIndex = 1
        Me.DBName.Text = "DBName"
        '
        'TxAddress
        '
        Me.TxAddress.BackColor = System.Drawing.Color.Transparent
        Me.TxAddress.Location = New System.Drawing.Point(216, 24)
        Me.TxAddress.Name = "TxAddress"
        Me.TxAddress.Size = New System.Drawing.Size(100, 16)
        Me.TxAddress.TabIndex = 2
        Me.TxAddress.Text = "TxAddress"
        '
        'TxValue
        '
        Me.TxValue.BackColor = System.Drawing.Color.Transparent
        Me.TxValue.Location = New System.Drawing.Point(324, 24)
        Me.TxValue.Name = "TxValue"
        Me.TxValue.Size = New System.Drawing.Size(100, 16)
        Me.TxValue.TabIndex = 3
        Me.TxValue.Text = "TxValue"
        '
        'LedIn
        '
        Me.LedIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedIn.LEDColor = System.Drawing.Color.Lime
        Me.LedIn.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedIn.LEDText = "In"
        Me.LedIn.LEDValue = False
        Me.LedIn.Location = New System.Drawing.Point(440, 8)
        Me.LedIn.Margin = New System.Windows.Forms.Padding(0)
        Me.LedIn.Name = "LedIn"
        Me.LedIn.Size = New System.Drawing.Size(48, 16)
        Me.LedIn.TabIndex = 4
        Me.LedIn.Tooltip = ""
        '
        'LedErr
        '
        Me.LedErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDColor = System.Drawing.Color.Red
        Me.LedErr.LEDFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedErr.LEDText = "Err"
        Me.LedErr.LEDValue = False
        Me.LedErr.Location = New System.Drawing.Point(440, 24)
        Me.LedErr.Margin = New System.Windows.Forms.Padding(0)
        Me.LedErr.Name = "LedErr"
        Me.LedErr.Size = New System.Drawing.Size(48, 16)
        Me.LedErr.TabIndex = 5
        Me.LedErr.Tooltip = ""
        '
        'RequestTimer
        '
        Me.RequestTimer.Interval = 60000
        '
        'ModulBackground1
        '
        Me.ModulBackground1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ModulBackground1.HouseBase = True
        Me.ModulBackground1.Location = New System.Drawing.Point(0, 0)
        Me.ModulBackground1.Name = "ModulBackground1"
        Me.ModulBackground1.Paneltype = InterfacesAndClasses.ModulBackground.EPaneltype.SubModul
        Me.ModulBackground1.Size = New System.Drawing.Size(700, 48)
        Me.ModulBackground1.TabIndex = 6
        '
        'RCC_RxMeteo_A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LedErr)
        Me.Controls.Add(Me.LedIn)
        Me.Controls.Add(Me.TxValue)
        Me.Controls.Add(Me.TxAddress)
        Me.Controls.Add(Me.DBName)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.ModulBackground1)
        Me.Name = "RCC_RxMeteo_A"
        Me.Size = New System.Drawing.Size(700, 48)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents DBName As System.Windows.Forms.Label
    Friend WithEvents TxAddress As System.Windows.Forms.Label
    Friend WithEvents TxValue As System.Windows.Forms.Label
    Friend WithEvents LedIn As InterfacesAndClasses.LED
    Friend WithEvents LedErr As InterfacesAndClasses.LED
    Friend WithEvents RequestTimer As System.Windows.Forms.Timer
    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground

End Class
