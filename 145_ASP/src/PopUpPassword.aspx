<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpPassword.aspx.cs" Inherits="Panels_Computer_Assistants_Security_PopUpPassword" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/SimpleKeypad.ascx" TagName="SimpleKeypad" TagPrefix="uc" %>
<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server"><asp:Label ID="LabelTitle" runat="server" /></asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
            <tr id="tr_textbox" runat="server">
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, PASSWORD %>" /> 
                </b></td>
                <td><asp:TextBox ID="TextBoxPassword" runat="server" TextMode="Password" Width="200px" /></td>
            </tr>
            <tr id="tr_keypad" runat="server">
                <td>
                    <uc:SimpleKeypad ID="KeyPadPassword" runat="server" />
                </td>
            </tr>
            <tr>
                <td colspan="2"><asp:CustomValidator ID="cusCustom" runat="server" ErrorMessage="<%$ Resources:Resource, MSG_ERR_WRONG_PASSWORD %>" OnServerValidate="CustomValidation" /></td>
            </tr>
         </table>
        <div runat="server" style="position:absolute;bottom:10px;right:55px">
            <uc:Button ID="ButtonClose" runat="server" Color="Red" Symbol="tmi-cancel" SymbolSize="14" Width="40" Height="40" OnClientClick="parent.hidePopUp();" CausesValidation="false" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
        </div>
        <div runat="server" style="position:absolute;bottom:10px;right:10px">
            <uc:Button ID="ButtonOk" runat="server" Color="Green" Symbol="tmi-ok" Width="40" Height="40" Tooltip="<%$ Resources:Resource, BUTTON_OK %>" OnClick="ButtonOkClicked" />
        </div>
</asp:Content>
