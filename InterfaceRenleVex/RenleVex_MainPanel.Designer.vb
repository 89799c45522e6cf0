<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RenleVex_MainPanel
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'RenleVex_MainPanel
        '
        Me.AutoScroll = True
        Me.Name = "RenleVex_MainPanel"
        Me.Size = New System.Drawing.Size(800, 600)
        Me.ResumeLayout(False)
    End Sub

End Class
