<%@ Page Language="C#" AutoEventWireup="true" CodeFile="ShowVideo.aspx.cs" Inherits="Panels_Computer_Video_ShowVideo" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<html>
<head id="Head1" runat="server">
    <title><asp:Literal ID="PanelName" runat="server" /></title>
    <link id="AltaVioStyleSheet" runat="server" />
    <link id="AltaVioStyleDisableSelection" runat="server" />
</head>
<body>
    <form id="MainForm" runat="server">
        <asp:ScriptManager ID="MainScriptManager" runat="server" EnablePartialRendering="true" />
        <asp:UpdatePanel ID="UpdatePanelMain" runat="server">
            <ContentTemplate>
                <asp:HiddenField ID="Mode" runat="server" Value="" />
                <asp:HiddenField ID="SearchPattern" runat="server" Value="" />
                <asp:HiddenField ID="Command" runat="server" Value="" />
                <asp:HiddenField ID="PosX" runat="server" Value="" />
                <asp:HiddenField ID="PosY" runat="server" Value="" />
                <asp:HiddenField ID="IsPdaMode" runat="server" />
                <asp:HiddenField ID="PdaExtendedMode" runat="server" />
                <div id="DivCommand" runat="server">
                    <span id="SpanCommand" runat="server">
                        <span id="SpanConsumerOff" runat="server"><uc:Button ID="ButtonConsumerOff" runat="server" OnClick="ButtonConsumerOffClicked" /></span>
                        <span id="SpanConsumerOn" runat="server"><uc:Button ID="ButtonConsumerOn" runat="server" OnClick="ButtonConsumerOnClicked" /></span>
                        <span id="SpanVolumeDown" runat="server"><uc:Button ID="ButtonVolumeDown" runat="server" OnClick="ButtonVolumeDownClicked" /></span>
                        <span id="SpanVolumeUp" runat="server"><uc:Button ID="ButtonVolumeUp" runat="server" OnClick="ButtonVolumeUpClicked" /></span>
                        <span id="SpanMute" runat="server"><uc:Button ID="ButtonMute" runat="server" OnClick="ButtonMuteClicked" /></span>
                        <span id="SpanDefault" runat="server"><uc:Button ID="ButtonDefault" runat="server" OnClick="ButtonDefaultClicked" /></span>
                        <span id="SpanF1" runat="server"><uc:Button ID="ButtonF1" runat="server" OnClick="ButtonF1Clicked" /></span>
                        <span id="SpanF2" runat="server"><uc:Button ID="ButtonF2" runat="server" OnClick="ButtonF2Clicked" /></span>
                        <span id="SpanF3" runat="server"><uc:Button ID="ButtonF3" runat="server" OnClick="ButtonF3Clicked" /></span>
                        <span id="SpanF4" runat="server"><uc:Button ID="ButtonF4" runat="server" OnClick="ButtonF4Clicked" /></span>
                        <span id="SpanConfig" runat="server"><uc:Button ID="ButtonConfig" runat="server" OnClick="ButtonConfigClicked" /></span>
                        <uc:Button ID="ButtonEmpty1" runat="server" />
                        <uc:Button ID="ButtonEmpty2" runat="server" />
                        <uc:Button ID="ButtonEmpty3" runat="server" />
                        <uc:Button ID="ButtonEmpty4" runat="server" />
                        <uc:Button ID="ButtonEmpty5" runat="server" />
                        <uc:Button ID="ButtonEmpty6" runat="server" />
                        <uc:Button ID="ButtonEmpty7" runat="server" />
                        <uc:Button ID="ButtonEmpty8" runat="server" />
                        <uc:Button ID="ButtonEmpty9" runat="server" />
                        <uc:Button ID="ButtonEmpty10" runat="server" />
                    </span>
                    <span id="SpanSources" runat="server">
                        <uc:Button ID="ButtonOff" runat="server" TextX="1" TextY="1" OnClick="ButtonSourceClicked" />
                        <uc:Button ID="ButtonSource1" runat="server" />
                        <uc:Button ID="ButtonSource2" runat="server" />
                        <uc:Button ID="ButtonSource3" runat="server" />
                        <uc:Button ID="ButtonSource4" runat="server" />
                        <uc:Button ID="ButtonSource5" runat="server" />
                        <uc:Button ID="ButtonSource6" runat="server" />
                        <uc:Button ID="ButtonSource7" runat="server" />
                        <uc:Button ID="ButtonSource8" runat="server" />
                        <uc:Button ID="ButtonSource9" runat="server" />
                        <uc:Button ID="ButtonSource10" runat="server" />
                        <uc:Button ID="ButtonSource11" runat="server" />
                        <uc:Button ID="ButtonSource12" runat="server" />
                        <uc:Button ID="ButtonSource13" runat="server" />
                        <uc:Button ID="ButtonSource14" runat="server" />
                        <uc:Button ID="ButtonSource15" runat="server" />
                        <uc:Button ID="ButtonSource16" runat="server" />
                        <uc:Button ID="ButtonSource17" runat="server" />
                        <uc:Button ID="ButtonSource18" runat="server" />
                        <uc:Button ID="ButtonSource19" runat="server" />
                        <uc:Button ID="ButtonSource20" runat="server" />
                        <uc:Button ID="ButtonSource21" runat="server" />
                    </span>
                    <span id="SpanPdaExtendedMode" runat="server">
                        <uc:Button ID="ButtonPdaExtendedMode" runat="server" OnClick="ButtonPdaExtendedModeClicked" />
                    </span>
                </div>
                <div id="DivAnimatedLoading" runat="server">
                    <img id="AniamtedLoading" runat="server" alt="" />
                </div>
            </ContentTemplate>
        </asp:UpdatePanel>
        <div id="DivPanel" runat="server">
            <iframe id="IFramePanel" runat="server"></iframe>
        </div>
    </form>
</body>
</html>
