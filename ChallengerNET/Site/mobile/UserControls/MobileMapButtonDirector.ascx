<%@ Control Language="C#" AutoEventWireup="true" Inherits="Mobile_UserControls_MobileMapButtonDirector" %>
<div id="DivButtonContainer" runat="server" class="ib_mobileButton">
    <div id="DivButtonControlsLeft" runat="server"></div>
    <asp:Label ID="LabelDescription" runat="server" />
    <asp:Label ID="LabelInfo" runat="server" />
    <div id="DivButtonControlsRight" runat="server"></div>
    <asp:Button ID="ButtonShowPopup" runat="server" OnClick="ButtonShowPopup_OnClick" />
</div>
