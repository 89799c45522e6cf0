<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="ImageChooser.ascx.cs" Inherits="UserControls_ImageChooser" %>


  <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/image-picker/image-picker.css?rev16382") %>"/>
<asp:HiddenField ID="SelectedImage" runat="server" />

    <div id="DivPictures" runat="server" style="overflow:auto;height:240px;margin:10px">
        <select class="image-picker" id="imagepicker">
            <asp:PlaceHolder ID="PlaceHolderIcons" runat="server" />
        </select>
    </div>
    <div id="DivUploadPicture">
        <table class="popupcontent" border="0" cellspacing="2" cellpadding="10" width="450px">
            <tr>
                <td><b><asp:Label ID="LabelHelpAddress" runat="server"><asp:Label runat="server" Text="<%$ Resources:Resource, POPUP_ICON_UPLOAD %>" /></asp:Label></b></td>
                <td>
                    <asp:FileUpload ID="FileUpload" runat="server" />
                    <asp:Button ID="ButtonUploadFile" runat="server" Width="105px" Height="25px" style="display:none" Text="<%$ Resources:Resource, UPLOAD %>" OnClick="ButtonUploadClicked" /><br />
                </td>
            </tr>
            <tr>
                <td colspan="2">
                    <asp:Label ID="LabelUpload" runat="server" style="color:Red" />
                    <asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server" ValidationExpression="^.*\.(jpg|JPG|png|PNG|gif|GIF|jpeg|JPEG)$" ControlToValidate="FileUpload" ErrorMessage="<%$ Resources:Resource, POPUP_ICON_MSG_ERROR_INVALID_FORMAT %>" />
                </td>
            </tr>
            </table>
    </div>
