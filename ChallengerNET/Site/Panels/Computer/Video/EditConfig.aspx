<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Video_EditConfig" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- Plainest markup for 099's EditConfig.aspx.cs: 099_ASP/src/EditConfig.aspx holds only the first of its controls. --%>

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
    <form id="Daten" runat="server">
        <asp:ScriptManager ID="MainScriptManager" runat="server" />
        <asp:HiddenField ID="BackAds" runat="server" />
        <asp:UpdatePanel ID="UpdatePanel" runat="server">
        <ContentTemplate>
        <div id="content" runat="server">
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
        <div>
            <table>
                <tr><td><uc:Button ID="ButtonOff" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Prg_Off" runat="server" /></td><td><uc:Button ID="Button1" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Pressed_Off" runat="server" /></td><td><uc:Button ID="Button2" runat="server" Width="80" Height="30" /></td></tr>
                <tr><td><uc:Button ID="ButtonOn" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Prg_On" runat="server" /></td><td><uc:Button ID="Button4" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Pressed_On" runat="server" /></td><td><uc:Button ID="Button5" runat="server" Width="80" Height="30" /></td><td><asp:CheckBox ID="CheckBoxDisableOn" runat="server" /></td></tr>
                <tr><td><uc:Button ID="ButtonVolumeDown" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Prg_VolDn" runat="server" /></td><td><uc:Button ID="Button6" runat="server" Width="80" Height="30" /></td><td><uc:Button ID="ButtonVolumeUp" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Prg_VolUp" runat="server" /></td><td><uc:Button ID="Button7" runat="server" Width="80" Height="30" /></td><td><asp:CheckBox ID="CheckBoxDisableVolume" runat="server" /></td></tr>
                <tr><td><uc:Button ID="ButtonMute" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Prg_Mute" runat="server" /></td><td><uc:Button ID="Button8" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Pressed_Mute" runat="server" /></td><td><uc:Button ID="Button9" runat="server" Width="80" Height="30" /></td><td><asp:CheckBox ID="CheckBoxDisableMute" runat="server" /></td></tr>
                <tr><td><uc:Button ID="ButtonDefault" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Prg_Default" runat="server" /></td><td><uc:Button ID="Button10" runat="server" Width="80" Height="30" /></td><td><asp:CheckBox ID="CheckBoxDisableDefault" runat="server" /></td></tr>
                <tr><td><uc:Button ID="ButtonF1" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="TextBoxTxtF1" runat="server" /></td><td><asp:TextBox ID="TextBoxColorF1" runat="server" CssClass="color" /></td><td><asp:TextBox ID="TextBoxTextSizeF1" runat="server" /></td><td><asp:TextBox ID="Prg_F1" runat="server" /></td><td><uc:Button ID="Button11" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Pressed_F1" runat="server" /></td><td><uc:Button ID="Button12" runat="server" Width="80" Height="30" /></td></tr>
                <tr><td><asp:ListBox ID="ListBoxPanelF1" runat="server" Rows="1" /></td><td><asp:ListBox ID="ListBoxPanelPdaF1" runat="server" Rows="1" /></td><td><asp:TextBox ID="TextBoxPanelF1_P1" runat="server" /></td><td><asp:TextBox ID="TextBoxPanelF1_P2" runat="server" /></td><td><asp:TextBox ID="TextBoxPanelF1_P3" runat="server" /></td><td><asp:CheckBox ID="CheckBoxDisableF1" runat="server" /></td></tr>
                <tr><td><uc:Button ID="ButtonF2" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="TextBoxTxtF2" runat="server" /></td><td><asp:TextBox ID="TextBoxColorF2" runat="server" CssClass="color" /></td><td><asp:TextBox ID="TextBoxTextSizeF2" runat="server" /></td><td><asp:TextBox ID="Prg_F2" runat="server" /></td><td><uc:Button ID="Button13" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Pressed_F2" runat="server" /></td><td><uc:Button ID="Button14" runat="server" Width="80" Height="30" /></td></tr>
                <tr><td><asp:ListBox ID="ListBoxPanelF2" runat="server" Rows="1" /></td><td><asp:ListBox ID="ListBoxPanelPdaF2" runat="server" Rows="1" /></td><td><asp:TextBox ID="TextBoxPanelF2_P1" runat="server" /></td><td><asp:TextBox ID="TextBoxPanelF2_P2" runat="server" /></td><td><asp:TextBox ID="TextBoxPanelF2_P3" runat="server" /></td><td><asp:CheckBox ID="CheckBoxDisableF2" runat="server" /></td></tr>
                <tr><td><uc:Button ID="ButtonF3" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="TextBoxTxtF3" runat="server" /></td><td><asp:TextBox ID="TextBoxColorF3" runat="server" CssClass="color" /></td><td><asp:TextBox ID="TextBoxTextSizeF3" runat="server" /></td><td><asp:TextBox ID="Prg_F3" runat="server" /></td><td><uc:Button ID="Button16" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Pressed_F3" runat="server" /></td><td><uc:Button ID="Button17" runat="server" Width="80" Height="30" /></td></tr>
                <tr><td><asp:ListBox ID="ListBoxPanelF3" runat="server" Rows="1" /></td><td><asp:ListBox ID="ListBoxPanelPdaF3" runat="server" Rows="1" /></td><td><asp:TextBox ID="TextBoxPanelF3_P1" runat="server" /></td><td><asp:TextBox ID="TextBoxPanelF3_P2" runat="server" /></td><td><asp:TextBox ID="TextBoxPanelF3_P3" runat="server" /></td><td><asp:CheckBox ID="CheckBoxDisableF3" runat="server" /></td></tr>
                <tr><td><uc:Button ID="ButtonF4" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="TextBoxTxtF4" runat="server" /></td><td><asp:TextBox ID="TextBoxColorF4" runat="server" CssClass="color" /></td><td><asp:TextBox ID="TextBoxTextSizeF4" runat="server" /></td><td><asp:TextBox ID="Prg_F4" runat="server" /></td><td><uc:Button ID="Button19" runat="server" Width="80" Height="30" /></td><td><asp:TextBox ID="Pressed_F4" runat="server" /></td><td><uc:Button ID="Button20" runat="server" Width="80" Height="30" /></td></tr>
                <tr><td><asp:ListBox ID="ListBoxPanelF4" runat="server" Rows="1" /></td><td><asp:ListBox ID="ListBoxPanelPdaF4" runat="server" Rows="1" /></td><td><asp:TextBox ID="TextBoxPanelF4_P1" runat="server" /></td><td><asp:TextBox ID="TextBoxPanelF4_P2" runat="server" /></td><td><asp:TextBox ID="TextBoxPanelF4_P3" runat="server" /></td><td><asp:CheckBox ID="CheckBoxDisableF4" runat="server" /></td></tr>
                <tr id="tr_validation" runat="server"><td colspan="8"><asp:Literal ID="LiteralValidation" runat="server" /></td></tr>
            </table>
        </div>
        <div>
            <uc:Button ID="ButtonDelete" runat="server" Width="105" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDeleteMediaDistributionClicked" />
            <uc:Button ID="ButtonBack" runat="server" Width="105" Text="<%$ Resources:Resource, BUTTON_BACK %>" OnClick="ButtonBackClicked" />
            <uc:Button ID="ButtonSave" runat="server" Width="105" Color="Green" Text="<%$ Resources:Resource, BUTTON_SAVE %>" OnClick="ButtonSaveClicked" />
        </div>
        </div>
        </ContentTemplate>
        </asp:UpdatePanel>
    </form>
</body>
</html>
