<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpNewMap.aspx.cs" Inherits="Panels_Computer_Map_PopUpNewMap" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc1" TagName="Button" %>

<asp:Content ContentPlaceHolderID="title" runat="server">
    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_CREATE_NEW %>" /> 
</asp:Content>

<asp:Content ContentPlaceHolderID="content" runat="server">
    <asp:UpdatePanel runat="server">
        <ContentTemplate>
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="100%">
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, MAP %>" /> 
                </b></td><td><asp:TextBox ID="TextBoxMapName" runat="server" Width="120px" /> <asp:RequiredFieldValidator ID="reqName" runat="server" ControlToValidate="TextBoxMapName" SetFocusOnError="true" ErrorMessage="<%$ Resources:Resource, CONFIG_MSG_ERROR_INSERT_NAME %>" /></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" /> 
                </b></td><td><asp:TextBox ID="TextBoxDescription" runat="server" Width="300px" /></td>
            </tr>
            <tr>
                <td colspan="2">
                    <div style="width: 230px">
                        <asp:CustomValidator ID="cusCustom" runat="server" ErrorMessage="<%$ Resources:Resource, POPUP_MSG_MAP_ALREADY_EXSISTS %>" OnServerValidate="CustomValidation" />
                    </div>
                </td>
            </tr>
         </table>
        <div runat="server" style="position:absolute;bottom:10px;right:120px">
            <uc1:Button ID="ButtonSave" runat="server" Color="Green" Width="105" Text="<%$ Resources:Resource, BUTTON_SAVE %>" Tooltip="<%$ Resources:Resource, SAVE_AND_CLOSE %>" OnClick="ButtonSaveClicked" />
        </div>
        <div runat="server" style="position:absolute;bottom:10px;right:10px">
            <uc1:Button ID="ButtonClose" runat="server" Color="Red" Width="105" OnClientClick="parent.hideMainPopUp();" CausesValidation="false" Text="<%$ Resources:Resource, CLOSE %>" Tooltip="<%$ Resources:Resource, CLOSE %>" />
        </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
