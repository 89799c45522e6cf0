Partial Class EA_Disp_MainPanel
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'EA_Disp_MainPanel
        '
        Me.AutoScroll = True
        Me.Name = "EA_Disp_MainPanel"
        Me.Size = New System.Drawing.Size(800, 560)
        Me.ResumeLayout(False)

    End Sub

End Class
