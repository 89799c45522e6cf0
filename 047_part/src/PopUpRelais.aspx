<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" CodeFile="PopUpRelais.aspx.cs" Inherits="Panels_Computer_Assistants_SetRelais_PopUpRelais" %>

<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>

<asp:Content ID="Content" ContentPlaceHolderID="ContentPlaceHolder" runat="server">


    <div id="RelaisPanel" runat="server" class="w-100 relaisContainer" style="padding-top: 5px; display: flex;">
        <div class="off" style="width: 60px;">
            <uc:BootstrapButton ID="ButtonOff" runat="server" Icon="tmi-lightblup" IconY="" IconSize="25" TextSize="14" TextY="40" Height="50" ClientClick="SetRelaisValue($(this),false)" />
        </div>
        <div class="on" style="width: 60px; margin-left: 80px;">
            <uc:BootstrapButton ID="ButtonOn" runat="server" Icon="tmi-lightbulp-full" IconY="" IconSize="25" TextSize="14" TextY="40" Height="50" ClientClick="SetRelaisValue($(this),true)" />
        </div>
    </div>

    <div style="position: absolute; bottom: 0px">
        <uc:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Color="4F5D65" Tooltip="<%$ Resources:Resource, CONFIGURATION %>" OnClick="ButtonCfgClicked" />
    </div>
    <div style="position: absolute; bottom: 0px; left: 55px">
        <uc:Button ID="ButtonFunctionProfile" runat="server" Symbol="tmi-function-profile" Color="Blue" Tooltip="<%$ Resources:Resource, FUNCTION_PROFILE %>" OnClick="ButtonFunctionProfileClicked" />
    </div>
</asp:Content>
