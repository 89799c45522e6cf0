<%@ Control Language="C#" AutoEventWireup="true" CodeFile="AndOrXorControl.ascx.cs" Inherits="UserControls_FunctionWizard_AndOrXorControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/AddControl.ascx" TagPrefix="uc" TagName="AddControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/RemoveControl.ascx" TagPrefix="uc" TagName="RemoveControl" %>
<asp:Panel ID="addRemovePanel" runat="server" CssClass="add-remove">

    <asp:Panel ID="addRemove" runat="server" CssClass="buttons">
        <uc:AddControl ID="Add" runat="server" />
        <br/>
        <br/>
        <uc:RemoveControl ID="Remove" runat="server" />
    </asp:Panel>

    <asp:Panel runat="server" CssClass="content function" style="border: none; position: relative" ID="OverPanel">
      
            <asp:TextBox ID="AndOrXor" runat="server" CssClass="centerChildren" Width="35%" BorderWidth="1px" ReadOnly="true" Rows="2" AutoPostBack="true" BackColor="DarkGray" BorderColor="#2A2A2A" ForeColor="LightSeaGreen" style="font-weight: inherit; font-family: Arial, Verdana, Helvetica, sans-serif; z-index: 100; background-color: rgba(100, 100, 100, 0.7); padding-top: 20px !important; padding: 10px; text-align: left; font-size: 20px" TextMode="MultiLine"></asp:TextBox>
      
       
    </asp:Panel>
</asp:Panel>
