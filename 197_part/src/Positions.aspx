<%@ Page Language="C#" AutoEventWireup="true" CodeBehind="Positions.aspx.cs" Inherits="Panels_Computer_Assistants_Positioning_Positions" %>
<%@ Register TagPrefix="uc" TagName="Button" Src="~/UserControls/Button.ascx" %>

<!DOCTYPE html>
<html>
  <head>
    <title></title>
  </head>
  <body>
    <div id="map" runat="server" class="map"></div>
    <form id="MainForm" runat="server">
        <asp:ScriptManager ID="MainScriptManager" runat="server">
            <Scripts>
                <asp:ScriptReference Path="~/scripts/jquery/jquery-2.1.4.min.js" />
                <asp:ScriptReference Path="~/scripts/positioning/positions.js?rev16382" />
            </Scripts>
        </asp:ScriptManager>
        <div id="DivButtonBack" style="position:absolute;bottom:50px;left:20px;">
            <uc:Button ID="ButtonBack" runat="server" Width="80" Height="40" Symbol="tmi-arrow-left" SymbolSize="5" Text="<%$ Resources:Resource, BUTTON_BACK %>" OnClick="ButtonBack_OnClick" />
        </div>
    </form>

    <script async defer
    src="https://maps.googleapis.com/maps/api/js?key=YOUR_GOOGLE_MAPS_API_KEY&callback=initMap">
    </script>
  </body>
</html>
