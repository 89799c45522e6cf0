<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" CodeFile="PopUpReader.aspx.cs" Inherits="Panels_Computer_Assistants_SetReader_PopUpReader" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ID="Content" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <div style="position:absolute;bottom:0px">
        <uc:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonCfgClicked" />
    </div>
</asp:Content>
