<%@ Control Language="C#" AutoEventWireup="true" Inherits="Mobile_UserControls_MobileMapPopupColorDimmer" %>
<%@ Register Src="~/Panels/Computer/Dashboard/WidgetDimmer.ascx" TagPrefix="uc" TagName="WidgetDimmer" %>
<uc:WidgetDimmer ID="WidgetDimmer" runat="server" />
<div id="DivValue" runat="server"></div>
<div id="DivColor" runat="server"></div>
