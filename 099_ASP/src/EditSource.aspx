<%@ Page Language="C#" AutoEventWireup="true" CodeFile="EditSource.aspx.cs" Inherits="Panels_Computer_Video_EditSource" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc1" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>
        altaVio Solutions -
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_SOURCE_CONFIGURATION %>"></asp:Label>
    </title>
    <link rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link rel="stylesheet" type="text/css" href="~/css/altavio-table.css?rev16382" />
    <link id="boot" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.css" />
    <link id="fonts" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-fonts.css" />
    <link id="icons" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-icons.css" />
    <link id="altavioboot" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-bootstrap.css" />
    <link id="altaviobootAdd" runat="server" rel="stylesheet" type="text/css" href="~/css/bootstrap/bootstrap.addon.css" />
    <script id="AltaVioJavaScript" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>"></script>
</head>
<body style="overflow: auto">
<form id="Daten" runat="server">
<asp:ScriptManager ID="MainScriptManager" runat="server"></asp:ScriptManager>
<asp:UpdatePanel ID="UpdatePanel" runat="server">
<ContentTemplate>

    
      <div class="w-100 inline-center mt-3" style="text-align: center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, CONFIGURATION %>"></asp:Label>
        <div class="w-100" style='background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px'></div>
    </div>
    <div style="clear: both; height: 20px;width: 100%"></div>

<div id="content" runat="server" class="inline-center">
<div>
<table class="tableproperties" cellspacing="2" cellpadding="10">
<tr class="">
    <td width="200px">
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, SOURCE %>"></asp:Label>
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxSourceName" runat="server" Width="400px" Enabled="false"></asp:TextBox>
    </td>
</tr>
<tr class="" id="tr_desc" runat="server">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>"></asp:Label>
        </b>
    </td>
    <td>
        <asp:TextBox ID="TextBoxDescription" runat="server" TextMode="MultiLine" Width="400px" Rows="5"></asp:TextBox>
    </td>
</tr>
<tr class="" id="tr_symbol" runat="server">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, SYMBOL %>"></asp:Label>
        </b>
        <font size="-2">
            <br/>
            <asp:Label runat="server" Text="<%$ Resources:Resource, MSG_INFO_SELECTORTEXT_SELECTRORPIC_BOTH_INSETRED %>"></asp:Label>
            <br/>
        </font>
    </td>
    <td>
        <table>
            <tr>
                <td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_SELECTORTEXT %>"></asp:Label>
                </td>
                <td>
                    <asp:TextBox ID="TextBoxSelectorText" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>
                    <div style="margin-top: 15px">
                        <asp:CheckBox ID="CheckBoxSelectorPic" runat="server" Text="Symbol?" />
                    </div>
                </td>
                <td>
                    <asp:HiddenField ID="CurrentSymbol" runat="server" />
                    <uc1:Button ID="ButtonPrev" runat="server" Color="Blue" Width="35" Height="40" Symbol="Bt-Prev.png" OnClick="ButtonPrevSymbolClicked" />
                    <asp:Image ID="ImageSymbolPrev" runat="server" Width="40px" Height="40px" style="display: none" />
                    <asp:Image ID="ImageSymbol" runat="server" Width="40px" Height="40px" style="margin: 3px; background-color: Black;position: relative;top: -15px;" />
                    <asp:Image ID="ImageSymbolNext" runat="server" Width="40px" Height="40px" style="display: none" />
                    <uc1:Button ID="ButtonNext" runat="server" Color="Blue" Width="35" Height="40" Symbol="Bt-Next.png" OnClick="ButtonNextSymbolClicked" />
                </td>
            </tr>
        </table>
    </td>
</tr>
<tr class="" id="tr_deactivate" runat="server">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, DEACTIVATE %>"></asp:Label>
        </b>
    </td>
    <td>
        <asp:CheckBox ID="CheckBoxDisabled" runat="server" Text="<%$ Resources:Resource, CHOICE_CHECKBOX_DEACTIVATE %>" />
    </td>
</tr>
<tr class="" id="tr_allowed_mmis" runat="server">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ALLOWED_MMIS %>"></asp:Label>
        </b>
        <font size="-2">
            <br/>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MMI_ONE_PER_LINE %>"></asp:Label>
            <br/>
        </font>
    </td>
    <td>
        <asp:TextBox ID="TextBoxAllowedMMIs" runat="server" TextMode="MultiLine" Width="400px" Rows="5"></asp:TextBox>
    </td>
</tr>
<tr class="" id="tr_forbidden_mmis" runat="server">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, FORBIDDEN_MMIS %>"></asp:Label>
        </b>
        <font size="-2">
            <br/> <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MMI_ONE_PER_LINE %>"></asp:Label> <br/>
        </font>
    </td>
    <td>
        <asp:TextBox ID="TextBoxForbiddenMMIs" runat="server" TextMode="MultiLine" Width="400px" Rows="5"></asp:TextBox>
    </td>
