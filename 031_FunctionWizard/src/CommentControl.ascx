<%@ Control Language="C#" AutoEventWireup="true" CodeFile="CommentControl.ascx.cs" Inherits="UserControls_FunctionWizard_CommentControl" EnableViewState="false" %>
<%@ Register Src="~/UserControls/FunctionWizard/AddControl.ascx" TagPrefix="uc" TagName="AddControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/RemoveControl.ascx" TagPrefix="uc" TagName="RemoveControl" %>
<asp:Panel ID="addRemovePanel" runat="server" CssClass="add-remove">

    <asp:Panel ID="addRemove" runat="server" CssClass="buttons">
        <uc:AddControl runat="server" ID="Add" />
        <br/>
        <br/>
        <uc:RemoveControl runat="server" ID="Remove" />
    </asp:Panel>

    <asp:Panel runat="server" CssClass="content function" style="border: none" ID="OverPanel">
        <asp:TextBox ID="CommentTextbox" runat="server" TextMode="SingleLine" Width="99%" BorderWidth="2px" Rows="5" AutoPostBack="true" BackColor="Gray" ForeColor="PowderBlue" OnTextChanged="CommentTextbox_OnTextChanged"></asp:TextBox>
    </asp:Panel>

</asp:Panel>
