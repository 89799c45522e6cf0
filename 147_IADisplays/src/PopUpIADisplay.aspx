<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" CodeFile="PopUpIADisplay.aspx.cs" Inherits="Panels_Computer_Assistants_IADisplays_PopUpIADisplay" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/RefreshPicture.ascx" TagPrefix="uc" TagName="RefreshPicture" %>
<asp:Content ID="ContentMain" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <div class="popup_text"></div>
    <div id="DivImagePreview" runat="server" style="display:none">
        <uc:RefreshPicture ID="ImagePreview" runat="server" Width="215" Height="215" RefreshSpeedInMillis="1000" />
    </div>
    <div style="position:absolute;bottom:0px">
        <uc:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Tooltip="<%$ Resources:Resource, CONFIGURATION %>" OnClick="ButtonCfgClicked" />
    </div>
</asp:Content>
