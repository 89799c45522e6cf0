<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Media_AudioEntries" %>
<asp:PlaceHolder ID="AudioEntriesPlaceHolder" runat="server" />
