<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Common_PopUpChooseIcon" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/ImageChooser.ascx" TagPrefix="uc" TagName="ImageChooser" %>
<%-- Plainest markup for the code-behind 022_ASP/src/PopUp_ChooseIcon.aspx.cs with, as 174's markup, 029's image
     chooser, whose list (#imagepicker) the OK button reads and whose upload goes where that list reads; the
     controls 022's page declares for its older list stay, hidden. --%>
<asp:Content ContentPlaceHolderID="title" runat="server">Icons</asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
    <uc:ImageChooser runat="server" />
    <div style="display:none">
    <div id="DivPictures" runat="server" style="overflow:auto;height:240px;margin:10px">
        <asp:PlaceHolder ID="PlaceHolderIcons" runat="server" />
    </div>
    <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="450px">
        <tr>
            <td><b><asp:Label ID="LabelHelpAddress" runat="server" Text="<%$ Resources:Resource, POPUP_ICON_UPLOAD %>" /></b></td>
            <td>
                <asp:FileUpload ID="FileUpload" runat="server" />
                <asp:Button ID="ButtonUploadFile" runat="server" Text="<%$ Resources:Resource, UPLOAD %>" OnClick="ButtonUploadClicked" />
            </td>
        </tr>
        <tr>
            <td colspan="2">
                <asp:Label ID="LabelUpload" runat="server" />
                <asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server" ValidationExpression="^.*\.(jpg|JPG|png|PNG|gif|GIF|jpeg|JPEG)$" ControlToValidate="FileUpload" ErrorMessage="<%$ Resources:Resource, POPUP_ICON_MSG_ERROR_INVALID_FORMAT %>" />
            </td>
        </tr>
    </table>
    </div>
    <div id="Div1" runat="server" style="position:absolute;bottom:10px;right:55px">
        <uc:Button ID="ButtonOk" runat="server" Color="Green" Symbol="tmi-ok" Width="40" Height="40" OnClientClick="return parent.saveAndHideIconChooser($('#imagepicker').find(':selected').text());" Tooltip="<%$ Resources:Resource, SAVE_AND_CLOSE %>" />
    </div>
    <div id="Div2" runat="server" style="position:absolute;bottom:10px;right:10px">
        <uc:Button ID="ButtonClose" runat="server" Color="Red" Symbol="tmi-cancel" Width="40" Height="40" OnClientClick="parent.hidePopUp();" CausesValidation="false" Tooltip="<%$ Resources:Resource, CLOSE %>" />
    </div>
</asp:Content>
