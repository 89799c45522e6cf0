<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Config_ConfigRowCustomParametersControl" %>
<asp:PlaceHolder ID="PlaceHolder" runat="server" />
