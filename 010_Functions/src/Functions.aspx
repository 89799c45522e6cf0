<%@ Page Language="C#" AutoEventWireup="true" CodeFile="Functions.aspx.cs" Inherits="Panels_Computer_Assistants_Functions_Functions" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>altaVio Solutions - Funktionen</title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-icons.css?rev16382" />
    <link id="boot" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.css" />
    <link id="fonts" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-fonts.css" />
    <link id="icons" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-icons.css" />
    <link id="altavioboot" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-bootstrap.css" />
    <link id="altaviobootAdd" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.addon.css" />

    <script id="IaScript" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js") %>"></script>
    <script id="AltaVioJavaScript" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>"></script>
</head>
<body style="overflow:auto">
<form id="form" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server" />
    <asp:UpdatePanel ID="UpdatePanel" runat="server">
        <ContentTemplate>

            <div class="clearMediumSpace"></div>
            
            <div class="w-100 inline-center">
                <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, FUNCTIONS %>" />
                <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
            </div>

            <div class="clearMediumSpace"></div>

            <div id="content" runat="server" class="inline-center">
                <div>
                    <table class="tableproperties" cellspacing="2" cellpadding="10">
                        <tr>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text="<%$ Resources:Resource, FUNCTION %>" />
                                </b>
                            </td>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" />
                                </b>
                            </td>
                            <td>
                                <b>
                                    <asp:Label runat="server" Text="<%$ Resources:Resource, ACTION %>" />
                                </b>
                            </td>
                        </tr>
                        <asp:PlaceHolder ID="PlaceHolderTable" runat="server" />
                        <tr id="tr_new" runat="server">
                            <td style="width:250px"></td>
                            <td>
                                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_CREATE_NEW_FUNCTION %>" />
                            </td>
                            <td style="width:150px">
                                <uc:Button ID="ButtonNew" runat="server" Width="80" Height="30" Text="<%$ Resources:Resource, BUTTON_NEW %>" OnClick="ButtonNewClicked" />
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
