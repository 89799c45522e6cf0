<%@ Page language="vb" AutoEventWireup="false" CodeFile="GetRemoteSite.aspx.vb" Inherits="Panels_Computer_Assistants_RemoteAccess_GetLogFile" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<%@ Import Namespace="System.Net" %><%@ Import Namespace="System.IO" %>
<%@ Import Namespace="Microsoft.VisualBasic" %>
  <%
    Try
        Dim cln As New WebClient  ' The object being used - WebClient class.
        cln.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
        Dim rm As Stream ' Will store the stream of bytes.
        Dim target As Uri = Nothing
        If Not Uri.TryCreate(Request.QueryString("URL"), UriKind.Absolute, target) OrElse _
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
        Response.Write("<http><Body><font face=""Arial"" color=""#cccccc""><center> " & _
                           Resources.Resource.CONFIG_MSG_ERR_NO_CONNECTION & _
                           " </center></font></body></http>")
    End Try
    %>
