<%@ Control Language="C#" AutoEventWireup="true" Inherits="Mobile_UserControls_MobileMapButton" %>
<div id="DivButtonContainer" runat="server" class="ib_mobileButton">
    <div id="DivButtonControlsLeft" runat="server" visible="false"><span id="IconControlLeft" runat="server" class="icon tmi-minus"></span></div>
    <asp:Label ID="LabelDescription" runat="server" />
    <asp:Label ID="LabelInfo" runat="server" />
    <div id="DivButtonControlsRight" runat="server" visible="false"><span id="IconControlRight" runat="server" class="icon tmi-plus"></span></div>
    <asp:Button ID="ButtonShowPopup" runat="server" OnClick="ButtonShowPopup_OnClick" />
</div>
