<%@ Page Language="C#" AutoEventWireup="true" MasterPageFile="~/MasterPages/PopUpMain.master" CodeFile="PopUpDuplicate.aspx.cs" Inherits="Panels_Computer_Assistants_Common_PopUpDuplicate" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server"><asp:PlaceHolder ID="PlaceHolderTitle" runat="server" /></asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>" /> 
                </b></td><td><asp:Literal ID="LiteralOldName" runat="server" /></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, COPY %>" /> 
                </b></td><td><asp:TextBox ID="TextBoxNewName" runat="server" Width="100%" /></td>
            </tr>
            <tr>
                <td colspan="2"><asp:CustomValidator ID="cusCustom" runat="server" OnServerValidate="CustomValidation" /></td>
            </tr>
         </table>
        <div runat="server" style="position:absolute;bottom:10px;right:120px">
            <uc:Button ID="ButtonDuplicate" runat="server" Color="Green" Width="105" Height="40" Text="<%$ Resources:Resource, BUTTON_DUPLICATE %>" Tooltip="<%$ Resources:Resource, BUTTON_DUPLICATE_TOOLTIP %>" OnClick="ButtonDuplicateClicked" />
        </div>
        <div runat="server" style="position:absolute;bottom:10px;right:10px">
            <uc:Button ID="ButtonClose" runat="server" Color="Red" Width="105" Height="40" OnClientClick="parent.hidePopUp();" CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_CLOSE %>" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
        </div>
</asp:Content>
