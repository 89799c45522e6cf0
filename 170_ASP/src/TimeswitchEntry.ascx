<%@ Control Language="C#" AutoEventWireup="true" Inherits="mobile_Assistants_Timeswitch_TimeswitchEntry" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/mobile/UserControls/TimeswitchStatus.ascx" TagPrefix="uc" TagName="TimeswitchStatus" %>
<%-- Plainest markup (written for the build) of the mobile time-switch list entry (TimeswitchEntry.ascx.cs): the
     controls its code-behind uses, laid out as the mobile sun-switch entry (090) declares them.
     The title button keeps no view state: its Page_Load adds to its style on every load, and Mono
     refuses a style restored from view state that then names a property twice. --%>

<div class="col-xs-12 timeswitchEntry">
    <uc:BootstrapButton ID="TimeswitchEntry" runat="server" EnableViewState="false" />
    <uc:Button ID="ButtonGotoConfig" runat="server" Symbol="tmi-settings" SymbolColor="blue" Width="40" Height="40" OnClick="ButtonGotoConfig_OnClick" />
    <uc:TimeswitchStatus ID="TimeStatus" runat="server" />
    <div class="days">
        <asp:Panel ID="Monday" runat="server" CssClass="day"><span id="SpanMonday" runat="server"><%= Resources.Resource.DAY_SHORT_MONDAY %></span></asp:Panel>
        <asp:Panel ID="PanelTue" runat="server" CssClass="day"><span id="SpanTuesday" runat="server"><%= Resources.Resource.DAY_SHORT_TUESDAY %></span></asp:Panel>
        <asp:Panel ID="PanelWed" runat="server" CssClass="day"><span id="SpanWednesday" runat="server"><%= Resources.Resource.DAY_SHORT_WEDNESDAY %></span></asp:Panel>
        <asp:Panel ID="PanelThu" runat="server" CssClass="day"><span id="SpanThursday" runat="server"><%= Resources.Resource.DAY_SHORT_THURSDAY %></span></asp:Panel>
        <asp:Panel ID="PanelFri" runat="server" CssClass="day"><span id="SpanFriday" runat="server"><%= Resources.Resource.DAY_SHORT_FRIDAY %></span></asp:Panel>
        <asp:Panel ID="PanelSat" runat="server" CssClass="day"><span id="SpanSaturday" runat="server"><%= Resources.Resource.DAY_SHORT_SATURDAY %></span></asp:Panel>
        <asp:Panel ID="PanelSun" runat="server" CssClass="day"><span id="SpanSunday" runat="server"><%= Resources.Resource.DAY_SHORT_SUNDAY %></span></asp:Panel>
    </div>
    <asp:PlaceHolder ID="TimePalceHolder" runat="server" />
</div>
