<%@ Page Language="C#" AutoEventWireup="true" CodeFile="Devices.aspx.cs" Inherits="Panels_Computer_Assistants_Devices_Devices" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link id="boot" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.css" />
    <link id="fonts" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-fonts.css" />
    <link id="icons" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-icons.css" />
    <link id="altavioboot" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-bootstrap.css" />
    <link id="altaviobootAdd" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.addon.css" />
</head>
<body>
<form id="form" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server">
        <Scripts>
            <asp:ScriptReference Path="~/scripts/altavio.js?rev16382" />
            <asp:ScriptReference Path="~/scripts/jquery/jquery-2.1.4.min.js" />
        </Scripts>
    </asp:ScriptManager>
    <asp:UpdatePanel ID="UpdatePanel" runat="server">
        <ContentTemplate>
            <asp:Timer ID="AutoPostBack" runat="server" Interval="5000" />

            <div class="clearMediumSpace"></div>
            
            <div class="w-100 inline-center">
                <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, CONFIG_DEVICES_TITLE %>" />
                <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
            </div>

            <div class="clearMediumSpace"></div>

            <div id="content" runat="server" class="inline-center">
                <div>
                    <table class="tableproperties2">
                        <tr>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>" />
                                </b>
                            </td>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" />
                                </b>
                            </td>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_DEVICES_LASTONLINE %>" />
                                </b>
                            </td>
                            
                            <td>
                                <b>
                                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_LOG %>" />
                                </b>
                            </td>
                        </tr>
                        <asp:PlaceHolder ID="PlaceHolderTableContent" runat="server" />
                        <tr style="visibility: hidden">
                            
                            <td colspan="5" align="right">
                                <uc:Button ID="ButtonNew" runat="server" Width="150" Height="40" TextColor="FFFFFF" TextSize="15" Text="<%$ Resources:Resource, CONFIG_DEVICES_ADD_DEVICE %>" OnClick="ButtonNewClicked" />
                            </td>
                        </tr>
                    </table>
                </div>
            </div>

        </ContentTemplate>
    </asp:UpdatePanel>
</form>
</body>
</html>
