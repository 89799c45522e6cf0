<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_FunctionWizard_IffControl" EnableViewState="false" %>
<%@ Register Src="~/UserControls/FunctionWizard/AddControl.ascx" TagPrefix="uc" TagName="AddControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/RemoveControl.ascx" TagPrefix="uc" TagName="RemoveControl" %>
<asp:Panel ID="OverPanel" runat="server">
    <asp:Panel ID="AddRemove" runat="server">
        <uc:AddControl ID="Add" runat="server" />
        <uc:RemoveControl ID="Remove" runat="server" />
    </asp:Panel>
    <asp:Panel ID="leftImage" runat="server"></asp:Panel>
    <asp:Panel ID="MainPanel" runat="server">
        <asp:Panel ID="Expression" runat="server"></asp:Panel>
        <asp:Panel ID="TrueGreen" runat="server"></asp:Panel>
        <asp:Panel ID="TrueRed" runat="server"></asp:Panel>
        <asp:Panel ID="TruePanel" runat="server"></asp:Panel>
        <asp:Panel ID="FalsePanel" runat="server"></asp:Panel>
        <asp:Panel ID="PlaceHolder" runat="server"></asp:Panel>
    </asp:Panel>
</asp:Panel>
