Imports System.IO
Imports System.Net

Namespace ASP
    ''' <summary>
    ''' The page class ASP.NET makes from ~/Panels/Computer/Assistants/RemoteAccess/GetRemoteSite.aspx
    ''' (196_part/src/GetRemoteSite.aspx), written from that markup: Mono has no Visual Basic
    ''' compiler to make it when the page is served.
    ''' </summary>
    Public Class panels_computer_assistants_remoteaccess_getremotesite_aspx
        Inherits Global.Panels_Computer_Assistants_RemoteAccess_GetLogFile

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/RemoteAccess/GetRemoteSite.aspx"
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_remoteaccess_getremotesite_aspx)
            InitializeCulture()
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbLf & vbLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbLf & vbLf & "  ")
            Try
                Dim cln As New WebClient  ' The object being used - WebClient class.
                cln.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
                Dim rm As Stream ' Will store the stream of bytes.
                Dim target As Uri = Nothing
                If Not Uri.TryCreate(Request.QueryString("URL"), UriKind.Absolute, target) OrElse
                   (target.Scheme <> Uri.UriSchemeHttp AndAlso target.Scheme <> Uri.UriSchemeHttps) Then
                    Throw New ArgumentException("URL")
                End If
                rm = cln.OpenRead(target) ' OpenRead() takes a URI as an argument, and returns a Stream object.
                Dim rd As New StreamReader(rm) ' The StreamReader object is reading the bytes in the Stream object (rm).
                Response.Write(rd.ReadToEnd()) ' Gets all the characters from the current position to the end of the stream, and writes them to the page.
                rm.Close() ' Close the Stream object.
                rd.Close() ' Close the StreamReader object.
                cln = Nothing
            Catch
                Response.Write("<http><Body><font face=""Arial"" color=""#cccccc""><center> " &
                                   Resources.Resource.CONFIG_MSG_ERR_NO_CONNECTION &
                                   " </center></font></body></http>")
            End Try
            __w.Write(vbLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Request.ValidateInput()
        End Sub
    End Class
End Namespace
