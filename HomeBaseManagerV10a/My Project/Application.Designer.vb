Namespace My

    ''' <summary>
    ''' The program's start: the My application of MyType WindowsForms (its Sub Main comes from the
    ''' compiler's My template) opens MainForm and ends when MainForm closes.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.HomeBase_Manager_V1._0a.MainForm
        End Sub

    End Class

End Namespace
