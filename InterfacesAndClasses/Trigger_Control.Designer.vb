Imports System.ComponentModel

Partial Class Trigger_Control
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As IContainer

    Friend WithEvents txDelayTime As Label
    Friend WithEvents LedDelay As LED
    Friend WithEvents LedPrg As LED
    Friend WithEvents TxtBedingung As Label
    Friend WithEvents TxLookTime As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LedBlock As LED
    Friend WithEvents TxValue As Label
    Friend WithEvents TxWert As Label
    Friend WithEvents LedTrue As LED
    Friend WithEvents TxSimulation As TextBox
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents CBSim As CheckBox
    Friend WithEvents ProcTimer As Timer
    Friend WithEvents BlockTimer As Timer
    Friend WithEvents TXTopLabel As Label
    Friend WithEvents UpdateTimer As Timer

#Disable Warning IDE1006 ' Naming Styles
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        TXTopLabel = New Label()
        TxtBedingung = New Label()
        TxLookTime = New Label()
        Label2 = New Label()
        Label3 = New Label()
        Label4 = New Label()
        TxValue = New Label()
        TxWert = New Label()
        TxSimulation = New TextBox()
        CBSim = New CheckBox()
        ToolTip = New ToolTip(components)
        ProcTimer = New Timer(components)
        BlockTimer = New Timer(components)
        UpdateTimer = New Timer(components)
        LedBlock = New LED()
        LedTrue = New LED()
        LedPrg = New LED()
        txDelayTime = New Label()
        LedDelay = New LED()
        SuspendLayout()
        ' 
        ' TXTopLabel
        ' 
        TXTopLabel.BackColor = Color.Silver
        TXTopLabel.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        TXTopLabel.Location = New Point(4, 4)
        TXTopLabel.Name = "TXTopLabel"
        TXTopLabel.Size = New Size(472, 14)
        TXTopLabel.TabIndex = 0
        TXTopLabel.Text = "Trigger"
        ' 
        ' TxtBedingung
        ' 
        TxtBedingung.BackColor = Color.WhiteSmoke
        TxtBedingung.BorderStyle = BorderStyle.Fixed3D
        TxtBedingung.FlatStyle = FlatStyle.Flat
        TxtBedingung.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TxtBedingung.Location = New Point(152, 40)
        TxtBedingung.Name = "TxtBedingung"
        TxtBedingung.Size = New Size(188, 20)
        TxtBedingung.TabIndex = 4
        TxtBedingung.Text = "???"
        TxtBedingung.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TxLookTime
        ' 
        TxLookTime.BackColor = Color.WhiteSmoke
        TxLookTime.BorderStyle = BorderStyle.Fixed3D
        TxLookTime.FlatStyle = FlatStyle.Flat
        TxLookTime.Font = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TxLookTime.Location = New Point(432, 44)
        TxLookTime.Name = "TxLookTime"
        TxLookTime.Size = New Size(44, 16)
        TxLookTime.TabIndex = 5
        TxLookTime.Text = "0s"
        TxLookTime.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label2
        ' 
        Label2.BackColor = Color.Silver
        Label2.FlatStyle = FlatStyle.Flat
        Label2.ForeColor = Color.White
        Label2.Location = New Point(152, 24)
        Label2.Name = "Label2"
        Label2.Size = New Size(188, 15)
        Label2.TabIndex = 41
        Label2.Text = "Bedingung"
        ' 
        ' Label3
        ' 
        Label3.BackColor = Color.Silver
        Label3.FlatStyle = FlatStyle.Flat
        Label3.ForeColor = Color.White
        Label3.Location = New Point(8, 24)
        Label3.Name = "Label3"
        Label3.Size = New Size(80, 15)
        Label3.TabIndex = 42
        Label3.Text = "Wert"
        ' 
        ' Label4
        ' 
        Label4.BackColor = Color.Silver
        Label4.FlatStyle = FlatStyle.Flat
        Label4.ForeColor = Color.White
        Label4.Location = New Point(92, 24)
        Label4.Name = "Label4"
        Label4.Size = New Size(52, 15)
        Label4.TabIndex = 43
        Label4.Text = "Inhalt"
        ' 
        ' TxValue
        ' 
        TxValue.BorderStyle = BorderStyle.Fixed3D
        TxValue.FlatStyle = FlatStyle.Flat
        TxValue.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TxValue.Location = New Point(92, 40)
        TxValue.Name = "TxValue"
        TxValue.Size = New Size(52, 20)
        TxValue.TabIndex = 44
        TxValue.Text = "???"
        TxValue.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' TxWert
        ' 
        TxWert.BackColor = Color.WhiteSmoke
        TxWert.BorderStyle = BorderStyle.Fixed3D
        TxWert.FlatStyle = FlatStyle.Flat
        TxWert.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TxWert.ImageAlign = ContentAlignment.MiddleLeft
        TxWert.Location = New Point(8, 40)
        TxWert.Name = "TxWert"
        TxWert.Size = New Size(80, 20)
        TxWert.TabIndex = 45
        TxWert.Text = "???"
        TxWert.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TxSimulation
        ' 
        TxSimulation.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        TxSimulation.Location = New Point(92, 40)
        TxSimulation.Name = "TxSimulation"
        TxSimulation.Size = New Size(52, 20)
        TxSimulation.TabIndex = 46
        TxSimulation.Text = "0"
        TxSimulation.TextAlign = HorizontalAlignment.Right
        TxSimulation.Visible = False
        ' 
        ' CBSim
        ' 
        CBSim.FlatStyle = FlatStyle.Flat
        CBSim.Location = New Point(130, 26)
        CBSim.Name = "CBSim"
        CBSim.Size = New Size(12, 12)
        CBSim.TabIndex = 47
        CBSim.Text = "CheckBox1"
        ' 
        ' ProcTimer
        ' 
        ProcTimer.Interval = 3000
        ' 
        ' BlockTimer
        ' 
        BlockTimer.Interval = 1000
        ' 
        ' UpdateTimer
        ' 
        UpdateTimer.Interval = 120000
        ' 
        ' LedBlock
        ' 
        LedBlock.Font = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LedBlock.LEDColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        LedBlock.LEDFont = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LedBlock.LEDText = "Block"
        LedBlock.LEDValue = False
        LedBlock.Location = New Point(393, 44)
        LedBlock.Margin = New Padding(0)
        LedBlock.Name = "LedBlock"
        LedBlock.Size = New Size(36, 16)
        LedBlock.TabIndex = 3
        LedBlock.Tooltip = ""
        ' 
        ' LedTrue
        ' 
        LedTrue.Font = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LedTrue.LEDColor = Color.Lime
        LedTrue.LEDFont = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LedTrue.LEDText = "Wahr"
        LedTrue.LEDValue = False
        LedTrue.Location = New Point(347, 24)
        LedTrue.Margin = New Padding(0)
        LedTrue.Name = "LedTrue"
        LedTrue.Size = New Size(36, 16)
        LedTrue.TabIndex = 2
        LedTrue.Tooltip = ""
        ' 
        ' LedPrg
        ' 
        LedPrg.Font = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LedPrg.LEDColor = Color.Blue
        LedPrg.LEDFont = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LedPrg.LEDText = "Prg"
        LedPrg.LEDValue = False
        LedPrg.Location = New Point(347, 44)
        LedPrg.Margin = New Padding(0)
        LedPrg.Name = "LedPrg"
        LedPrg.Size = New Size(36, 16)
        LedPrg.TabIndex = 1
        LedPrg.Tooltip = ""
        ' 
        ' txDelayTime
        ' 
        txDelayTime.BackColor = Color.WhiteSmoke
        txDelayTime.BorderStyle = BorderStyle.Fixed3D
        txDelayTime.FlatStyle = FlatStyle.Flat
        txDelayTime.Font = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txDelayTime.Location = New Point(432, 24)
        txDelayTime.Name = "txDelayTime"
        txDelayTime.Size = New Size(44, 16)
        txDelayTime.TabIndex = 49
        txDelayTime.Text = "0s"
        txDelayTime.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' LedDelay
        ' 
        LedDelay.Font = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LedDelay.LEDColor = Color.Yellow
        LedDelay.LEDFont = New Font("Microsoft Sans Serif", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LedDelay.LEDText = "Delay"
        LedDelay.LEDValue = False
        LedDelay.Location = New Point(393, 24)
        LedDelay.Margin = New Padding(0)
        LedDelay.Name = "LedDelay"
        LedDelay.Size = New Size(36, 16)
        LedDelay.TabIndex = 48
        LedDelay.Tooltip = ""
        ' 
        ' Trigger_Control
        ' 
        BackColor = Color.White
        Controls.Add(txDelayTime)
        Controls.Add(LedDelay)
        Controls.Add(CBSim)
        Controls.Add(TxSimulation)
        Controls.Add(TxWert)
        Controls.Add(TxValue)
        Controls.Add(Label4)
        Controls.Add(Label3)
        Controls.Add(Label2)
        Controls.Add(TxLookTime)
        Controls.Add(TxtBedingung)
        Controls.Add(LedBlock)
        Controls.Add(LedTrue)
        Controls.Add(LedPrg)
        Controls.Add(TXTopLabel)
        Name = "Trigger_Control"
        Size = New Size(480, 68)
        ResumeLayout(False)
        PerformLayout()

    End Sub
#Enable Warning IDE1006 ' Naming Styles

End Class
