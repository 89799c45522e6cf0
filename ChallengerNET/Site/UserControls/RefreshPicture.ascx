<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_RefreshPicture" %>
<div id="DivRefreshPicture" runat="server">
    <img id="RefreshPicture" runat="server" alt="" />
</div>
