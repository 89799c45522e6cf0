<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Alarm_AlarmSectionControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Panel ID="ButtonPanel" runat="server">
    <asp:HiddenField ID="Selected" runat="server" />
    <uc:Button ID="ButtonSection" runat="server" OnClick="ButtonSection_OnClick" />
</asp:Panel>
