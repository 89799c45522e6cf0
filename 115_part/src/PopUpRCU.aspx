<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" CodeFile="PopUpRCU.aspx.cs" Inherits="Panels_Computer_Assistants_SetRCU_PopUpRCU" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ID="Content" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <div class="popup_text"></div>
    <div style="position:absolute;bottom:0px">
        <uc:Button runat="server" ID="ButtonCfg" Symbol="tmi-settings" SymbolColor="Blue" Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonCfgClicked" />
    </div>
</asp:Content>
