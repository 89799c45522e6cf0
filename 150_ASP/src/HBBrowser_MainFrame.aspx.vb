' Builds a folder-tree browser as HTML tables written straight into the response, and copies
' folder trees. TopNode writes the root row. ListDir writes one indented row per subfolder and
' recurses only along the route to the open folder. It closes each listed level with NewNode,
' which adds an add-node link only under the open folder. CopyAll walks a source folder
' recursively, creating each subfolder before filling it. Each PreRender records the session's
' last access.
Imports HouseBaseData


Partial Class Panels_Computer_Assistants_HouseBaseBrowser_HBBrowser_MainFrame
    Inherits Visi2PageBase
    Implements System.Web.SessionState.IRequiresSessionState


    Protected Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PreRender
        Visi2Helper.SetLastAccessed(Me.Page, Me.Session)
    End Sub


    ''' <summary>
    ''' Writes the root row. When Path matches OpenPath, with spaces trimmed and case ignored, the
    ''' name is shown highlighted without a link; otherwise it links back to this page with ActPath
    ''' set to Path.
    ''' </summary>
    Sub TopNode(ByVal Path As String, ByVal OpenPath As String)

        Response.Write("<table border=0 cellpadding=2 cellspacing=0>")
        Response.Write("<tr valign=""middle"" >")

        Response.Write("<td valign=""middle"" width=18>")
        Response.Write("  <img width=""16"" height=""16"" src=""GetBrowserIcon.aspx?HBPath=" & Server.UrlEncode(Path) & """ />")
        Response.Write("</td>")

        Response.Write("<td valign=""middle"" >")
        Response.Write("  <font face=arial size=2>")

        If OpenPath.Trim().ToLower() = Path.Trim().ToLower() Then
            Response.Write("<nobr>&nbsp;<font color=""#FFFFFF"" style=""background-color:#cccccc"">" & Server.HtmlEncode(System.IO.Path.GetFileName(Path)) & "</font>&nbsp;&nbsp;</nobr>")
        Else
            Response.Write("<nobr>&nbsp;<a style=""color:white"" href=""HBBrowser_MainFrame.aspx?ActPath=" & Server.UrlEncode(Path) & """>" & Server.HtmlEncode(System.IO.Path.GetFileName(Path)) & "</a>&nbsp;&nbsp;</nobr>")
        End If

        Response.Write("  </font>")
        Response.Write("</td>")

        Response.Write("</tr>")
        Response.Write("</table>")

    End Sub


    ''' <summary>
    ''' Rank is the indentation depth of the rows written for ActPath's children. The root listing
    ''' starts at whatever Rank the caller passes, and each recursion adds one.
    ''' </summary>
    Sub ListDir(ByVal ActPath As String, ByVal OpenPath As String, ByVal Rank As Integer)

        Dim Path As String
        Dim R As Integer
        ' GetDirectories throws if ActPath does not exist, so every path passed here must name a
        ' real folder.
        Dim DirArray() As String = System.IO.Directory.GetDirectories(ActPath)

        For Each Path In DirArray

            Response.Write("<table border=0 cellpadding=0 cellspacing=0 >")
            Response.Write("<tr valign=""middle"" >")

            ' Writes Rank + 1 spacer cells of 18 pixels each, so Rank 0 indents by one cell and
            ' Rank 2 by three.
            For R = 0 To Rank
                Response.Write("<td width=18> &nbsp; </td>")
            Next

            Response.Write("<td valign=""middle"" width=18>")
            Response.Write("  <img width=""16"" height=""16"" src=""GetBrowserIcon.aspx?HBPath=" & Server.UrlEncode(Path) & """ />")
            Response.Write("</td>")

            Response.Write("<td valign=""middle"" >")
            Response.Write("  <font face=arial size=2 >")

            ' The open folder gets no navigation link; instead it shows its name with a link that
            ' reloads this page with EditNode set to the folder.
            If OpenPath.Trim().ToLower() = Path.Trim().ToLower() Then
                Response.Write("<nobr>&nbsp;<font color=""#FFFFFF"" style=""background-color:#cccccc;color:white"">" & Server.HtmlEncode(System.IO.Path.GetFileName(Path)) & "&nbsp;")
                Response.Write("<a href=""HBBrowser_MainFrame.aspx?EditNode=" & Server.UrlEncode(Path) & """><img border=0 src=""../../../_Pictures/HBBr-Prop.gif""/></a>&nbsp;</font></nobr>")
            Else
                Response.Write("<nobr>&nbsp;<a style=""color:white"" href=""HBBrowser_MainFrame.aspx?ActPath=" & Server.UrlEncode(Path) & """>" & Server.HtmlEncode(System.IO.Path.GetFileName(Path)) & "</a>&nbsp;&nbsp;</nobr>")
            End If

            Response.Write("  </font>")
            Response.Write("</td>")

            Response.Write("</tr>")
            Response.Write("</table>")

            ' Only a folder that holds the open path (or is it) is expanded, compared whole folder by
            ' folder with case ignored and either separator taken, as IsInHouseBase does. The tree
            ' opens along the route to the open folder, and other branches stay collapsed.
            Dim Sep As Char = System.IO.Path.DirectorySeparatorChar
            If (OpenPath.Trim().ToLower().Replace("\"c, Sep) & Sep).StartsWith(Path.Trim().ToLower().Replace("\"c, Sep) & Sep, StringComparison.Ordinal) Then
                ListDir(Path, OpenPath, Rank + 1)
            End If

        Next

        ' Called after every child row and any nested listing are written, so the add-node link
        ' lands below the last child, at the children's indentation.
        NewNode(ActPath, OpenPath, Rank)

    End Sub


    Sub NewNode(ByVal ActPath As String, ByVal OpenPath As String, ByVal Rank As Integer)

        ' Only the open folder's own listing gets the link, compared with case ignored but without
        ' trimming.
        If ActPath.ToLower = OpenPath.ToLower Then

            Dim R As Integer

            Response.Write("<font face=""arial"" size=1 >")

            Response.Write("<table border=0 border=0 cellpadding=0 cellspacing=0 >")
            Response.Write("<tr valign=""middle"" >")

            For R = 0 To Rank
                Response.Write("<td width=18>&nbsp; </td>")
            Next

            Response.Write("<td valign=""middle"" align=""left"">")
            Response.Write("&nbsp;&nbsp;<a href=""BHBrowser_NewNode.aspx?Path=" & Server.UrlEncode(ActPath) & """><font face=""arial"" size=1 color=""#DDDDDD"">" & Resources.Resource.HOUSEBASE_ADD_NODE & "</font></a><br>&nbsp;")
            Response.Write("</td>")

            Response.Write("</tr>")
            Response.Write("</table>")

        End If

    End Sub


    ''' <summary>
    ''' Copies a tree depth first. For a source A holding subfolder B and file f, it creates
    ''' destination\B, copies B's contents into it, then copies f to destination\f.
    ''' </summary>
    Sub CopyAll(ByVal source As String, ByVal destination As String)

        Dim DirArray() As String = System.IO.Directory.GetDirectories(source)
        Dim FilArray() As String = System.IO.Directory.GetFiles(source)

        Dim Path As String
        Dim FName As String

        For Each Path In DirArray
            ' The subfolder is created before the recursive call so that the files copied into it
            ' have a place to go.
            HouseBaseData.IOAccess.DirectoryCreate(destination & "\" & System.IO.Path.GetFileName(Path))
            CopyAll(Path, destination & "\" & System.IO.Path.GetFileName(Path))
        Next

        For Each FName In FilArray
            ' Names are joined with a backslash, so the source's folder layout is rebuilt under
            ' destination.
            HouseBaseData.IOAccess.FileCopy(FName, destination & "\" & System.IO.Path.GetFileName(FName), False)
        Next

    End Sub

End Class
