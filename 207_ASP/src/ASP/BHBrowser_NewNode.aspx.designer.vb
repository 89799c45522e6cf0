Namespace ASP
    Public Class panels_computer_assistants_housebasebrowser_bhbrowser_newnode_aspx
        Inherits Global.Panels_Computer_Assistants_HouseBaseBrowser_BHBrowser_NewNode

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/HouseBaseBrowser/BHBrowser_NewNode.aspx"
            If Not __initialized Then
                __stringResource = ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/Panels/Computer/Assistants/HouseBaseBrowser/BHBrowser_NewNode.aspx"
                dependencies(1) = "~/Panels/Computer/Assistants/HouseBaseBrowser/BHBrowser_NewNode.aspx.vb"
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
        Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_housebasebrowser_bhbrowser_newnode_aspx)
            InitializeCulture()
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf)

            Dim HouseBasePath As String = Visi2Helper.HouseBasePath
            Dim TemplatePath As String = Visi2Helper.TemplatePath

            If Request.QueryString("Insert") <> "" Then
                Response.Redirect("HBBrowser_MainFrame.aspx?ActPath=" & Server.UrlEncode(Request.QueryString("Path")))
            End If

            Dim directory As String
            Dim directoryArray As String()
            Dim currentPathArray As String()
            Dim i As Integer
            Dim isvalid As Boolean

            __w.Write(vbCrLf & vbCrLf & "<html>" & vbCrLf & "<head><title></title></head>" & vbCrLf & "<body link=""#000000"" vlink=""#000000"" alink=""#000000"">" & vbCrLf & vbCrLf & "<div style=""font-family:Arial;font-weight:bold;color:#AAAAAA"">" & vbCrLf & "&nbsp;")
            __w.Write(Resources.Resource.HOUSEBASE_NEW_NODE)
            __w.Write(vbCrLf & "</div>" & vbCrLf & vbCrLf & "<table border=0 cellspacing=10 width=""550"">" & vbCrLf)

            Response.Write("<tr><td bgcolor=""#dddddd"" align=""left"">")
            Response.Write("<Font face=""Arial"" size=2>")
            Response.Write("<b>" & Resources.Resource.HOUSEBASE_TEMPLATE_NODE & "</b>")
            Response.Write("</font>")
            Response.Write("</td></tr>")

            For Each directory In System.IO.Directory.GetDirectories(TemplatePath, "*")
                isvalid = True
                directoryArray = Split(Mid(directory, TemplatePath.Length + 2), ".")
                currentPathArray = Split(Mid(Request.QueryString("Path"), HouseBasePath.Length + 2), "\")

                If directoryArray.Length - 1 = currentPathArray.Length Then
                    For i = 0 To currentPathArray.Length - 1
                        If directoryArray(i).ToLower = currentPathArray(i).ToLower Or directoryArray(i).ToLower = "%" Then
                        Else
                            isvalid = False
                        End If
                    Next
                Else
                    isvalid = False
                End If

                If isvalid = True Then
                    Response.Write("<tr><td bgcolor=""#eeeeee"">")
                    Response.Write("<Font face=""Arial"" size=2>")
                    Response.Write("<a href=""BHBrowser_NewNode_Insert.aspx?Path=" & Server.UrlEncode(Request.QueryString("Path")) & "&Insert=" & Server.HtmlEncode(directory) & """><font color=""#444444"">")
                    Response.Write(directoryArray(directoryArray.Length - 1))
                    Response.Write("</font></a>")
                    Response.Write("</font>")
                    Response.Write("</td></tr>")
                End If
            Next directory

            Response.Write("<tr><td bgcolor=""#eeeeee"">")
            Response.Write("<Font face=""Arial"" size=2>")
            Response.Write("<a href=""BHBrowser_NewNode_Insert.aspx?Path=" & Server.UrlEncode(Request.QueryString("Path")) & """><font color=""#444444"">")
            Response.Write(Resources.Resource.HOUSEBASE_NODE_CHOICE_EMPTY)
            Response.Write("</font></a>")
            Response.Write("</font>")
            Response.Write("</td></tr>")

            Response.Write("<tr><td bgcolor=""#ffffff"" align=""left"">")
            Response.Write("<Font face=""Arial"" size=3>")
            Response.Write("&nbsp;<br><a href=""HBBrowser_MainFrame.aspx?ActPath=" & Server.UrlEncode(Request.QueryString("Path")) & """><font color=""#777777"">&lt; " & Resources.Resource.BUTTON_BACK & "</font></a>")
            Response.Write("</font>")
            Response.Write("</td></tr>")

            __w.Write(vbCrLf & "</table>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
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
            Return 369184611
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
