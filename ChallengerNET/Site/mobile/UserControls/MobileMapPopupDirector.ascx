<%@ Control Language="C#" AutoEventWireup="true" Inherits="Mobile_UserControls_MobileMapPopupDirector" %>
<asp:Label ID="UnitLabel" runat="server" />
