Namespace ASP
    Public Class panels_computer_assistants_housebasebrowser_getbrowsericon_aspx
        Inherits Global.Panels_Computer_Assistants_HouseBaseBrowser_GetBrowserIcon

        Private Shared __initialized As Boolean

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/HouseBaseBrowser/GetBrowserIcon.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/Panels/Computer/Assistants/HouseBaseBrowser/GetBrowserIcon.aspx"
                dependencies(1) = "~/Panels/Computer/Assistants/HouseBaseBrowser/GetBrowserIcon.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_housebasebrowser_getbrowsericon_aspx)
            InitializeCulture()
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.Response.ContentType = "image/jpeg"
            SendImage(Me.Request.QueryString("HBPath"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 5381
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
