<%@ Page Language="C#" AutoEventWireup="true" CodeFile="GeneralError.aspx.cs" Inherits="Errors_GeneralError" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>altaVioSolutions - Error</title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link rel="stylesheet" type="text/css" href="~/css/altavio-table.css?rev16382" />
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js") %>"></script>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>"></script>
</head>

<body style="margin-left: 10px" onload="updateBackgroundIfStandalone();">
<form id="form" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server" />
    <asp:UpdatePanel ID="UpdatePanel" runat="server">
        <ContentTemplate>
            <asp:HiddenField ID="HiddenFieldEmail" runat="server" />
            <asp:HiddenField ID="HiddenFieldUrlReferer" runat="server" />
            <div style="padding-top: 20px; margin-left: 100px">
                <input type="image" src="/Visi2/Theme/Symbols/Error-80x80px.png" style="cursor: default; position: absolute; left: 20px" alt="Error"/>
                <span id="title" runat="server" style="line-height: 24px; font-size: 20px"></span><br/>
                <div id="content2" runat="server" class="simplecontent" style="color: #eeeeee"></div>
            </div>
            <div class="simplecontent">
                <uc:Button ID="ButtonDetails" runat="server" Width="120" Height="30" OnClientClick="$('#infos').toggle(); return false;" Text="<%$ Resources:Resource, DETAILS %>" />
                <uc:Button ID="ButtonEmail" runat="server" TextSize="13" Width="140" Height="30" OnClientClick="parent.location.href = document.getElementById('HiddenFieldEmail').value; return false;" Text="<%$ Resources:Resource, SUPPORT_EMAIL_TO_SUPPORT %>" />
                <uc:Button ID="ButtonHome" runat="server" Width="120" Height="30" Text="<%$ Resources:Resource, FRONTPAGE %>" OnClick="ButtonHomeClicked" />
                <div id="infos" runat="server" class="simplecontent" style="clear: both; margin: 10px; font-family: Courier New; font-size: 12px; color: #eeeeee; display: none"></div>
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</form>
</body>
</html>
