<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_ImportExport_ImportExport" %>
<%-- The plainest markup for what the page class (034_ASP/src/ImportExport.aspx.cs) uses: the
     function, the category and its devices, an optional template file and the button on. --%>
<%@ Register TagPrefix="uc" Namespace="ASP" Assembly="ChallengerNET" %>
<!DOCTYPE html>
<html>
<head runat="server">
  <link href="~/css/altavio.css" rel="stylesheet" type="text/css" />
</head>
<body>
  <form id="PageForm" runat="server" enctype="multipart/form-data">
    <asp:ListBox ID="ListBoxFunctions" runat="server" Rows="1" />
    <asp:ListBox ID="ListBoxCategory" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxCategory_SelectedIndexChanged" />
    <asp:ListBox ID="ListBoxDevice" runat="server" Rows="1" />
    <asp:FileUpload ID="FileUpload" runat="server" />
    <uc:usercontrols_button_ascx ID="ButtonNext" runat="server" OnClick="ButtonNextClicked" />
  </form>
</body>
</html>
