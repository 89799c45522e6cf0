<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Map_MapControl" %>
<asp:PlaceHolder ID="PlaceHolderSmartIcon" runat="server" />
