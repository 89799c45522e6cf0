<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" Inherits="Panels_Computer_InfoPanel_PopUpNewInfoPanel" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- Plainest markup for the code-behind 163_ASP/src/PopUpNewInfoPanel.aspx.cs (no markup in the tree). --%>
<asp:Content ContentPlaceHolderID="title" runat="server"><asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_TITLE %>" /></asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
    <asp:TextBox ID="TextBoxName" runat="server" />
    <asp:RequiredFieldValidator ID="reqName" runat="server" ControlToValidate="TextBoxName" />
    <asp:TextBox ID="TextBoxDescription" runat="server" />
    <asp:CustomValidator ID="cusCustom" runat="server" OnServerValidate="CustomValidation" Text="<%$ Resources:Resource, CONFIG_INFO_ENTRY_ALREADY_EXISTS %>" />
    <uc:Button ID="ButtonSave" runat="server" OnClick="ButtonSaveClicked" />
    <uc:Button ID="ButtonClose" runat="server" OnClientClick="parent.hideMainPopUp();" CausesValidation="false" />
</asp:Content>
