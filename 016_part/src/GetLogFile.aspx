<%@ Page Language="VB" AutoEventWireup="false" CodeFile="GetLogFile.aspx.vb" Inherits="Panels_Computer_Assistants_RemoteAccess_GetLogFile" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml" >
<head runat="server">
    <title>
       <asp:Label Text="<%$ Resources:Resource, CONFIG_LOG%>" runat="server" /> 
    </title>
</head>
<body class="bgcolordddddd">

  <%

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
    %>
  
  <code style="color:#aaaaaa">
  
  <% =FileData%>
  
  </code>
  
  <script>
  window.scrollTo(0,1000)
  </script>

 </body>
</html>
