<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_TimeSwitch_TimeControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- Plainest markup (written for the build) of one switching time (017's
     Computer_Assistants_TimeSwitch_TimeControl.ascx.generated.cs): the controls it declares; the hour and
     minute items are added by its Page_Init. --%>

<div class="timeswitch-entry">
    <asp:HiddenField ID="HiddenTimeOn" runat="server" />
    <asp:HiddenField ID="HiddenTimeOff" runat="server" />
    <asp:HiddenField ID="HiddenTimeMode" runat="server" />
    <asp:HiddenField ID="HiddenFieldP3" runat="server" />
    <asp:HiddenField ID="HiddenFieldP4" runat="server" />
    <asp:HiddenField ID="HiddenFieldP5" runat="server" />
    <asp:DropDownList ID="ListBoxHourFrom" runat="server" CssClass="textbox" OnSelectedIndexChanged="TimeChanged" />
    <asp:Label ID="DotTimeOn" runat="server" Text=":" />
    <asp:DropDownList ID="ListBoxMinuteFrom" runat="server" CssClass="textbox" OnSelectedIndexChanged="TimeChanged" />
    <asp:DropDownList ID="SelectTimeMode" runat="server" CssClass="textbox" AutoPostBack="true" OnSelectedIndexChanged="SelectTimeMode_OnSelectedIndexChanged">
        <asp:ListItem Value="both" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIME_MODE_ON_OFF %>" />
        <asp:ListItem Value="on" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIME_MODE_ON %>" />
        <asp:ListItem Value="off" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIME_MODE_OFF %>" />
    </asp:DropDownList>
    <asp:DropDownList ID="ListBoxHourTo" runat="server" CssClass="textbox" OnSelectedIndexChanged="TimeChanged" />
    <asp:Label ID="DotTimeOff" runat="server" Text=":" />
    <asp:DropDownList ID="ListBoxMinuteTo" runat="server" CssClass="textbox" OnSelectedIndexChanged="TimeChanged" />
    <uc:Button ID="ButtonDelete" runat="server" Width="40" Height="40" Symbol="tmi-cancel" SymbolColor="red" OnClick="ButtonDeleteClicked" />
</div>
