Partial Class Progress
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
        ' Progress
        ' 
        DoubleBuffered = True
        Name = "Progress"
        Size = New Size(37, 15)
        ResumeLayout(False)

    End Sub
#Enable Warning IDE1006 ' Naming Styles

End Class
