<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" CodeFile="PopUpTaster.aspx.cs" Inherits="Panels_Computer_Assistants_SetTaster_PopUpTaster" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc1" %>
<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
            <div id="ContentDiv" runat="server" class="popup_text"></div>
            <div style="position:absolute;bottom:0px">
                <uc1:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Color="4F5D65" Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonCfgClicked" />
            </div>
</asp:Content>
