<%@ Control Language="C#" AutoEventWireup="true" CodeFile="CalendarEntryControl.ascx.cs" Inherits="Panels_Computer_Assistants_Calendar_CalendarEntryControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<div>
    <asp:HiddenField ID="HiddenFieldP1" runat="server" />
    <asp:HiddenField ID="HiddenFieldP2" runat="server" />
    <asp:HiddenField ID="HiddenFieldP3" runat="server" />
    <asp:HiddenField ID="HiddenFieldP4" runat="server" />
    <asp:HiddenField ID="HiddenFieldP5" runat="server" />

    <div style="float:left">
        <asp:TextBox ID="TextBoxDate" runat="server" Width="82px" />
    </div>
    <div style="padding-left:5px;float:left">
        <asp:ListBox ID="ListBoxHour" runat="server" Width="46px" Rows="1" SelectionMode="Single" />
        :
        <asp:ListBox ID="ListBoxMinute" runat="server" Width="46px" Rows="1" SelectionMode="Single" />
    </div>
    <div style="padding-left:5px;float:left;background-color:transparent">
        <asp:ListBox ID="ListBoxFunctions" runat="server" Rows="1" SelectionMode="Single" Width="180px" AutoPostBack="true" OnSelectedIndexChanged="ListBoxFunctionsIndexChanged" />
    </div>
    <div style="padding-left:5px;float:left">
        <uc:Button ID="ButtonParameter" runat="server" Width="40" Height="25" TextSize="10" Text="<%$ Resources:Resource, BUTTON_PARAMETER %>" Tooltip="<%$ Resources:Resource, BUTTON_PARAMETER_TOOLTIP %>" OnClick="ButtonParameterClicked" />
        <uc:Button ID="ButtonDelete" runat="server" Width="30" Height="25" Color="Red" TextSize="12" Text="<%$ Resources:Resource, BUTTON_DELETE_X %>" Tooltip="<%$ Resources:Resource, BUTTON_DELETE_X_TOOLTIP %>" OnClick="ButtonDeleteClicked" />
    </div>
    <br style="clear:left" />
</div>
