<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_InfoPanel_ShowInfoPanel" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- Plainest markup for the code-behind 020_part/src/ShowInfoPanel.aspx.cs (no markup in the tree). --%>
<html>
<head runat="server"><title></title></head>
<body>
<form id="form" runat="server">
    <span id="title" runat="server"></span>
    <uc:Button ID="ButtonConfig" runat="server" OnClick="ClickConfig" />
    <div id="div_siteurl" runat="server"><iframe id="iframe_siteurl" runat="server"></iframe></div>
    <div id="div_sitescript" runat="server"></div>
    <img id="img_content" runat="server" alt="" />
</form>
</body>
</html>
