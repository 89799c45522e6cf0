<%@ Page Language="C#" AutoEventWireup="true" CodeFile="Interfaces.aspx.cs" Inherits="Panels_Computer_Assistants_Interface_Interfaces" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="module" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ApplicationStartStopControl.ascx" TagPrefix="config" TagName="ApplicationStartStopControl" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <link href="~/css/altavio.css?rev16382" rel="stylesheet" type="text/css" id="AltaVioStyleSheet" />
    <link href="~/css/bootstrap/bootstrap.css" rel="stylesheet" type="text/css" id="boot" />
    <link href="~/css/altavio-fonts.css" rel="stylesheet" type="text/css" id="fonts" />
    <link href="~/css/altavio-icons.css" rel="stylesheet" type="text/css" id="icons" />
    <link href="~/css/altavio-bootstrap.css" rel="stylesheet" type="text/css" id="altavioboot" />
    <link href="~/css/bootstrap/bootstrap.addon.css" rel="stylesheet" type="text/css" id="altaviobootAdd" />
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
            <asp:Timer ID="AutoPostBack" Interval="5000" runat="server" />

            <div class="clearMediumSpace"></div>
            
            <div class="w-100 inline-center">
                <asp:Label runat="server" class="font-20 mb-3" Text='<%$ Resources:Resource, CONFIG_INTERFACE_CONFIG_TITLE %>'></asp:Label>
                <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
            </div>

            <div class="clearMediumSpace"></div>

            <div class="inline-center" runat="server" id="content">
                <div>
                    <table class="tableproperties2">
                        <tr>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text='<%$ Resources:Resource, NAME %>'></asp:Label>
                                </b>
                            </td>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text='<%$ Resources:Resource, DESCRIPTION %>'></asp:Label>
                                </b>
                            </td>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text='<%$ Resources:Resource, CONFIG_ACTIVE %>'></asp:Label>
                                </b>
                            </td>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text='<%$ Resources:Resource, EDIT %>'></asp:Label>
                                </b>
                            </td>
                            <td style="border-bottom: none">
                                <b>
                                    <asp:Label runat="server" Text='<%$ Resources:Resource, CONFIG_LOG %>'></asp:Label>
                                </b>
                            </td>
                        </tr>
                        <asp:PlaceHolder ID="PlaceHolderTableContent" runat="server"></asp:PlaceHolder>
                        <tr>
                            <td colspan="5" align="right">
                                <module:Button ID="ButtonNew" runat="server" Width="150" Height="40" TextColor="FFFFFF" TextSize="15" Text='<%$ Resources:Resource, BUTTON_CREATE_INTERFACE %>' OnClick="ButtonNewClicked" />
                            </td>
                        </tr>
                        <tr>
                            <td colspan="5" style="border:none"></td>
                        </tr>
                        <tr id="tr_restart" runat="server">
                            <td colspan="5" style="border:none">
                                <div style="color:#FFFFFF;font-weight:bold;font-size:18px">
                                    <asp:Label runat="server" Text='<%$ Resources:Resource, RESTART %>' />
                                </div>
                                <div style="color:#FFFFFF;font-size:14px;margin-bottom:10px">
                                    <asp:Label runat="server" Text='<%$ Resources:Resource, CONFIG_INTERFACE_MSG_CHANGES_REQUIRE_RESTART %>' />
                                </div>
                                <div style="float:right" id="DivApplicationStartStop" runat="server">
                                    <config:ApplicationStartStopControl ID="HouseBaseManagerStartStop" ApplicationType="HouseBaseManager" IsAutoPostBackEnabled="false" runat="server" />
                                </div>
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
