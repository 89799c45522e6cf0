<%@ Page Language="C#" AutoEventWireup="true" CodeFile="EditInfoPanel.aspx.cs" Inherits="Panels_Computer_InfoPanel_EditInfoPanel" ValidateRequest="false" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>
        selmeTia -
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_TITLE %>" />
    </title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link id="boot" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.css" />
    <link id="altavioboot" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-bootstrap.css" />
    <link id="altaviobootAdd" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.addon.css" />
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>"></script>
</head>
<body>
<form id="form" runat="server">
<asp:ScriptManager ID="MainScriptManager" runat="server" />
<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
<ContentTemplate>
<asp:HiddenField ID="ReloadPage" runat="server" Value="0" />

    
     
                <div class="w-100 inline-center">
                    <asp:Label ID="title" runat="server" class="font-20" Text="<%$ Resources:Resource, CONFIGURATION %>" />
                    <div class="w-100" style='background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px'></div>
                </div>

                <div class="clearLargeSpace"></div>

<div id="content" runat="server" class="inline-center">
<div>
<table class="tableproperties" cellspacing="2" cellpadding="10">
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, FOLDER %>" />
            <asp:Label runat="server" Text="" />
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxName" runat="server" Width="300px" ReadOnly="true" style="background-color: #dddddd;" />
    </td>
</tr>
<tr id="tr_id" runat="server" style="display: none">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, ID %>" />
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxID" runat="server" Width="100px" ReadOnly="true" style="background-color: #dddddd;" />
        <uc:Button ID="ButtonIDWritable" runat="server" Width="3" Height="3" OnClick="IDWritableClicked" />
    </td>
