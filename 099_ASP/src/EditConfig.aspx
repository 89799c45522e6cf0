<%@ Page Language="C#" AutoEventWireup="true" CodeFile="EditConfig.aspx.cs" Inherits="Panels_Computer_Video_EditConfig" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<!DOCTYPE html>
<html>
<head runat="server">
    <title>
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_TITLE %>" /> 
    </title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link id="boot" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.css" />
    <link id="fonts" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-fonts.css" />
    <link id="icons" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-icons.css" />
    <link id="altavioboot" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-bootstrap.css" />
    <link id="altaviobootAdd" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.addon.css" />
    <link runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-table.css?rev16382" />
    <script id="JQuery" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js") %>" ></script>
    <script id="AltaVioJavaScript" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>" ></script>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jscolor/jscolor.js?rev16382") %>" ></script>
</head>
<body>
    <form runat="server">
        <asp:ScriptManager ID="MainScriptManager" runat="server" />
        <asp:HiddenField ID="BackAds" runat="server" />

        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, CONFIGURATION %>" />

        <div>
            <asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>" />
            <asp:TextBox ID="TextBoxConsumer" runat="server" Enabled="false" Width="400px" />
        </div>
        <div>
            <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" />
            <asp:TextBox ID="TextBoxDescription" runat="server" TextMode="MultiLine" Width="400px" Rows="5" />
        </div>

        <div>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_SOURCES %>" />
            <table>
                <tr>
                    <th><asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SOURCE %>" /></th>
                    <th><asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" /></th>
                    <th><asp:Label runat="server" Text="<%$ Resources:Resource, ACTIONS %>" /></th>
                </tr>
                <asp:PlaceHolder ID="PlaceHolderTable" runat="server" />
            </table>
            <asp:Literal ID="LiteralValidationNewSource" runat="server" />
        </div>

        <div>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_SOURCE_CREATE_NEW %>" />
            <asp:TextBox ID="TextBoxNewSourceName" runat="server" Width="200px" />
            <asp:Label runat="server" Text="<%$ Resources:Resource, COPY_FROM %>" />
            <asp:ListBox ID="ListBoxSources" runat="server" Rows="1" SelectionMode="Single" Width="200px" />
            <uc:Button ID="ButtonNew" runat="server" Width="80" Height="30" Text="<%$ Resources:Resource, BUTTON_CREATE %>" OnClick="ButtonNewSourceClicked" />
        </div>

        <div>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ALLOWED_MMIS %>" />
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ALLOWED_MMI_DESC %>" />
            <asp:TextBox ID="TextBoxAllowedMMIs" runat="server" TextMode="MultiLine" Width="400px" Rows="5" />
        </div>
        <div>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_FORBIDDEN_MMIS %>" />
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ALLOWED_MMI_DESC %>" />
            <asp:TextBox ID="TextBoxForbiddenMMIs" runat="server" TextMode="MultiLine" Width="400px" Rows="5" />
        </div>
    </form>
</body>
</html>
