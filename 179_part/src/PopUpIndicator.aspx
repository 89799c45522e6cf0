<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" CodeFile="PopUpIndicator.aspx.cs" Inherits="Panels_Computer_Assistants_SetIndicator_PopUpIndicator" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <div style="position:absolute">
        <uc:Button ID="ButtonPreset0" runat="server" Type="Press" Width="105" Text="<%$ Resources:Resource, CONFIG_INDICATOR_BUTTON_PRESET_0 %>" Tooltip="<%$ Resources:Resource, CONFIG_INDICATOR_BUTTON_PRESET_1_DESC %>" OnClick="ButtonPreset0Clicked" />
    </div>
    <div style="position:absolute;left:110px">
        <uc:Button ID="ButtonPreset1" runat="server" Type="Press" Width="105" Text="<%$ Resources:Resource, CONFIG_INDICATOR_BUTTON_PRESET_1 %>" Tooltip="<%$ Resources:Resource, CONFIG_INDICATOR_BUTTON_PRESET_0_DESC %>" OnClick="ButtonPreset1Clicked" />
    </div>
    <div style="position:absolute;bottom:0px">
        <uc:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonCfgClicked" />
    </div>
</asp:Content>
