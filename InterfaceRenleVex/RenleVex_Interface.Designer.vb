<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RenleVex_Interface
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                CloseLink()
                If components IsNot Nothing Then components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Title = New System.Windows.Forms.Label()
        Me.TxPort = New System.Windows.Forms.Label()
        Me.TxLastIn = New System.Windows.Forms.Label()
        Me.LedOnLine = New InterfacesAndClasses.LED()
        Me.InQueueTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Silver
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(100, 10)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(400, 15)
        Me.Title.TabIndex = 0
        Me.Title.Text = "RenleVex"
        '
        'TxPort
        '
        Me.TxPort.Location = New System.Drawing.Point(100, 32)
        Me.TxPort.Name = "TxPort"
        Me.TxPort.Size = New System.Drawing.Size(200, 15)
        Me.TxPort.TabIndex = 1
        '
        'TxLastIn
        '
        Me.TxLastIn.Location = New System.Drawing.Point(100, 50)
        Me.TxLastIn.Name = "TxLastIn"
        Me.TxLastIn.Size = New System.Drawing.Size(400, 15)
        Me.TxLastIn.TabIndex = 2
        '
        'LedOnLine
        '
        Me.LedOnLine.LEDColor = System.Drawing.Color.Lime
        Me.LedOnLine.LEDText = "ON"
        Me.LedOnLine.LEDValue = False
        Me.LedOnLine.Location = New System.Drawing.Point(310, 30)
        Me.LedOnLine.Margin = New System.Windows.Forms.Padding(0)
        Me.LedOnLine.Name = "LedOnLine"
        Me.LedOnLine.Size = New System.Drawing.Size(28, 16)
        Me.LedOnLine.TabIndex = 3
        '
        'InQueueTimer
        '
        Me.InQueueTimer.Interval = 100
        '
        'RenleVex_Interface
        '
        Me.Controls.Add(Me.LedOnLine)
        Me.Controls.Add(Me.TxLastIn)
        Me.Controls.Add(Me.TxPort)
        Me.Controls.Add(Me.Title)
        Me.Name = "RenleVex_Interface"
        Me.Size = New System.Drawing.Size(800, 75)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents TxPort As System.Windows.Forms.Label
    Friend WithEvents TxLastIn As System.Windows.Forms.Label
    Friend WithEvents LedOnLine As InterfacesAndClasses.LED
    Friend WithEvents InQueueTimer As System.Windows.Forms.Timer

End Class
