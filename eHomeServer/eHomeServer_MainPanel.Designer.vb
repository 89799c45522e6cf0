<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eHomeServer_MainPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LocalGateway1 As eHomeServer.LocalGateway

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LocalGateway1 = New eHomeServer.LocalGateway
        Me.SuspendLayout()
        '
        'LocalGateway1
        '
        Me.LocalGateway1.BackColor = System.Drawing.Color.White
        Me.LocalGateway1.ForeColor = System.Drawing.Color.Black
        Me.LocalGateway1.Location = New System.Drawing.Point(0, 0)
        Me.LocalGateway1.Name = "LocalGateway1"
        Me.LocalGateway1.Size = New System.Drawing.Size(750, 148)
        Me.LocalGateway1.TabIndex = 0
        '
        'eHomeServer_MainPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 1000)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LocalGateway1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "eHomeServer_MainPanel"
        Me.Size = New System.Drawing.Size(712, 528)
        Me.ResumeLayout(False)

    End Sub

End Class
