<%@ Page MasterPageFile="~/MasterPages/PopUpMap.master" Language="C#" AutoEventWireup="true" CodeFile="PopUpAlarm.aspx.cs" Inherits="Panels_Computer_Assistants_SetAlarm_PopUpAlarm" %>

<%@ Register TagPrefix="uc1" TagName="Button" Src="~/UserControls/Button.ascx" %>

<asp:Content ID="ContentHeader" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">
    <div id="ContentDiv" class="popup_text" runat="server"/>

    <div style="position:absolute;bottom:0px">
        <uc1:Button ID="ButtonCfg" 
                Symbol="tmi-settings"
                SymbolColor="Blue" 
                Color="4F5D65"
                Tooltip="<%$Resources:Resource, CONFIGURATION %>"
                OnClick="ButtonCfgClicked" runat="server">
        </uc1:Button>
    </div>
    <div style="position:absolute;bottom:0px;left:55px">
        <uc1:Button ID="ButtonGps" 
                Symbol="tmi-location2"
                SymbolColor="Green" 
                Color="4F5D65"
                Tooltip="<%$Resources:Resource, BUTTON_SHOWLOCATION_TOOLTIP %>"
                OnClick="ButtonGpsClicked" runat="server">
        </uc1:Button>
    </div>

</asp:Content>
