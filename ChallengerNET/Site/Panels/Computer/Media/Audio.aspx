<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Media_Audio" %>
<%@ Register Src="~/Panels/Computer/Media/AudioPlay.ascx" TagName="AudioPlay" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/NewSlider.ascx" TagName="NewSlider" TagPrefix="uc" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>Audio</title>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js") %>"></script>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>"></script>
</head>
<body>
<form id="MainForm" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server" EnablePageMethods="true" />
    <div id="MenuFavorites" onclick="loadAudioEntries('');">Favorites</div>
    <div id="MenuPlaylists" runat="server" onclick="loadAudioEntries('Playlists');">Playlists</div>
    <div id="MenuRadio" runat="server" onclick="loadAudioEntries('RadioFav');">Radio</div>
    <div id="MenuSources" runat="server" onclick="loadAudioEntries('Sources');">Sources</div>
    <div id="AudioEntries"></div>
    <uc:AudioPlay ID="PlayArea" runat="server" />
    <div id="Settings">
        <div id="SettingVolume"><uc:NewSlider ID="SettingVolumeSlider" runat="server" Min="0" Max="255" Type="left" PostBackUrl="/Visi2/Panels/Computer/Media/Audio.aspx/SetValue" /></div>
        <div id="SettingTreble" runat="server"><uc:NewSlider ID="TrebleSlider" runat="server" Min="-127" Max="127" Type="left" PostBackUrl="/Visi2/Panels/Computer/Media/Audio.aspx/SetValue" /></div>
        <div id="SettingBass" runat="server"><uc:NewSlider ID="BassSlider" runat="server" Min="-127" Max="127" Type="left" PostBackUrl="/Visi2/Panels/Computer/Media/Audio.aspx/SetValue" /></div>
        <div id="SettingBalance" runat="server"><uc:NewSlider ID="BalanceSlider" runat="server" Min="-127" Max="127" Type="left" PostBackUrl="/Visi2/Panels/Computer/Media/Audio.aspx/SetValue" /></div>
    </div>
    <div id="DivShowConfig" runat="server">
        <asp:LinkButton ID="ButtonConfigure" runat="server" Text="<%$ Resources:Resource, CONFIGURATION %>" OnClick="ConfigureMediatube_OnClick" />
    </div>
</form>
<script type="text/javascript">loadAudioEntries('');</script>
</body>
</html>
