<%@ Page Language="C#" AutoEventWireup="true" CodeFile="ShowVideo.aspx.cs" Inherits="Panels_Computer_Video_ShowVideo" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagPrefix="uc" TagName="Slider" %>
<%@ Register Src="~/UserControls/MediaEntry.ascx" TagPrefix="uc" TagName="MediaEntry" %>
<%@ Register Src="~/UserControls/RefreshPicture.ascx" TagPrefix="uc" TagName="RefreshPicture" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <title>altaVio Solutions - <asp:Literal ID="PanelName" runat="server" /></title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link id="AltaVioStyleSheetIcons" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-icons.css?rev16382" />
    <link id="AltaVioStyleDisableSelection" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-disable-selection.css?rev16382" />
    <script id="JQuery" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js") %>" ></script>
    <script id="AltaVioJavaScript" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>" ></script>
    <script id="AltaVioPanelJavaScript" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio-panel.js?rev16382") %>" ></script>
    <script id="AltaVioMediaJavaScript" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio-media.js?rev16382") %>" ></script>
</head>
<body onload="pageLoad()" onselectstart="return false;">
<form id="MainForm" runat="server">
<asp:ScriptManager ID="MainScriptManager" runat="server" EnablePartialRendering="true" />

<div id="DivMain" style="padding:10px">

<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
<ContentTemplate>

<asp:HiddenField ID="Mode" runat="server" Value="" />
<asp:HiddenField ID="SearchPattern" runat="server" Value="" />
<asp:HiddenField ID="Command" runat="server" Value="" />
<asp:HiddenField ID="PosX" runat="server" Value="" />
<asp:HiddenField ID="PosY" runat="server" Value="" />
<asp:HiddenField ID="IsPdaMode" runat="server" Value="0" />
<asp:HiddenField ID="PdaExtendedMode" runat="server" Value="0" />

<div id="DivCommand" runat="server" style="position:relative;max-width:600px;padding:5px">

    <span id="SpanCommand" runat="server">
        <span id="SpanConsumerOff" runat="server"><uc:Button Type="Press" ID="ButtonConsumerOff" runat="server" Symbol="tmi-on-off" Color="Red" Tooltip="<%$ Resources:Resource, TURN_OFF %>" OnClick="ButtonConsumerOffClicked" /></span>
        <span id="SpanConsumerOn" runat="server"><uc:Button Type="Press" ID="ButtonConsumerOn" runat="server" Symbol="tmi-on-off" Color="Green" Tooltip="<%$ Resources:Resource, BUTTON_ON %>" OnClick="ButtonConsumerOnClicked" /></span>
        <span id="SpanVolumeDown" runat="server"><uc:Button ID="ButtonVolumeDown" runat="server" Symbol="tmi-volume-minus" Tooltip="<%$ Resources:Resource, BUTTON_QUIETER_TOOLTIP %>" OnClick="ButtonVolumeDownClicked" /></span>
        <span id="SpanVolumeUp" runat="server"><uc:Button ID="ButtonVolumeUp" runat="server" Symbol="tmi-volume-plus" Tooltip="<%$ Resources:Resource, BUTTON_LOUDER_TOOLTIP %>" OnClick="ButtonVolumeUpClicked" /></span>
        <span id="SpanMute" runat="server"><uc:Button Type="Press" ID="ButtonMute" runat="server" Symbol="tmi-sound-mute" Tooltip="<%$ Resources:Resource, BUTTON_MUTE_TOOLTIP %>" OnClick="ButtonMuteClicked" /></span>
        <span id="SpanDefault" runat="server"><uc:Button ID="ButtonDefault" runat="server" Symbol="tmi-mediadist-default" Tooltip="<%$ Resources:Resource, BUTTON_RESET_TOOLTIP %>" OnClick="ButtonDefaultClicked" /></span>
        <span id="SpanF1" runat="server"><uc:Button Type="Press" ID="ButtonF1" runat="server" TextSize="14" Text="<%$ Resources:Resource, BUTTON_FUNCTION_1 %>" Tooltip="<%$ Resources:Resource, BUTTON_FUNCTION_1_TOOLTIP %>" OnClick="ButtonF1Clicked" /></span>
        <span id="SpanF2" runat="server"><uc:Button Type="Press" ID="ButtonF2" runat="server" TextSize="14" Text="<%$ Resources:Resource, BUTTON_FUNCTION_2 %>" Tooltip="<%$ Resources:Resource, BUTTON_FUNCTION_2_TOOLTIP %>" OnClick="ButtonF2Clicked" /></span>
        <span id="SpanF3" runat="server"><uc:Button Type="Press" ID="ButtonF3" runat="server" TextSize="14" Text="<%$ Resources:Resource, BUTTON_FUNCTION_3 %>" Tooltip="<%$ Resources:Resource, BUTTON_FUNCTION_3_TOOLTIP %>" OnClick="ButtonF3Clicked" /></span>
        <span id="SpanF4" runat="server"><uc:Button Type="Press" ID="ButtonF4" runat="server" TextSize="14" Text="<%$ Resources:Resource, BUTTON_FUNCTION_4 %>" Tooltip="<%$ Resources:Resource, BUTTON_FUNCTION_4_TOOLTIP %>" OnClick="ButtonF4Clicked" /></span>
        <span id="SpanConfig" runat="server"><uc:Button ID="ButtonConfig" runat="server" Symbol="tmi-settings" Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonConfigClicked" /></span>
        <uc:Button ID="ButtonEmpty1" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty2" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty3" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty4" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty5" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty6" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty7" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty8" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty9" runat="server" Opaque="20" />
        <uc:Button ID="ButtonEmpty10" runat="server" Opaque="20" />
        <br />
    </span>

    <!-- Sources -->
    <span id="SpanSources" runat="server">
        <uc:Button Type="Press" ID="ButtonOff" runat="server" TextSize="28" Text="<%$ Resources:Resource, BUTTON_X %>" Tooltip="<%$ Resources:Resource, CONFIG_VIDEO_BUTTON_DISABLE_SOURCE %>" OnClick="ButtonSourceClicked" />
        <uc:Button Type="Press" ID="ButtonSource1" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource2" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource3" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource4" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource5" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource6" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource7" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource8" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource9" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource10" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource11" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource12" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource13" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource14" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource15" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource16" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource17" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource18" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource19" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource20" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
        <uc:Button Type="Press" ID="ButtonSource21" runat="server" Opaque="20" OnClientClick="showAnimatedLoading(this);" />
    </span>

    <span id="SpanPdaExtendedMode" runat="server" style="display:none">
        <uc:Button ID="ButtonPdaExtendedMode" runat="server" Symbol="Bt-Expand.png" Color="Blue" OnClick="ButtonPdaExtendedModeClicked" />
    </span>
</div>

<div id="DivAnimatedLoading" runat="server" style="display:none;position:absolute;z-index:99999">
    <img id="AniamtedLoading" runat="server" alt="" src="~/Theme/Symbols/loading_animated.gif" style="width:40px;height:40px;opacity:0.3" />
</div>

</ContentTemplate>
</asp:UpdatePanel>

<div id="DivPanel" runat="server" style="display:none;width:100%">
    <iframe id="IFramePanel" runat="server" name="<%$ Resources:Resource, CONFIG_VIDEO_DISPLAY %>" width="100%" scrolling="no" allowtransparency="true" frameborder="0">
    </iframe>
</div>

</div>

</form>
</body>
</html>
