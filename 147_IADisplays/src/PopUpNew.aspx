<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpNew.aspx.cs" Inherits="Panels_Computer_Assistants_IADisplays_PopUpNew" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server"><asp:Literal ID="LiteralTitle" runat="server"></asp:Literal></asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>"></asp:Label> 
                </b></td><td><asp:TextBox ID="TextBoxName" runat="server" Width="120px"></asp:TextBox> <asp:RequiredFieldValidator ID="reqName" runat="server" ControlToValidate="TextBoxName" SetFocusOnError="true" ErrorMessage="<%$ Resources:Resource, CONFIG_MSG_ERROR_INSERT_NAME %>"></asp:RequiredFieldValidator></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>"></asp:Label> 
                </b></td><td><asp:TextBox ID="TextBoxDescription" runat="server" Width="300px"></asp:TextBox></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, TYPE %>"></asp:Label> 
                </b></td><td><asp:ListBox ID="ListBoxTemplates" runat="server" Rows="1" SelectionMode="Single" Width="300px"></asp:ListBox></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_DUPLICATE_FROM %>"></asp:Label> 
                </b></td><td><asp:ListBox ID="ListBoxDuplicates" runat="server" Rows="1" SelectionMode="Single" Width="300px"></asp:ListBox></td>
            </tr>
            <tr>
                <td colspan="2" style="padding-top: 0; margin-top: 0">
                    <div style="width: 230px; padding-top: 0; margin-top: 0">
                    <asp:CustomValidator ID="cusCustom" runat="server" OnServerValidate="CustomValidation"></asp:CustomValidator>
                        </div>
                </td>
            </tr>
         </table>
        <div style="position:absolute;bottom:10px;right:120px">
            <uc:Button ID="ButtonSave" runat="server" Color="Green" Width="105" Text="<%$ Resources:Resource, BUTTON_SAVE %>" Tooltip="<%$ Resources:Resource, SAVE_AND_CLOSE %>" OnClick="ButtonSaveClicked" />
        </div>
        <div style="position:absolute;bottom:10px;right:10px">
            <uc:Button ID="ButtonClose" runat="server" Color="Red" Width="105" OnClientClick="parent.hidePopUp();" CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_CLOSE %>" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
        </div>
</asp:Content>
