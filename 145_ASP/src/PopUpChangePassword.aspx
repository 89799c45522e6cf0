<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpChangePassword.aspx.cs" Inherits="Panels_Computer_Assistants_Security_PopUpChangePassword" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ContentPlaceHolderID="title" runat="server"><asp:Label ID="LabelTitle" runat="server"></asp:Label></asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, POPUP_PASSWORD_OLD_PASSWORD %>"></asp:Label> 
                </b></td><td><asp:TextBox ID="TextBoxOldPassword" runat="server" TextMode="Password" Width="200px"></asp:TextBox></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, POPUP_PASSWORD_NEW_PASSWORD %>"></asp:Label> 
                </b></td><td><asp:TextBox ID="TextBoxNewPassword" runat="server" TextMode="Password" Width="200px"></asp:TextBox></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, POPUP_PASSWORD_NEW_PASSWORD_REPEAT %>"></asp:Label> 
                </b></td><td><asp:TextBox ID="TextBoxNewPasswordRepeated" runat="server" TextMode="Password" Width="200px"></asp:TextBox></td>
            </tr>
            <tr>
                <td colspan="2"><asp:CustomValidator ID="cusCustom" runat="server" OnServerValidate="CustomValidation"></asp:CustomValidator></td>
            </tr>
         </table>
        <div runat="server" style="position:absolute;bottom:5px;right:55px">
            <uc:Button ID="ButtonOk" runat="server" Color="Green" Symbol="tmi-ok" Width="40" Height="40" Tooltip="<%$ Resources:Resource, BUTTON_OK %>" OnClick="ButtonOkClicked" />
        </div>
        <div runat="server" style="position:absolute;bottom:5px;right:10px">
            <uc:Button ID="ButtonClose" runat="server" Color="Red" Symbol="tmi-cancel" SymbolSize="14" Width="40" Height="40" OnClientClick="parent.hidePopUp();" CausesValidation="false" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
        </div>
</asp:Content>
