''' <summary>
''' Saves a posted file into a folder under the house base root, then closes this popup and sends
''' its opener to the browser frame for that folder. The folder comes from the query string and is
''' shown in a text box, and the click handler reads it back from that box. An optional Filename
''' query value replaces the uploaded file's name. Any failure, including a target outside the root,
''' becomes a script alert.
''' </summary>
Public Class Panels_Computer_Assistants_HouseBaseBrowser_HBUploadFile
    Inherits Visi2PageBase
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents FileUpload1 As System.Web.UI.WebControls.FileUpload
    Protected WithEvents Button1 As System.Web.UI.WebControls.Button
    Protected WithEvents Path As System.Web.UI.WebControls.TextBox
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_PreRender(sender As Object, e As System.EventArgs) Handles Me.PreRender
        ' Runs on every request, postbacks included, after the click handler.
        Path.Text = Request.QueryString("Path")
    End Sub


    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With no file chosen, nothing is written and the page just redisplays.
        If FileUpload1.FileName = "" Then
            'none selected
        Else
            Try
                If Request.QueryString("Filename") = "" Then
                    FileUpload1.SaveAs(GetTargetFile(Path.Text, FileUpload1.FileName))
                Else
                    FileUpload1.SaveAs(GetTargetFile(Path.Text, Request.QueryString("Filename")))
                End If

                'reload page
                Response.Write("<script>")
                Response.Write("window.close();")
                Response.Write("window.opener.location.href='/Visi2/Panels/computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx?ActPath=" & Server.UrlEncode(Path.Text) & "';")
                Response.Write("window.opener.location.reload();")
                Response.Write("</script>")

            Catch ex As Exception
                ' The message is escaped so that quotes in it cannot end the single-quoted alert
                ' literal.
                Response.Write("<script>alert('" & HttpUtility.JavaScriptStringEncode(String.Format(Resources.Resource.MSG_ERROR_0, ex.Message)) & "');</script>")
            End Try
        End If
    End Sub

    Private Function GetTargetFile(ByVal folder As String, ByVal fileName As String) As String
        Dim root As String = Visi2Helper.HouseBasePath
        If String.IsNullOrEmpty(root) Then
            ' An empty configured root falls back to the process's current directory.
            root = System.IO.Directory.GetCurrentDirectory()
        End If
        ' Both C:\HB and C:\HB\ become C:\HB\, so a sibling such as C:\HB2\x fails the prefix test
        ' below.
        root = System.IO.Path.GetFullPath(root).TrimEnd("\"c, "/"c) & System.IO.Path.DirectorySeparatorChar
        ' Combine returns a rooted name on its own, and GetFullPath collapses .. segments, so the
        ' check sees the resolved location.
        Dim target As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(folder, fileName).Replace("\"c, System.IO.Path.DirectorySeparatorChar))
        If Not target.StartsWith(root, System.StringComparison.OrdinalIgnoreCase) Then
            Throw New System.UnauthorizedAccessException()
        End If
        Return target
    End Function


End Class
