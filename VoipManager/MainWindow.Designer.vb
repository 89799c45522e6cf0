<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panels = New System.Windows.Forms.FlowLayoutPanel
        Me.DoorPhone = New VoipManager.Device_DoorPhone
        Me.Panels.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panels
        '
        Me.Panels.AutoScroll = True
        Me.Panels.Controls.Add(Me.DoorPhone)
        Me.Panels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panels.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Panels.Name = "Panels"
        Me.Panels.WrapContents = False
        '
        'DoorPhone
        '
        Me.DoorPhone.Name = "DoorPhone"
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 660)
        Me.Controls.Add(Me.Panels)
        Me.Name = "MainWindow"
        Me.Text = "VoipManager"
        Me.Panels.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panels As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DoorPhone As VoipManager.Device_DoorPhone

End Class
