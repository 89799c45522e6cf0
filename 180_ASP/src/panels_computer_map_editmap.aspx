<%@ Page Language="C#" AutoEventWireup="true" CodeFile="panels_computer_map_editmap.aspx.cs" Inherits="Panels_Computer_Map_EditMap" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_TITLE %>" /> 
    </title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link id="DynDiv" runat="server" rel="stylesheet" type="text/css" href="~/css/dyndiv/byrei-dyndiv_0.5.css" />
    <link id="boot" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.css" />
    <link id="altavioboot" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-bootstrap.css" />
    <link id="altaviobootAdd" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.addon.css" />
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js") %>"></script>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>"></script>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/dyndiv/byrei-dyndiv_1.0rc1.js") %>"></script>
    <script type="text/javascript">
        function saveAreaCoordinates() {
            var area = document.getElementById('<%= DivArea.ClientID %>');
            document.getElementById('<%= Area.ClientID %>').value = [area.offsetLeft, area.offsetTop, area.clientWidth, area.clientHeight].join();
        }
        function toggleVisibilityOfArea() {
            document.getElementById('<%= DivArea.ClientID %>').style.display = document.getElementById('<%= CheckBoxIgnoreArea.ClientID %>').checked ? 'none' : '';
        }
    </script>
</head>
<body>
    <form id="form" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server" />
    <asp:UpdatePanel ID="UpdatePanelMain" runat="server">
        <ContentTemplate>
                <div class="w-100 inline-center">
                    <asp:Label ID="Label1" runat="server" class="font-20" Text="<%$ Resources:Resource, CONFIG_PANEL_BUILDING_SECTION_SETTINGS %>" />
                    <div class="w-100" style='background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px'></div>
                </div>

                <div class="clearLargeSpace"></div>

    <asp:HiddenField ID="Area" runat="server" />
    
    <div id="content" runat="server" class="inline-center">
    <div>
        
        <table class="tableproperties" style="background-color: transparent" cellspacing="2" cellpadding="10">
            <tr>
                <td><b>
                       <asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>" /> 
                </b></td>
                <td><asp:TextBox ID="TextBoxEntryName" runat="server" ReadOnly="true" Width="400px" /></td>
            </tr>
            <tr>
                <td><b>
                       <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" /> 
                </b></td><td><asp:TextBox ID="TextBoxDescription" runat="server" Width="400px" /></td>
            </tr>
            <tr>
                <td>
                    <b>
                       <asp:Label runat="server" Text="<%$ Resources:Resource, TITLE %>" />   
                    </b>
                    <div style="font-size:x-small">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_BUILDING_SECTION_TITLE_DESC %>" /> 
                    </div>
                </td>
                    <td><asp:TextBox ID="TextBoxLongDescription" runat="server" Width="400px" /></td>
            </tr>
            <tr>
                <td>
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_OFFSET %>" /> 
                    </b>
                    <div style="font-size:x-small">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_OFFSET_DESC %>" /> 
                    </div>
                </td>
                <td>
                    <asp:Label runat="server" Width="20px" Text="X:" /> <asp:TextBox ID="TextBoxOffsetX" runat="server" Width="30px" /> px<br />
                    <asp:Label runat="server" Width="20px" Text="Y:" />  <asp:TextBox ID="TextBoxOffsetY" runat="server" Width="30px" /> px<br />
                </td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, MENU %>" /> 
                </b></td>
                <td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_IS_VISIBLE %>" />  <input type="checkbox" id="CheckBoxVisible" runat="server" /><br />
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_IS_VISIBLE_PDA %>" /> <input type="checkbox" id="CheckBoxDisableForMobile" runat="server" /><br />
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_IS_VISIBLE_PC %>" /> <input type="checkbox" id="CheckBoxDisableForDesktop" runat="server" />
                </td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, INDEX %>" /> 
                </b></td><td><asp:TextBox ID="TextBoxIndex" runat="server" Width="50px" /></td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, AUTOMATICALY_UPDATE %>" /> 
                </b></td>
                <td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_AUTO_UPDATE_EVERY %>" /> <asp:TextBox ID="TextBoxRefreshInMs" runat="server" Width="60px" /> ms.
                </td>
            </tr>            
            
            
            <tr id="tr_map_view_type" runat="server">
                <td>
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, VIEW %>" /> 
                    </b>
                    <div style="font-size:x-small">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_VIEW_DESC %>" /> 
                    </div>
                </td>
                <td>
                    <asp:ListBox ID="ListBoxViewMode" runat="server" Rows="1" SelectionMode="Single" AutoPostBack="true" Width="220px" OnSelectedIndexChanged="ListBoxViewMode_OnSelectedIndexChanged" />
                </td>
            </tr>
            <tr id="tr_backgroundimage_upload" runat="server">
                <td width="25%">
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_UPLOAD_BACKGROUND_IMAGE %>" /> 
                    </b>
                </td>
                <td width="75%">
                    <div id="DivStockwerkMapInfo" runat="server"></div><br />
                    <img id="ImgStockwerkMap" runat="server" width="300" style="display:none" />
                    <br /><br />
                    <asp:FileUpload ID="StockwerkMapUpload" runat="server" onchange="document.getElementById('ButtonUploadStockwerkMap').click();" />
                    <asp:Button ID="ButtonUploadStockwerkMap" runat="server" Width="105px" Height="25px" style="display:none" Text="<%$ Resources:Resource, BUTTON_UPLOAD %>" OnClick="ButtonUploadStockwerkMapClicked" />
                    <asp:Button ID="ButtonDeleteStockwerkMap" runat="server" ForeColor="Red" Width="105px" Height="25px" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDeleteStockwerkMapClicked" /><br />
                    <br />
                    <asp:Label ID="LabelUploadStockwerkMap" runat="server" style="color:Red" />
                    <asp:RegularExpressionValidator ID="RegularExpressionValidatorStockwerkMap" runat="server" ValidationExpression="^.*\.(jpg|JPG|png|PNG)$" ControlToValidate="StockwerkMapUpload" ErrorMessage="<%$ Resources:Resource, CONFIG_MSG_ERROR_FORMAT_ERROR_IMAGE %>" />
                </td>
            </tr>
            <tr id="tr_backgroundimage_google" runat="server">
                <td width="25%">
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_GOOGLE_BACKGROUND_IMAGE %>" /> 
                    </b>
                </td>
                <td>
                    <asp:Label runat="server" Width="100px" Text="<%$ Resources:Resource, CONFIG_MAP_GOOGLE_ADDRESS %>" /> <asp:TextBox ID="TextBoxGoogleAddress" runat="server" Width="300px" /><br/>
                    <asp:Label runat="server" Width="100px" Text="<%$ Resources:Resource, CONFIG_MAP_GOOGLE_ZOOM %>" /> <asp:ListBox ID="ListBoxGoogleZoom" runat="server" Rows="1" SelectionMode="Single" Width="300px" /><br/>
                    <asp:Label runat="server" Width="100px" Text="<%$ Resources:Resource, CONFIG_MAP_GOOGLE_IMAGESIZE %>" /> <asp:ListBox ID="ListBoxGoogleImageSize" runat="server" Rows="1" SelectionMode="Single" Width="300px" /><br/>
                    <br/>
                    <uc:Button ID="ButtonGoogleApply" runat="server" Width="105" Height="30" Text="<%$ Resources:Resource, BUTTON_APPLY %>" OnClick="ButtonGoogleApplyClicked" />
                    <asp:Label ID="LabelGoogleSummary" runat="server" style="color:Red" />
                </td>
            </tr>
            <tr id="tr_backgroundimage" runat="server">
                <td>
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, BACKGROUND_IMAGE %>" /> 
                    </b>
                </td>
                <td>
                    <asp:CheckBox ID="CheckBoxStockwerkMapDoNotInvert" runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_BUTTON_DONT_INVERT_BACKGROUND %>" title="<%$ Resources:Resource, CONFIG_MAP_BUTTON_DONT_INVERT_BACKGROUND_DESC %>" /><br />
                    <asp:CheckBox ID="CheckBoxStockwerkMapDoNotChangeTransparency" runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_BUTTON_DONT_CHANGE_TRANSPARENCY_BACKGROUND %>" title="<%$ Resources:Resource, CONFIG_MAP_BUTTON_DONT_CHANGE_TRANSPARENCY_BACKGROUND_DESC %>" /><br />
                    <asp:CheckBox ID="CheckBoxStockwerkMapDontFlip" runat="server" Width="400px" Text="<%$ Resources:Resource, CONFIG_MAP_BUTTON_DONT_MIRROR_BACKGROUND %>" title="<%$ Resources:Resource, CONFIG_MAP_BUTTON_DONT_MIRROR_BACKGROUND_DESC %>" /><br/>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_BUTTON_BACKGROUND_OPACITY %>" /> <asp:TextBox ID="TextBoxBackgroundOpacity" runat="server" Width="30px" /> %
                </td>
            </tr>
            <tr id="tr_zoom" runat="server">
                <td>
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_ZOOM %>" /> 
                    </b>
                </td>
                <td>
                    <asp:Label runat="server" Width="100px" Text="<%$ Resources:Resource, CONFIG_MAP_ZOOM %>" />
                    <asp:ListBox ID="ListBoxZoomMode" runat="server" Rows="1" SelectionMode="Single" Width="300px" />
                    <div style="font-size:smaller;padding-top:20px">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_ZOOM_DESC %>" /> 
                    </div>
                </td>
            </tr>
            <tr>
                <td>
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_OVERVIEW_IMAGE %>" /> 
                    </b>
                    <div style="font-size:x-small">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_OVERVIEW_IMAGE_DESC %>" /> 
                    </div>
                </td>
                <td>
                    <div id="DivOverviewMapInfo" runat="server"></div><br />
                    <div id="DivImgOverviewMap" runat="server" style="position:relative" class="dynDiv_setLimit">
                        <img id="ImgOverviewMap" runat="server" style="display:none" />
                        <div id="DivArea" runat="server" class="dynDiv_moveDiv" style="position:absolute;border:solid 1px;background-repeat:repeat;background-image:url(/Visi2/_Library/MkElement.aspx?Type=BoxBlur&H=10&W=10&Opal=20&Color=00FF00);">
                            <div class="dynDiv_resizeDiv_br"></div>
                         </div>
                    </div><br />
                    <asp:CheckBox ID="CheckBoxIgnoreArea" runat="server" onclick="toggleVisibilityOfArea();" Text="<%$ Resources:Resource, CONFIG_MAP_IGNORE_AREA_ON_MAP %>" />
                    <br /><br />
                    <asp:FileUpload ID="OverviewMapUpload" runat="server" onchange="document.getElementById('ButtonUploadOverviewMap').click();" />
                    <asp:Button ID="ButtonUploadOverviewMap" runat="server" Width="105px" Height="25px" style="display:none" Text="<%$ Resources:Resource, BUTTON_UPLOAD %>" OnClick="ButtonUploadOverviewMapClicked" />
                    <asp:Button ID="ButtonDeleteOverviewMap" runat="server" ForeColor="Red" Width="105px" Height="25px" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDeleteOverviewMapClicked" /><br />
                    <asp:Label ID="LabelUploadOverviewMap" runat="server" style="color:Red" />
                    <asp:RegularExpressionValidator ID="RegularExpressionValidatorOverviewMap" runat="server" ValidationExpression="^.*\.(jpg|JPG|png|PNG)$" ControlToValidate="OverviewMapUpload" ErrorMessage="<%$ Resources:Resource, CONFIG_MSG_ERROR_FORMAT_ERROR_IMAGE %>" />
                </td>
            </tr>
            <tr>
                <td>
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_OVERVIEW_IMAGE %>" />
                    </b>
                </td>
                <td>
                    <asp:CheckBox ID="CheckBoxOverviewMapDoNotInvert" runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_INVERT %>" title="<%$ Resources:Resource, CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_INVERT_DESC %>" /><br />
                    <asp:CheckBox ID="CheckBoxOverviewMapDoNotChangeTransparency" runat="server" Text="<%$ Resources:Resource, CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_CHANGE_TRANSPERENCY %>" title="<%$ Resources:Resource, CONFIG_MAP_OVERVIEW_IMAGE_CHOICE_DONT_CHANGE_TRANSPERENCY_DESC %>" />
                </td>
            </tr>
            <tr>
                <td>
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, LINK %>" /> 
                    </b>
                </td>
                <td>
                    <asp:TextBox ID="TextBoxLink" runat="server" Width="100%" ReadOnly="true" />
                </td>
            </tr>
            <tr>
                <td></td>
                <td>
                <div style="clear:both;float:left">
                    <uc:Button ID="ButtonDelete" runat="server" Width="105" Height="30" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDeleteClicked" />
                </div>
                <div style="float:right">
                    <uc:Button ID="ButtonBack" runat="server" Width="105" Height="30" Text="<%$ Resources:Resource, BUTTON_BACK %>" OnClick="ButtonBackClicked" />
                    <uc:Button ID="ButtonSave" runat="server" Color="Green" Width="105" Height="30" OnClientClick="saveAreaCoordinates(); return true;" Text="<%$ Resources:Resource, BUTTON_SAVE %>" OnClick="ButtonSaveClicked" />
                </div>
                </td>
            </tr>
         </table>
    </div>
        </div>
        </ContentTemplate>
        <Triggers>
            <asp:PostBackTrigger ControlID="ButtonUploadStockwerkMap" />
            <asp:PostBackTrigger ControlID="ButtonUploadOverviewMap" />
        </Triggers>
    </asp:UpdatePanel>
    </form>
</body>
</html>
