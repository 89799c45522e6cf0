<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" CodeFile="PopUpVehicle.aspx.cs" Inherits="Panels_Computer_Assistants_SetVehicle_PopUpVehicle" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ID="Content" ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <div id="ContentDiv" runat="server" class="popup_text"></div>

    <div style="position: absolute; bottom: 0px">
        <uc:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonCfgClicked" />
    </div>
    
    <div style="position:absolute;bottom:0px;left:55px">
        <uc:Button ID="ButtonGps" runat="server" Symbol="tmi-location2" SymbolColor="Green" Tooltip="<%$ Resources:Resource, BUTTON_SHOWLOCATION_TOOLTIP %>" OnClick="ButtonGpsClicked" />
    </div>
</asp:Content>
