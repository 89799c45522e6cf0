<%@ Page Language="C#" AutoEventWireup="true" CodeFile="ShowMedia.aspx.cs" Inherits="Panels_Computer_Media_ShowMedia" %>
<%@ Register Src="~/UserControls/RefreshPicture.ascx" TagName="RefreshPicture" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagName="Slider" TagPrefix="uc" %>
<%@ Reference Control="~/UserControls/MediaEntry.ascx" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <title>altaVio Solutions - <asp:Literal ID="PanelName" runat="server" /></title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-icons.css?rev16382" />
    <link id="AltaVioStyleDisableSelection" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-disable-selection.css?rev16382" />
</head>
<body onload="pageLoad()" onselectstart="return false;">
<form id="MainForm" runat="server">
<asp:ScriptManager ID="MainScriptManager" runat="server" EnablePartialRendering="true">
    <Scripts>
        <asp:ScriptReference Path="~/scripts/jquery/jquery-2.1.4.min.js" />
        <asp:ScriptReference Path="~/scripts/altavio-ignore-multiple-postbacks.js?rev16382" />
        <asp:ScriptReference Path="~/scripts/altavio.js?rev16382" />
        <asp:ScriptReference Path="~/scripts/altavio-panel.js?rev16382" />
        <asp:ScriptReference Path="~/scripts/altavio-media.js?rev16382" />
    </Scripts>
</asp:ScriptManager>

<div id="DivMain" style="padding:10px;margin: 16px auto;width:max-content;">

<!-- DISPLAY -->
<div id="DivDisplay" runat="server" style="position:relative;height:60px;left:3px;padding:5px">
    <div style="">
        <uc:RefreshPicture ID="ImgDisplay" runat="server" Width="585" Height="60" RefreshSpeedInMillis="1000" />
    </div>
</div>

<asp:UpdatePanel ID="UpdatePanelMain" runat="server" UpdateMode="Conditional">
<ContentTemplate>
<asp:Timer ID="AutoPostBack" runat="server" Interval="20000" />

<asp:HiddenField ID="Mode" runat="server" Value="" />
<asp:HiddenField ID="SearchPattern" runat="server" Value="" />
<asp:HiddenField ID="Command" runat="server" Value="" />
<asp:HiddenField ID="PosX" runat="server" Value="" />
<asp:HiddenField ID="PosY" runat="server" Value="" />
<asp:HiddenField ID="IsPdaMode" runat="server" Value="0" />

