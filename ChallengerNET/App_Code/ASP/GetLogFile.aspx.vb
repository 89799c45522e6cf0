Imports System.Globalization
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The page class ASP.NET makes from ~/Panels/Computer/Assistants/RemoteAccess/GetLogFile.aspx
    ''' (016_part/src/GetLogFile.aspx), written from that markup: Mono has no Visual Basic compiler
    ''' to make it when the page is served.
    ''' </summary>
    Public Class panels_computer_assistants_remoteaccess_getlogfile_aspx
        Inherits Global.Panels_Computer_Assistants_RemoteAccess_GetLogFile

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/RemoteAccess/GetLogFile.aspx"
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_remoteaccess_getlogfile_aspx)
            InitializeCulture()
            Dim title As New HtmlTitle()
            Dim label As New Label()
            label.ApplyStyleSheetSkin(Me)
            label.Text = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_LOG"), CultureInfo.CurrentCulture)
            DirectCast(title, System.Web.UI.IParserAccessor).AddParsedSubObject(label)
            Dim head As New HtmlHead("head")
            DirectCast(head, System.Web.UI.IParserAccessor).AddParsedSubObject(title)
            DirectCast(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(head)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbLf & vbLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbLf & vbLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbLf)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbLf & "<body class=""bgcolordddddd"">" & vbLf & vbLf & "  ")

            Dim FileName As String = Request.QueryString("File")
            Dim FileData As String
            Dim BaseDir As String = Visi2Helper.HouseBasePath
            If String.IsNullOrEmpty(BaseDir) Then BaseDir = "."
            Dim FullFileName As String = Nothing
            Try
                BaseDir = System.IO.Path.GetFullPath(BaseDir).TrimEnd(System.IO.Path.DirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
                If Not String.IsNullOrEmpty(FileName) Then
                    FullFileName = System.IO.Path.GetFullPath(FileName.Replace("\"c, System.IO.Path.DirectorySeparatorChar))
                    If Not FullFileName.StartsWith(BaseDir, StringComparison.OrdinalIgnoreCase) Then FullFileName = Nothing
                End If
            Catch
                FullFileName = Nothing
            End Try
            If FullFileName IsNot Nothing AndAlso System.IO.File.Exists(FullFileName) Then
                Try
                    Dim File As New System.IO.StreamReader(FullFileName, System.Text.Encoding.Default)
                    FileData = File.ReadToEnd()
                    File.Close()
                    File = Nothing
                    FileData = HttpUtility.HtmlEncode(FileData)
                    FileData = FileData.Replace(Chr(13), "")
                    FileData = FileData.Replace("...", "<br>")
                    FileData = FileData.Replace(Chr(10), "<br>")
                Catch
                    FileData = Resources.Resource.MSG_INFO_PLEASE_WAIT
                End Try
            Else
                FileData = Resources.Resource.MSG_INFO_PLEASE_WAIT
            End If

            __w.Write(vbLf & "  " & vbLf & "  <code style=""color:#aaaaaa"">" & vbLf & "  " & vbLf & "  ")
            __w.Write(FileData)
            __w.Write(vbLf & "  " & vbLf & "  </code>" & vbLf & "  " & vbLf & "  <script>" & vbLf & "  window.scrollTo(0,1000)" & vbLf & "  </script>" & vbLf & vbLf & " </body>" & vbLf & "</html>" & vbLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Request.ValidateInput()
        End Sub
    End Class
End Namespace
