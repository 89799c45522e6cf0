<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ReturnLiteralControl.ascx.cs" Inherits="UserControls_FunctionWizard_ReturnLiteralControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/AddControl.ascx" TagPrefix="uc" TagName="AddControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/RemoveControl.ascx" TagPrefix="uc" TagName="RemoveControl" %>
<asp:Panel ID="addRemovePanel" runat="server" CssClass="add-remove">

    <asp:Panel ID="addRemove" runat="server" CssClass="buttons">
        <uc:AddControl runat="server" ID="Add" />
        <br/>
        <br/>
        <uc:RemoveControl runat="server" ID="Remove" />
    </asp:Panel>

    <asp:Panel runat="server" CssClass="content function" style="z-index: 0; position: relative" ID="OverPanel">
        <asp:TextBox ID="TextBoxPrg" runat="server" CssClass="centerChildren returnLiteral" style="" Width="97.5%" TextMode="MultiLine" BorderWidth="0px" ForeColor="White" Rows="2" AutoPostBack="true" OnTextChanged="TextBoxPrgOnTextChanged"></asp:TextBox>
    </asp:Panel>

</asp:Panel>