</tr>
<tr id="tr_version" runat="server" style="display: none">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, VERSION %>" />
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxVersion" runat="server" Width="100px" ReadOnly="true" style="background-color: #dddddd;" />
        <uc:Button ID="ButtonVersionWritable" runat="server" Width="3" Height="3" OnClick="VersionWritableClicked" />
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" />
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxDescription" runat="server" Width="500px" />
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, INDEX %>" />
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxIndex" runat="server" Width="100px" />
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, URL %>" />
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxSiteUrl" runat="server" Width="500px" />
        <div id="DivSiteUrlError" runat="server" style="color: red; margin-top: 10px"></div>
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, BUTTON_PARAMETER %>" />
        </b>
        <div style="font-size: x-small">
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PARAMETER_DESC %>" />
        </div>
    </td>
    <td>
        <table class="tablepropertiesempty">
            <tr>
                <td></td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" />
                </td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PARAMETER_VALUE %>" />
                </td>
            </tr>
            <tr>
                <td>#P1#</td><td>
                    <asp:TextBox ID="TextBoxP1Desc" runat="server" Width="200px" />
                </td><td>
                    <asp:TextBox ID="TextBoxP1" runat="server" Width="200px" />
                </td>
            </tr>
            <tr>
                <td>#P2#</td><td>
                    <asp:TextBox ID="TextBoxP2Desc" runat="server" Width="200px" />
                </td><td>
                    <asp:TextBox ID="TextBoxP2" runat="server" Width="200px" />
                </td>
            </tr>
            <tr>
                <td>#P3#</td><td>
                    <asp:TextBox ID="TextBoxP3Desc" runat="server" Width="200px" />
                </td><td>
                    <asp:TextBox ID="TextBoxP3" runat="server" Width="200px" />
                </td>
            </tr>
            <tr>
                <td>#P4#</td><td>
                    <asp:TextBox ID="TextBoxP4Desc" runat="server" Width="200px" />
                </td><td>
                    <asp:TextBox ID="TextBoxP4" runat="server" Width="200px" />
                </td>
            </tr>
            <tr>
                <td>#P5#</td><td>
                    <asp:TextBox ID="TextBoxP5Desc" runat="server" Width="200px" />
                </td><td>
                    <asp:TextBox ID="TextBoxP5" runat="server" Width="200px" />
                </td>
            </tr>
        </table>
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, IMAGE %>" />
        </b>
        <div style="font-size: x-small">
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_IMAGE_DESC %>" />
        </div>
    </td>
    <td>
        <div id="DivPictureInfo" runat="server"></div><br/>
        <img id="ImgPicture" runat="server" width="160" height="40" style="display: none" />
        <br/><br/>
        <asp:FileUpload ID="PictureUpload" runat="server" onchange="document.getElementById('ButtonUploadPicture').click();" />
        <asp:Button ID="ButtonUploadPicture" runat="server" Width="105px" Height="25px" style="display: none" Text="<%$ Resources:Resource, BUTTON_UPLOAD %>" OnClick="ButtonUploadPictureClicked" />
        <asp:Button ID="ButtonDeletePicture" runat="server" ForeColor="Red" Width="105px" Height="25px" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDeletePictureClicked" /><br/>
        <br/>
        <asp:Label ID="LabelUploadPicture" runat="server" style="color: Red" />
        <asp:RegularExpressionValidator ID="RegularExpressionValidatorPicture" runat="server" ValidationExpression="^.*\.(jpg|JPG|png|PNG)$" ControlToValidate="PictureUpload" ErrorMessage="<%$ Resources:Resource, CONFIG_MSG_ERROR_FORMAT_ERROR_IMAGE %>" />
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_FIXED_WIDTH %>" />
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxWidth" runat="server" Width="50px" /> px<br/>
        <asp:Label runat="server" style="font-size: x-small" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_FIXED_WIDTH_DESC %>" />
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_AUTOMATIC_RELOAD %>" />
        </b>
    </td>
    <td>
        <asp:Label runat="server" Text="<%$ Resources:Resource, ALL %>" />
        <asp:TextBox ID="TextBoxRefreshInSec" runat="server" Width="50px" />
        <asp:Label runat="server" Text=" " />
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_UNIT_SECONDS %>" /><br/>
        <asp:Label runat="server" style="font-size: x-small" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_AUTOMATIC_RELOAD_DESC %>" />
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_SCROLLBARS %>" />
        </b>
    </td>
    <td>
        <asp:CheckBox ID="CheckBoxScrollbars" runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_SCROLLBARS_CHOICE %>" />
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, SCRIPT %>" />
        </b>
        <font size="-2">
            <br/>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_SCRIPT_DESC %>" />
        </font>
    </td>
    <td>
        <asp:TextBox ID="TextBoxSiteScript" runat="server" TextMode="MultiLine" Width="500px" Rows="6" />
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, PLACEHOLDER %>" />
        </b><br/>
        <asp:Label runat="server" style="font-size: x-small" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_DESC %>" />
    </td>
    <td>
        <table class="tablepropertiesempty" style="font-size: smaller">
            <tr>
                <td style="font-weight: bold">#P1# - #P5#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_PARAMETERS %>" />
                </td>
            </tr>
            <tr>
                <td style="font-weight: bold">#PATH#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_PATH %>" />
                </td>
            </tr>
            <tr>
                <td style="font-weight: bold">#DAT#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_DATE_YYYY_MM_DD %>" />
                </td>
            </tr>
            <tr>
                <td style="font-weight: bold">#DAT_Y#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_DATE_Y %>" />
                </td>
            </tr>
            <tr>
                <td style="font-weight: bold">#DAT_YYYY#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_DATE_YYYY %>" />
                </td>
            </tr>
            <tr>
                <td style="font-weight: bold">#DAT_M#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_DATE_M %>" />
                </td>
            </tr>
            <tr>
                <td style="font-weight: bold">#DAT_MM#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_DATE_MM %>" />
                </td>
            </tr>
            <tr>
                <td style="font-weight: bold">#DAT_D#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_DATE_D %>" />
                </td>
            </tr>
            <tr>
                <td style="font-weight: bold">#DAT_DD#</td><td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_INFO_PANEL_PLACEHOLDER_DATE_DD %>" />
                </td>
            </tr>
        </table>
    </td>
</tr>
<tr>
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ZIP_FILE %>" />
        </b>
    </td>
    <td>
        <uc:Button ID="ButtonCreateZip" runat="server" Width="150" Height="30" Text="<%$ Resources:Resource, CONFIG_BUTTON_CREATE_ZIP_FILE %>" OnClick="ButtonCreateZipClicked" />
    </td>
</tr>
<tr>
    <td></td>
    <td>
        <div style="clear: both; float: left">
            <uc:Button ID="ButtonDelete" runat="server" Width="105" Height="30" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDeleteClicked" />
        </div>
        <div style="float: right">
            <uc:Button ID="ButtonBack" runat="server" Text="Zurück" Width="105" Height="30" OnClick="ButtonBackClicked" />
            <uc:Button ID="ButtonSave" runat="server" Text="Speichern" Color="Green" Width="105" Height="30" OnClientClick="saveAreaCoordinates(); return true;" OnClick="ButtonSaveClicked" />
        </div>
    </td>
</tr>
</table>
</div>
    </div>
</ContentTemplate>
<Triggers>
    <asp:PostBackTrigger ControlID="ButtonCreateZip" />
    <asp:PostBackTrigger ControlID="ButtonUploadPicture" />
</Triggers>
</asp:UpdatePanel>
</form>
</body>
</html>
