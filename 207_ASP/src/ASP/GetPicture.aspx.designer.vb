Namespace ASP
    Public Class panels_computer_assistants_housebasebrowser_getpicture_aspx
        Inherits Global.Panels_Computer_Assistants_HouseBaseBrowser_GetBrowserIcon

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/HouseBaseBrowser/GetPicture.aspx"
            If Not __initialized Then
                __stringResource = ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/Panels/Computer/Assistants/HouseBaseBrowser/GetPicture.aspx"
                dependencies(1) = "~/Panels/Computer/Assistants/HouseBaseBrowser/GetPicture.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_housebasebrowser_getpicture_aspx)
            InitializeCulture()
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Dim file As String = Request.QueryString("File")
            Dim height As String = Request.QueryString("Height")
            Dim maxHeight, maxWidth As String
            Dim width As String = Request.QueryString("Width")
            maxHeight = Request.QueryString("MaxHeight")
            maxWidth = Request.QueryString("MaxWidth")
            If Request.QueryString("attachment") = "" Then
                Response.ContentType = "image/jpeg"
            Else
                Response.AddHeader("Content-Disposition", "attachment; filename=" & System.IO.Path.GetFileName(file) & ";")
            End If
            SendImage(file, CInt(height), CInt(width), CInt(maxHeight), CInt(maxWidth))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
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
