<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetMeteo.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetMeteo" %>
<%-- 074_ASP/src/WidgetMeteo.ascx with the registration of uc:Button it lacks (Button, as its designer file declares ButtonData). --%>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>


<div runat="server" id="MeteoPanel" class="w-100 inline-center" style="line-height: 75px" >

    <div class="mr-3">
        <asp:Label runat="server" ID="TemperatureDisplay" CssClass="" style="color: #2299ff"></asp:Label>
        <asp:Label runat="server" ID="UnitLabel" CssClass="" style="color: #777; position: relative; top: -10px"></asp:Label>
    </div>

    
    <div class="hidden-xs" style="position: relative;top:10px">
        <uc:Button width="50" symbol="tmi-chart-1" tooltip="<%$ Resources:Resource, CONFIG_METEO_BUTTON_SHOW_DATA %>" ID="ButtonData" onclick="ButtonDataClicked" runat="server"/>
    </div>

</div>
