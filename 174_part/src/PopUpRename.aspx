<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpRename.aspx.cs" Inherits="Panels_Computer_Assistants_Common_PopUpRename" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<asp:Content ContentPlaceHolderID="title" runat="server"><asp:PlaceHolder ID="PlaceHolderTitle" runat="server" /></asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
        <table>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, POPUP_RENAME_OLD_NAME %>" /> 
                </b></td><td><asp:Literal ID="LiteralOldName" runat="server" /></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, POPUP_RENAME_NEW_NAME %>" /> 
                </b></td><td><asp:TextBox ID="TextBoxNewName" runat="server" Width="100%" /></td>
            </tr>
            <tr style="width: 250px;">
                <td colspan="2" style="padding-top: 0">
                    <div style="width: 230px;  margin-top: 0">
                        <asp:CustomValidator ID="cusCustom" runat="server" OnServerValidate="CustomValidation" />
                    </div>
                </td>
            </tr>
         </table>
        <div style="position:absolute;bottom:10px;right:120px">
            <uc:Button ID="ButtonRename" runat="server" Color="Green" Width="105" Height="40" Text="<%$ Resources:Resource, BUTTON_RENAME %>" Tooltip="<%$ Resources:Resource, BUTTON_RENAME_TOOLTIP %>" OnClick="ButtonRenameClicked" />
            <div style="display:none">
                <uc:Button ID="ButtonRenameConfirmed" runat="server" OnClick="ButtonRenameConfirmedClicked" />
            </div>
        </div>
        <div style="position:absolute;bottom:10px;right:10px">
            <uc:Button ID="ButtonClose" runat="server" Color="Red" Width="105" Height="40" OnClientClick="parent.hidePopUp();" CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_CLOSE %>" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
        </div>
</asp:Content>
