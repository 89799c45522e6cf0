<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConcatControl.ascx.cs" Inherits="UserControls_FunctionWizard_ConcatControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/AddControl.ascx" TagPrefix="uc" TagName="AddControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/RemoveControl.ascx" TagPrefix="uc" TagName="RemoveControl" %>
<asp:Panel ID="addRemovePanel" runat="server" CssClass="add-remove">

    <asp:Panel ID="addRemove" runat="server" CssClass="buttons">
        <uc:AddControl ID="Add" runat="server" />
        <br/>
        <br/>
        <uc:RemoveControl ID="Remove" runat="server" />
    </asp:Panel>

    <asp:Panel runat="server" CssClass="content function" style="border: none" ID="OverPanel">
        <div class="centerChildren" style="text-align: center">

            <asp:TextBox ID="concat" runat="server" Width="33%" CssClass="centerChildren" BorderWidth="2px" ReadOnly="true" Rows="2" AutoPostBack="true" BackColor="Black" ForeColor="DarkGray" style="font-weight: bold; font-family: Arial, Verdana, Helvetica, sans-serif; z-index: 100; background-color: rgba(10, 10, 10, 0.8); padding-top: 10px !important; padding: 10px; text-align: left; font-size: 30px" TextMode="SingleLine"></asp:TextBox>

        </div>
    </asp:Panel>
</asp:Panel>
