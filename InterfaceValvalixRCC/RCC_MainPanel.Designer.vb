Partial Class RCC_MainPanel
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Variable requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'Remarque : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'RCC_MainPanel
        '
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 1000)
        Me.Name = "RCC_MainPanel"
        Me.Size = New System.Drawing.Size(684, 560)
        Me.ResumeLayout(False)

    End Sub

End Class
