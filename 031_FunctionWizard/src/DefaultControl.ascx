<%@ Control Language="C#" AutoEventWireup="true" CodeFile="DefaultControl.ascx.cs" Inherits="UserControls_FunctionWizard_DefaultControl" EnableViewState="false" %>
<%@ Register Src="~/UserControls/FunctionWizard/AddControl.ascx" TagPrefix="uc" TagName="AddControl" %>
<%@ Register Src="~/UserControls/FunctionWizard/RemoveControl.ascx" TagPrefix="uc" TagName="RemoveControl" %>
<asp:Panel ID="addRemovePanel" runat="server" CssClass="add-remove" Height="120px">

    <asp:Panel ID="addRemove" runat="server" CssClass="buttons">
        <uc:AddControl runat="server" ID="Add" />
        <br/>
        <br/>
        <uc:RemoveControl runat="server" ID="Remove" />
    </asp:Panel>

    <asp:Panel runat="server" CssClass="content function" ID="OverPanel" BorderWidth="0px">
        <asp:Panel runat="server" style="z-index: 0; position: relative;  max-width: 900px; height: 100px">

          <asp:Label ID="TextBoxPrg" runat="server" Width="100%" style="z-index: -1;  padding: 10px; text-align: left; font-size: 14px; position: inherit" ForeColor="Gray" />
            
              <asp:TextBox ID="Hint" runat="server" ReadOnly="True" CssClass="centerChildren" Height="50px" Width="96.5%" style="position: absolute; float: left; top: 0;  font-weight: bold; font-family:Arial, Verdana, Helvetica, sans-serif; z-index: 100; background-color: rgba(100, 100, 100, 0.7);  padding-top: 20px !important; padding: 10px; text-align: left; font-size: 18px" TextMode="MultiLine" ForeColor="White" Rows="5" BorderColor="#2A2A2A" BorderWidth="2px" Text="<%$ Resources:Resource, ASSISTANT_MSG_SECTION_CREATED_IN_PROFESSIONAL_MODE %>" />

        </asp:Panel>
    </asp:Panel>

</asp:Panel>
