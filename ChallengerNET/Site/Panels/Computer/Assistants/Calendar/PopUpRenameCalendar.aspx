<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Calendar_PopUpRenameCalendar" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- Plainest markup for the code-behind 141_part/src/PopUpRenameCalendar.aspx.cs (no markup in the tree). --%>
<asp:Content ContentPlaceHolderID="content" runat="server">
    <asp:TextBox ID="TextBoxName" runat="server" />
    <asp:RequiredFieldValidator ID="reqName" runat="server" ControlToValidate="TextBoxName" />
    <asp:CustomValidator ID="cusCustom" runat="server" OnServerValidate="CustomValidation" Text="<%$ Resources:Resource, CONFIG_INFO_ENTRY_ALREADY_EXISTS %>" />
    <uc:Button ID="ButtonSave" runat="server" OnClick="ButtonSaveClicked" />
    <uc:Button ID="ButtonClose" runat="server" OnClientClick="parent.hidePopUp();" CausesValidation="false" />
</asp:Content>
