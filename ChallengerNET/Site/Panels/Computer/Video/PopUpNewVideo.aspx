<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" Inherits="Panels_Computer_Video_PopUpNewVideo" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<%-- Plainest markup for 099's PopUpNewVideo.aspx.cs (no markup in the tree). --%>
<asp:Content ContentPlaceHolderID="title" runat="server">
    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_TITLE %>" />
</asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
    <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
        <tr>
            <td><b><asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>" /></b></td>
            <td><asp:TextBox ID="TextBoxName" runat="server" Width="120px" /> <asp:RequiredFieldValidator ID="reqName" runat="server" ControlToValidate="TextBoxName" SetFocusOnError="true" ErrorMessage="<%$ Resources:Resource, CONFIG_MSG_ERROR_INSERT_NAME %>" /></td>
        </tr>
        <tr>
            <td><b><asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" /></b></td>
            <td><asp:TextBox ID="TextBoxDescription" runat="server" Width="300px" /></td>
        </tr>
        <tr>
            <td><b><asp:Label runat="server" Text="<%$ Resources:Resource, COPY_FROM %>" /></b></td>
            <td><asp:ListBox ID="ListBoxCopyOf" runat="server" Rows="1" SelectionMode="Single" Width="300px" /></td>
        </tr>
        <tr>
            <td colspan="2"><asp:CustomValidator ID="cusCustom" runat="server" OnServerValidate="CustomValidation" ErrorMessage="<%$ Resources:Resource, CONFIG_MSG_ERROR_INSERT_NAME %>" /></td>
        </tr>
    </table>
    <div style="position:absolute;bottom:10px;right:120px">
        <uc:Button ID="ButtonSave" runat="server" Color="Green" Width="105" Text="<%$ Resources:Resource, BUTTON_SAVE %>" OnClick="ButtonSaveClicked" />
    </div>
    <div style="position:absolute;bottom:10px;right:10px">
        <uc:Button ID="ButtonClose" runat="server" Color="Red" Width="105" OnClientClick="parent.hideMainPopUp();" CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_CLOSE %>" />
    </div>
</asp:Content>
