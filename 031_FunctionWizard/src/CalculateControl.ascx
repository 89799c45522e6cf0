<%@ Control Language="C#" AutoEventWireup="true" CodeFile="CalculateControl.ascx.cs" Inherits="UserControls_FunctionWizard_CalculateControl" %>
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

            <asp:DropDownList ID="CalculateDropDown" runat="server" CssClass="ifExpression centerChildren returnDropDown" style="font-size: 35px;  display: block;
    float: none;
    margin-top: 9px;
    border:1px solid;
    color: #6d6e71; background-color: black;
    padding-left: 83px;" AutoPostBack="true" OnSelectedIndexChanged="CalculateDropDown_OnSelectedIndexChanged">
                <asp:ListItem Text="+" Value="+" />
                <asp:ListItem Text="-" Value="-" />
                <asp:ListItem Text="/" Value="/" />
                <asp:ListItem Text="*" Value="*" />
                <asp:ListItem Text="%" Value="%" />
            </asp:DropDownList>

        </div>
    </asp:Panel>
</asp:Panel>