</tr>
<tr class="">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_MIXER_MIXERS %>"></asp:Label>
        </b>
        <font size="-2">
            <br/>
            <asp:Label runat="server" Text="<%$ Resources:Resource, EXAMPLE %>"></asp:Label>
            <asp:Label runat="server" Text=": "></asp:Label>

            <b>
                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_MIXER_MIXERS_EXAMPLE_COMMAND %>"></asp:Label>
            </b>
            <asp:Label runat="server" Text="-> "></asp:Label>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_MIXER_EXAMPLE_WRITES THE_VALUE %>"></asp:Label>
            <asp:Label runat="server" Text=" "></asp:Label>
            <b>
                <asp:Label runat="server" Text="210"></asp:Label>
            </b>
            <asp:Label runat="server" Text=" "></asp:Label>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_MIXER_EXAMPLE_INTO_FILE %>"></asp:Label>
            <b>
                <asp:Label runat="server" Text="Actors/MediaMixers/Test-iMix2-Zone1/Outputs/1/Input_2_Gain.txt"></asp:Label>
            </b>
            <br/>
        </font>
    </td>
    <td>
        <asp:TextBox ID="TextBoxMixerMixers" runat="server" TextMode="MultiLine" Width="400px" Rows="5"></asp:TextBox>
    </td>
</tr>
<tr class="">
    <td>
        <b>
            <asp:Label runat="server" Text="Mixer-Switch"></asp:Label>
        </b>

        <font size="-2">
            <br/>
            <asp:Label runat="server" Text="<%$ Resources:Resource, EXAMPLE %>"></asp:Label>
            <asp:Label runat="server" Text=": "></asp:Label>

            <b>
                <asp:Label runat="server" Text="MCA-C5-Controller/1/4"></asp:Label>
            </b>
            <asp:Label runat="server" Text="-> "></asp:Label>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_MIXER_EXAMPLE_WRITES THE_VALUE %>"></asp:Label>
            <asp:Label runat="server" Text=" "></asp:Label>
            <b>
                <asp:Label runat="server" Text="4"></asp:Label>
            </b>
            <asp:Label runat="server" Text=" "></asp:Label>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VIDEO_MIXER_EXAMPLE_INTO_FILE %>"></asp:Label>
            <b>
                <asp:Label runat="server" Text="Actors/MediaMixers/MCA-C5-Controller/Outputs/1/InputSelected.txt"></asp:Label>
            </b>
            <br/>
        </font>

    </td>
    <td>
        <asp:TextBox ID="TextBoxMixerSwitch" runat="server" TextMode="MultiLine" Width="400px" Rows="5"></asp:TextBox>
    </td>
</tr>
<tr class="" id="tr_panel" runat="server">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_WITH_PARAMETER %>"></asp:Label>
        </b>
    </td>
    <td>
        <table>
            <tr>
                <td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_WEB %>"></asp:Label>
                </td><td>
                    <asp:ListBox ID="ListBoxPanel" runat="server" Rows="1" SelectionMode="Single" Width="200px"></asp:ListBox>
                </td>
            </tr>
            <tr>
                <td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_PDA %>"></asp:Label>
                </td><td>
                    <asp:ListBox ID="ListBoxPanelPDA" runat="server" Rows="1" SelectionMode="Single" Width="200px"></asp:ListBox>
                </td>
            </tr>
            <tr>
                <td>P1</td><td>
                    <asp:TextBox ID="TextBoxPanelP1" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>P2</td><td>
                    <asp:TextBox ID="TextBoxPanelP2" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>P3</td><td>
                    <asp:TextBox ID="TextBoxPanelP3" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>P4</td><td>
                    <asp:TextBox ID="TextBoxPanelP4" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>P5</td><td>
                    <asp:TextBox ID="TextBoxPanelP5" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>P6</td><td>
                    <asp:TextBox ID="TextBoxPanelP6" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>P7</td><td>
                    <asp:TextBox ID="TextBoxPanelP7" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>P8</td><td>
                    <asp:TextBox ID="TextBoxPanelP8" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>P9</td><td>
                    <asp:TextBox ID="TextBoxPanelP9" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
        </table>
    </td>
</tr>
<tr class="" id="tr_prg_select" runat="server">
    <td>
        <b>
            <asp:Label runat="server" Text="Prg_Select"></asp:Label>
        </b>
        <font size="-2">
            <br/>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_MSG_INFO_USE_PARAMETER_P1_TO_P9 %>"></asp:Label>
            <br/>
        </font>
    </td>
    <td>
        <div style="text-align: right; width: 400px">
            <asp:TextBox ID="Prg_Select" runat="server" TextMode="MultiLine" Width="400px" Rows="5"></asp:TextBox>
            <div style="padding-top: 5px">
                <uc1:Button ID="ButtonAssistent" runat="server" OnClientClick="return top.showFunctionWizard(Daten.Prg_Select);" Width="100" Height="30" Text="<%$ Resources:Resource, BUTTON_ASSISTANT %>" />
            </div>
        </div>
    </td>
</tr>
<tr id="tr_validation" runat="server" style="display: none">
    <td>
        <b>
            <asp:Label runat="server" Text="<%$ Resources:Resource, VALIDATION %>"></asp:Label>
        </b>
    </td>
    <td>
        <div style="color: red">
            <asp:Literal ID="LiteralValidation" runat="server"></asp:Literal>
        </div>
    </td>
</tr>
   

<tr>
    <td></td>
    <td>
        <div class="clearMediumSpace"></div>
        <div style="float: right">
            <uc1:Button ID="ButtonBack" runat="server" Width="105" Height="30" Text="<%$ Resources:Resource, BUTTON_BACK %>" OnClick="ButtonBackClicked" />
            <uc1:Button ID="ButtonSave" runat="server" Color="Green" Width="105" Height="30" Text="<%$ Resources:Resource, BUTTON_SAVE %>" OnClick="ButtonSaveClicked" />
        </div>
    </td>
</tr>
</table>
</div>
    </div>

</ContentTemplate>
</asp:UpdatePanel>
</form>
</body>
</html>
