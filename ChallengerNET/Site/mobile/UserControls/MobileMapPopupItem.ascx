<%@ Control Language="C#" AutoEventWireup="true" Inherits="Mobile_UserControls_MobileMapPopupItem" %>
<div id="DivItem" runat="server">
    <img id="Image" runat="server" alt="" />
    <asp:Label ID="LabelTitle" runat="server" />
    <button id="ButtonGps" runat="server" type="button"></button>
</div>