<div id="DivCommand" runat="server" style="max-width:600px; padding: 5px;color:white;">
    <div style="float:left">
        <uc:Button ID="ButtonOff" runat="server" Symbol="tmi-on-off" Color="Red" Tooltip="<%$ Resources:Resource, TURN_OFF %>" OnClick="ButtonOffClicked" />
    </div>
    <div style="padding:0 5px 0 5px;float:left">
        <uc:Slider ID="SliderVolume" runat="server" Width="266" StepVal="10" OnClick="SliderVolumeClicked" />
    </div>
    <uc:Button Type="Press" ID="ButtonMute" runat="server" Symbol="tmi-sound-mute" Tooltip="<%$ Resources:Resource, BUTTON_MUTE_TOOLTIP %>" OnClick="ButtonMuteClicked" />
    <uc:Button ID="ButtonPlaylistPrev" runat="server" Symbol="tmi-trackback" Color="4F5D65" OnClick="ButtonPlaylistPrevClicked" />
    <uc:Button ID="ButtonPlaylistNext" runat="server" Symbol="tmi-trackforward" Color="4F5D65" OnClick="ButtonPlaylistNextClicked" />
    <uc:Button Type="Press" ID="ButtonRandom" runat="server" Symbol="tmi-shuffle-1" Color="4F5D65" Tooltip="<%$ Resources:Resource, RANDOM %>" OnClick="ButtonRandomClicked" />
    <uc:Button Type="Press" ID="ButtonLoop" runat="server" Symbol="tmi-back" Color="4F5D65" Tooltip="<%$ Resources:Resource, BUTTON_LOOP_DESC %>" OnClick="ButtonLoopClicked" />
    <uc:Button Type="Press" ID="ButtonRadio" runat="server" Symbol="tmi-radio" OnClientClick="showAnimatedLoading(this);" SimpleMode="true" Tooltip="<%$ Resources:Resource, RADIO %>" OnClick="ButtonRadioClicked" />
    <uc:Button Type="Press" ID="ButtonFavorites" runat="server" Symbol="tmi-radio-favourites" OnClientClick="showAnimatedLoading(this);" SimpleMode="true" Tooltip="<%$ Resources:Resource, BUTTON_RADIO_FAVORITES_DESC %>" OnClick="ButtonRadioFavoritesClicked" />
    <uc:Button Type="Press" ID="ButtonJukebox" runat="server" Symbol="tmi-jukebox" OnClientClick="showAnimatedLoading(this);" SimpleMode="true" Tooltip="<%$ Resources:Resource, BUTTON_JUKEBOX_TOOLTIP %>" OnClick="ButtonJukeboxClicked" />
    <uc:Button Type="Press" ID="ButtonPlaylists" runat="server" Symbol="tmi-playlist" OnClientClick="showAnimatedLoading(this);" SimpleMode="true" Tooltip="<%$ Resources:Resource, BUTTON_PLAYLIST_DESC %>" OnClick="ButtonJukeboxPlaylistClicked" />
    <uc:Button Type="Press" ID="ButtonInputs" runat="server" Symbol="tmi-inputs" OnClientClick="showAnimatedLoading(this); document.getElementById('Mode').value = 'Inputs'; return true;" SimpleMode="true" Tooltip="<%$ Resources:Resource, INPUTS %>" OnClick="ButtonInputsClicked" />
    <uc:Button Type="Press" ID="ButtonMatrix" runat="server" Symbol="tmi-matrix" OnClientClick="showAnimatedLoading(this); document.getElementById('Mode').value = 'Matrix'; return true;" SimpleMode="true" Tooltip="<%$ Resources:Resource, BUTTON_MAXTRIX_DESC %>" OnClick="ButtonMatrixClicked" />
    <uc:Button Type="Press" ID="ButtonTODO1" runat="server" Opaque="20" Text="" TextSize="12" />
    <uc:Button Type="Press" ID="ButtonTODO2" runat="server" Opaque="20" Text="" TextSize="12" />
    <uc:Button Type="Press" ID="ButtonTODO3" runat="server" Opaque="20" Text="" TextSize="12" />
    <uc:Button Type="Press" ID="ButtonConfig" runat="server" Symbol="tmi-settings" Color="4F5D65" OnClientClick="showAnimatedLoading(this);" Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonConfigClicked" />
    <uc:Button Type="Press" ID="ButtonEqualizer" runat="server" Symbol="tmi-equalizer" Color="4F5D65" OnClientClick="showAnimatedLoading(this);" Tooltip="<%$ Resources:Resource, BUTTON_EQUALIZER_DESC %>" OnClick="ButtonEqualizerClicked" />
    <uc:Button Type="Press" ID="ButtonFunctions" runat="server" Symbol="tmi-audio-functions" Color="4F5D65" OnClientClick="showAnimatedLoading(this);" Tooltip="<%$ Resources:Resource, CONFIG_MEDIA_BUTTON_ADITIONAL_FUNCTIONS_DESC %>" OnClick="ButtonFunctionsClicked" />
</div>

<div id="DivEntries" runat="server" style="clear:both;max-width:600px;padding:5px">
    <div id="ParentEntries" runat="server"></div>
    <div id="DivHorizontalLine" runat="server"><hr /></div>
    <div id="MediaEntries" runat="server" style="clear:left"></div>
    <div id="Info" runat="server"></div>
</div>

<div id="DivAnimatedLoading" runat="server" style="display:none;position:absolute;z-index:99999">
    <img id="AniamtedLoading" runat="server" alt="" src="~/Theme/Symbols/loading_animated.gif" style="width:40px;height:40px;opacity:0.3" />
</div>

<div id="DivPanel" runat="server" style="display:none;width:100%">
    <iframe id="IFramePanel" runat="server" name="Anzeige" width="100%" scrolling="no" allowtransparency="true" frameborder="0">
    </iframe>
</div>

<!-- Simple PopUp -->
<div id="DivPopUps">
    <input type="hidden" id="ActivePopUp" runat="server" name="ActivePopUp" value="1" />
    <div id="DivPopUp1" onclick="" style="display:none;position:absolute;top:0px;left:0px;width:250px;height:200px;overflow:hidden;z-index:100">
        <iframe name="IFramePopUp" id="IFramePopUp1" runat="server" width="99%" height="99%" frameborder="0" style="overflow:auto" scrolling="no" allowtransparency="true"></iframe>
    </div>
    <div id="DivPopUp2" onclick="" style="display:none;position:absolute;top:0px;left:0px;width:250px;height:200px;overflow:hidden;z-index:100">
        <iframe name="IFramePopUp" id="IFramePopUp2" runat="server" width="99%" height="99%" frameborder="0" style="overflow:auto" scrolling="no" allowtransparency="true"></iframe>
    </div>
</div>

</ContentTemplate>
</asp:UpdatePanel>

</div>

</form>
</body>
</html>
