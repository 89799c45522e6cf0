<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpLanguage.aspx.cs" Inherits="Panels_Computer_Main_PopUpLanguage" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ContentPlaceHolderID="title" runat="server">
    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_LANGUAGE %>"></asp:Label> 
</asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
        <div id="divbuttons" runat="server" style="padding:5px"></div>
        <div style="position:absolute;bottom:0px;right:0px">
            <uc:Button ID="ButtonClose" runat="server" Color="Red" Width="25" Height="25" Symbol="tmi-cancel" SymbolSize="10" OnClientClick="parent.hideMainPopUp();" CausesValidation="false" Tooltip="<%$ Resources:Resource, CLOSE %>" />
        </div>
</asp:Content>
