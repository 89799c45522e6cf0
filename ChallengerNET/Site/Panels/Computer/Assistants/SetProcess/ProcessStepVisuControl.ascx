<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetProcess_ProcessStepVisuControl" %>
<asp:Panel ID="StepPanel" runat="server" CssClass="processStep">
    <asp:Label ID="StepLabel" runat="server" />
</asp:Panel>
