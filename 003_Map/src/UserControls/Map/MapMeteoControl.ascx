<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Map_MapMeteoControl" %><div id="MeteoContainer" runat="server" class="MeteoContainer">
	<img id="Img" runat="server" src="" style="display:none;" alt="" />
</div>
