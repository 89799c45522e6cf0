<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpNewSource.aspx.cs" Inherits="Panels_Computer_Media_Config_PopUpNewSource" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server">
    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SOURCE_CREATE_NEW %>" /> 
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>" /> 
                </b></td>
                <td>
                    <asp:TextBox ID="TextBoxName" runat="server" Width="200px" />
                </td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" /> 
                </b></td>
                <td>
                    <asp:TextBox ID="TextBoxDescription" runat="server" Width="320px" />
                </td>
            </tr>
            <tr>
                <td colspan="2">
                    <asp:CustomValidator ID="CustomVal" runat="server" OnServerValidate="CustomValidation" />
                </td>
            </tr>
         </table>
        <div runat="server" style="position:absolute;bottom:10px;right:120px">
            <uc:Button ID="ButtonSave" runat="server" Color="Green" Width="105" Text="<%$ Resources:Resource, BUTTON_SAVE %>" Tooltip="<%$ Resources:Resource, SAVE_AND_CLOSE %>" OnClick="ButtonSaveClicked" />
        </div>
        <div runat="server" style="position:absolute;bottom:10px;right:10px">
            <uc:Button ID="ButtonClose" runat="server" Color="Red" Width="105" OnClientClick="parent.hidePopUp();" CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_CLOSE %>" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
        </div>
</asp:Content>
