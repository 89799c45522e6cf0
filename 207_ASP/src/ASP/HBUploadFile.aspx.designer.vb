Namespace ASP
    Public Class panels_computer_assistants_housebasebrowser_hbuploadfile_aspx
        Inherits Global.Panels_Computer_Assistants_HouseBaseBrowser_HBUploadFile

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/HouseBaseBrowser/HBUploadFile.aspx"
            If Not __initialized Then
                __stringResource = ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/Panels/Computer/Assistants/HouseBaseBrowser/HBUploadFile.aspx"
                dependencies(1) = "~/Panels/Computer/Assistants/HouseBaseBrowser/HBUploadFile.aspx.vb"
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
        Private Function __BuildControlFileUpload1() As System.Web.UI.WebControls.FileUpload
            Dim serviceProvider As System.IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
            Dim ctrl As System.Web.UI.WebControls.FileUpload
            If serviceProvider IsNot Nothing Then
                ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(System.Web.UI.WebControls.FileUpload)), System.Web.UI.WebControls.FileUpload)
            Else
                ctrl = New System.Web.UI.WebControls.FileUpload()
            End If
            FileUpload1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FileUpload1"
            DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "Button1.click();")
            ctrl.Width = New System.Web.UI.WebControls.Unit(552.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton1() As System.Web.UI.WebControls.Button
            Dim serviceProvider As System.IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
            Dim ctrl As System.Web.UI.WebControls.Button
            If serviceProvider IsNot Nothing Then
                ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(System.Web.UI.WebControls.Button)), System.Web.UI.WebControls.Button)
            Else
                ctrl = New System.Web.UI.WebControls.Button()
            End If
            Button1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Button1"
            ctrl.Text = "Go"
            DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display:none ")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPath() As System.Web.UI.WebControls.TextBox
            Dim serviceProvider As System.IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
            Dim ctrl As System.Web.UI.WebControls.TextBox
            If serviceProvider IsNot Nothing Then
                ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(System.Web.UI.WebControls.TextBox)), System.Web.UI.WebControls.TextBox)
            Else
                ctrl = New System.Web.UI.WebControls.TextBox()
            End If
            Path = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Path"
            ctrl.Width = New System.Web.UI.WebControls.Unit(224.0, System.Web.UI.WebControls.UnitType.Pixel)
            DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display:none ")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim serviceProvider As System.IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
            Dim ctrl As System.Web.UI.HtmlControls.HtmlForm
            If serviceProvider IsNot Nothing Then
                ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(System.Web.UI.HtmlControls.HtmlForm)), System.Web.UI.HtmlControls.HtmlForm)
            Else
                ctrl = New System.Web.UI.HtmlControls.HtmlForm()
            End If
            form1 = ctrl
            ctrl.ID = "form1"
            Dim fileUploadControl As System.Web.UI.WebControls.FileUpload
            Dim buttonControl As System.Web.UI.WebControls.Button
            Dim pathControl As System.Web.UI.WebControls.TextBox
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        <font face=""arial"" size=3> Datei Ausw&auml;hlen </font>" & vbCrLf & "        <br /><br />" & vbCrLf & "        "))
            fileUploadControl = __BuildControlFileUpload1()
            parser.AddParsedSubObject(fileUploadControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "         "))
            buttonControl = __BuildControlButton1()
            parser.AddParsedSubObject(buttonControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<br />" & vbCrLf & "        "))
            pathControl = __BuildControlPath()
            parser.AddParsedSubObject(pathControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        &nbsp;</div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_housebasebrowser_hbuploadfile_aspx)
            InitializeCulture()
            Dim formControl As System.Web.UI.HtmlControls.HtmlForm
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "<html>" & vbCrLf & "<body bgcolor=""#ffffcc"">" & vbCrLf & "    "))
            formControl = __BuildControlform1()
            parser.AddParsedSubObject(formControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf))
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
            Return -10521054
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
