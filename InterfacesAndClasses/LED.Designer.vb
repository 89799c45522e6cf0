Partial Class LED
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LEDToolTip As ToolTip

#Disable Warning IDE1006 ' Naming Styles
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        LEDToolTip = New ToolTip(components)
        SuspendLayout()
        ' 
        ' LED
        ' 
        DoubleBuffered = True
        Margin = New Padding(0)
        Name = "LED"
        Size = New Size(36, 16)
        ResumeLayout(False)

    End Sub
#Enable Warning IDE1006 ' Naming Styles

End Class
