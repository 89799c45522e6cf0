<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Keypad" %>
<div id="KeyPad" runat="server">
    <div id="DivInnerInfo" runat="server"></div>
    <asp:HiddenField ID="KeyPadValue" runat="server" />
    <asp:TextBox ID="KeyPadTextBox" runat="server" />
</div>
