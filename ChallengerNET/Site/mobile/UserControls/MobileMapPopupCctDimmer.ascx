<%@ Control Language="C#" AutoEventWireup="true" Inherits="Mobile_UserControls_MobileMapPopupCctDimmer" %>
<%@ Register Src="~/Panels/Computer/Dashboard/WidgetDimmer.ascx" TagPrefix="uc" TagName="WidgetDimmer" %>
<%@ Register Src="~/Panels/Computer/Dashboard/WidgetColorTemperature.ascx" TagPrefix="uc" TagName="WidgetColorTemperature" %>
<uc:WidgetDimmer ID="WidgetDimmer" runat="server" />
<div id="DivValue" runat="server"></div>
<uc:WidgetColorTemperature ID="WidgetColorTemperature" runat="server" />
<div id="DivTemperature" runat="server"></div>
<div id="DivColor" runat="server"></div>
