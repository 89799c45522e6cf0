<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeBehind="PopUpNewDevices.aspx.cs" Inherits="Panels_Computer_ZeroConfig_PopUpNewDevices" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/ZeroConfig/NewNumberedDeviceControl.ascx" TagPrefix="uc" TagName="NewNumberedDeviceControl" %>
<asp:Content ID="ContentHead" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-zeroconfig.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server">
    <asp:Label ID="LabelTitle" runat="server"></asp:Label>
    <div style="position: absolute; top: 0; right: 0; cursor: pointer">
        <uc:Button runat="server" ID="ButtonGotoBulkInsert" Height="20" Width="120" Color="FF7F27" TextSize="13" OnClientClick="top.showMainPopUp('../../Computer/ZeroConfig/PopUpBulkInsert.aspx', 900, 600); return false;" Text="<%$ Resources:Resource, ZERO_CONFIG_BUTTON_ADD_MULTIPLE %>" />
    </div>
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">

    <div style="overflow-y: auto; overflow-x: hidden; max-height:510px">
        <div id="DivError" runat="server" style="margin: 5px;font-size: small; color: red"></div>
        <div id="DivMsg" runat="server" style="margin: 5px;font-size: small; color: greenyellow"></div>

        <asp:PlaceHolder ID="PlaceHolderNewDevices" runat="server"></asp:PlaceHolder>

        <uc:NewNumberedDeviceControl runat="server" ID="NewNumberedDevice" Visible="false" />
    </div>
    
    <div style="position:absolute;bottom:0px; right: 0px">
        <uc:Button runat="server" ID="ButtonClose" Color="Red" Width="40" Height="40" Symbol="tmi-cancel" SymbolSize="14" OnClientClick="parent.hideMainPopUp();" CausesValidation="false" Tooltip="<%$ Resources:Resource, CLOSE %>" />
    </div>

</asp:Content>
