<%@ Page Language="C#" AutoEventWireup="true" CodeFile="Messaging.aspx.cs" Inherits="Panels_Computer_Messageing_Messaging" %>
<%@ Register TagPrefix="IB" TagName="Button" Src="~/UserControls/Button.ascx" %>
<%@ Register TagPrefix="IB" TagName="MessageEntry" Src="~/UserControls/MessageEntry.ascx" %>
<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title><asp:Label runat="server" Text="<%$Resources:Resource, MESSAGING_TITLE%>"/></title>
    <link   id="AltaVioStyleSheet"      runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382"                    />
    <link   id="bootStyleSheet"         runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.css?rev16382"        />
    <link   id="altaViobootStyleSheet"  runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-bootstrap.css?rev16382"         />
    <link   id="bootaddonStyleSheet"    runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.addon.css?rev16382"  />
    <script id="JQuery"                 type="text/javascript" src="<%= ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js") %>"></script>
    <script id="AltaVioJavaScript"      type="text/javascript" src="<%= ResolveUrl("~/scripts/altavio.js?rev16382") %>"        ></script>
</head>
<body>
<form id="form" runat="server">
    <asp:ScriptManager ID="MainScriptManager" EnablePartialRendering="true" runat="server" />
    <asp:UpdatePanel ID="UpdatePanel" runat="server">

        <ContentTemplate>
            <asp:HiddenField ID="Current" runat="server"/>
            <asp:HiddenField ID="AutoPostBack" runat="server"/>

            <div class="clearMediumSpace"></div>
            
            <div class="w-100 inline-center">
                <asp:Label runat="server" Text="<%$Resources:Resource, MESSAGING_NOTIFICATION%>" class="font-20"/>
                <div class="w-100 m-3 gradientLine-long"></div>
            </div>
            <div class="clearMediumSpace"></div>

            <div id="content" style="padding:10px" runat="server">
                <div id="DivButtons">
                    <IB:Button ID="ButtonAll" runat="server" Color="666666" PressColor="FFFFFF" Width="110" TextSize="14" Height="40" SimpleMode="true" Text="<%$Resources:Resource, BUTTON_ALL%>" OnClick="ButtonClicked" Pressed="true"/>
                    <IB:Button ID="ButtonAlerts" runat="server" Color="660000" PressColor="FF0000" Width="110" TextSize="14" Height="40" SimpleMode="true" Text="<%$Resources:Resource, BUTTON_ALERT%>" OnClick="ButtonClicked" />
                    <IB:Button ID="ButtonWarnings" runat="server" Color="666600" PressColor="FFFF00" Width="110" TextSize="14" Height="40" SimpleMode="true" Text="<%$Resources:Resource, BUTTON_WARNING%>" OnClick="ButtonClicked" />
                    <IB:Button ID="ButtonInfos" runat="server" Color="000066" PressColor="8888FF" PressTextColor="FFFFFF" Width="110" TextSize="14" Height="40" SimpleMode="true" Text="<%$Resources:Resource, BUTTON_INFO%>" OnClick="ButtonClicked" />
                    <IB:Button ID="ButtonMessages" runat="server" Color="006600" PressColor="00FF00" Width="110" TextSize="14" Height="40" SimpleMode="true" Text="<%$Resources:Resource, MESSAGING_BUTTON_MESSAGE%>" OnClick="ButtonClicked" />
                    <IB:Button ID="ButtonArchive" runat="server" Color="222222" PressColor="CCCCCC" Width="110" TextSize="14" Height="40" SimpleMode="true" Text="<%$Resources:Resource, MESSAGING_BUTTON_ARCHIVE%>"  OnClick="ButtonClicked" />
                </div>

                <div id="DivMessages" runat="server">
                    <div id="DivMessagesAlert" runat="server" style="display:none"></div>
                    <div id="DivMessagesWarning" runat="server" style="display:none"></div>
                    <div id="DivMessagesInfo" runat="server" style="display:none"></div>
                    <div id="DivMessagesMessage" runat="server" style="display:none"></div>
                    <div id="DivMessagesArchive" runat="server" style="display:none"></div>
                </div>

            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</form>
</body>
</html>
<script type="text/javascript">
    setInterval("__doPostBack('AutoPostBack', '');", 5000);
</script>
