<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Alarm_AlarmSectionEntry" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/AnimatedListElements.ascx" TagPrefix="uc" TagName="AnimatedListElements" %>
<%@ Register Src="~/Panels/Computer/Assistants/Alarm/PopUpEditAlarmSection.ascx" TagPrefix="uc" TagName="PopUpEditAlarmSection" %>
<asp:HiddenField ID="HiddenFieldClientSelected" runat="server" />
<asp:Panel ID="leftPanel" runat="server">
    <asp:Label ID="LabelName" runat="server" />
    <asp:Label ID="LabelDesc" runat="server" />
</asp:Panel>
<asp:Panel ID="DirektPanel" runat="server"><asp:Button ID="DirektButton" runat="server" /></asp:Panel>
<asp:Panel ID="AlarmPanel" runat="server"><asp:Button ID="AlarmButton" runat="server" /></asp:Panel>
<asp:Panel ID="PreAlarmPanel" runat="server"><asp:Button ID="PreAlarmButton" runat="server" /></asp:Panel>
<asp:Panel ID="TechnicalAlarmPanel" runat="server"><asp:Button ID="TechnicalAlarm" runat="server" /></asp:Panel>
<uc:AnimatedListElements ID="redundencySlection" runat="server" />
<uc:AnimatedListElements ID="SectionSlection" runat="server" />
<uc:AnimatedListElements ID="SectionPositionSlection" runat="server" />
<uc:Button ID="ButtonConfigSection" runat="server" Symbol="tmi-settings" OnClick="ButtonConfigSection_OnClick" />
<uc:PopUpEditAlarmSection ID="popUpEditAlarmSection" runat="server" />
