Partial Class ModulBackground
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Disable Warning IDE1006 ' Naming Styles
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        SuspendLayout()
        ' 
        ' ModulBackground
        ' 
        BackColor = Color.White
        DoubleBuffered = True
        Name = "ModulBackground"
        Size = New Size(800, 150)
        ResumeLayout(False)

    End Sub
#Enable Warning IDE1006 ' Naming Styles

End Class
