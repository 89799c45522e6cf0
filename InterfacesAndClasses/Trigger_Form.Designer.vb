Partial Class Trigger_Form
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TriggerPanel As FlowLayoutPanel

#Disable Warning IDE1006 ' Naming Styles
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        TriggerPanel = New FlowLayoutPanel()
        SuspendLayout()
        ' 
        ' TriggerPanel
        ' 
        TriggerPanel.AutoScroll = True
        TriggerPanel.BackColor = Color.White
        TriggerPanel.Dock = DockStyle.Fill
        TriggerPanel.FlowDirection = FlowDirection.TopDown
        TriggerPanel.Location = New Point(0, 0)
        TriggerPanel.Name = "TriggerPanel"
        TriggerPanel.Size = New Size(510, 300)
        TriggerPanel.TabIndex = 0
        TriggerPanel.WrapContents = False
        ' 
        ' Trigger_Form
        ' 
        ClientSize = New Size(510, 300)
        Controls.Add(TriggerPanel)
        Name = "Trigger_Form"
        Text = "Trigger"
        ResumeLayout(False)

    End Sub
#Enable Warning IDE1006 ' Naming Styles

End Class
