<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigTabControl.ascx.cs" Inherits="UserControls_Config_ConfigTabControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<div id="DivTab" runat="server">
    <asp:UpdatePanel ID="UpdatePanelMain" runat="server" UpdateMode="Conditional">
        <ContentTemplate>

    <div id="DivHeader" runat="server" class="top-bar">
        <asp:Panel ID="topBarTitlePanel" runat="server" CssClass="top-bar-title">
            <asp:Literal ID="LiteralTitle" runat="server" />
            <br /><span style="font-weight:normal;font-size:x-small"><asp:Literal ID="LiteralSubtitle" runat="server" /></span>
        </asp:Panel>
        <div class="top-bar-buttons">
            <div style="display: inline-block">
                <div id="SpanButtonRefresh1" runat="server" style="float:left"><uc:Button ID="ButtonUpdate1" runat="server" Symbol="Bt-Update.png" Width="40" Height="40" Tooltip="<%$ Resources:Resource, CONFIG_BUTTON_UPDATE_TOOLTIP %>" OnClick="ButtonRefreshClicked" /></div>
                <div id="SpanButtonBack1" runat="server" style="float: left;margin-left: 5px"><uc:Button ID="ButtonBack1" runat="server" Width="100" Height="40" Text="<%$ Resources:Resource, BUTTON_BACK %>" OnClick="ButtonBackClicked" /></div>
                <div id="SpanButtonSave1" runat="server" style="float:left;margin-left: 5px"><uc:Button ID="ButtonSave1" runat="server" Color="Green" Width="100" Height="40" Text="<%$ Resources:Resource, BUTTON_SAVE %>" OnClick="ButtonSaveClicked" /></div>
            </div>
        </div>
    </div>
    <table class="newtableproperties" style="margin-left:0px">
        <colgroup>
            <col width="200px" />
            <col width="5px" />
            <col width="495px" />
        </colgroup>
        <asp:PlaceHolder ID="placeHolderContent" runat="server" />
    </table>
    <div id="DivFooter" runat="server" class="bottom-bar">
        <div style="display: inline-block">
            <div id="SpanButtonRefresh2" runat="server" style="float:left"><uc:Button ID="ButtonUpdate2" runat="server" Symbol="Bt-Update.png" Width="40" Height="40" Tooltip="<%$ Resources:Resource, CONFIG_BUTTON_UPDATE_TOOLTIP %>" OnClick="ButtonRefreshClicked" /></div>
            <div id="SpanButtonBack2" runat="server" style="float:left;margin-left: 5px"><uc:Button ID="ButtonBack2" runat="server" Width="100" Height="40" Text="<%$ Resources:Resource, BUTTON_BACK %>" OnClick="ButtonBackClicked" /></div>
            <div id="SpanButtonSave2" runat="server" style="float:left;margin-left: 5px"><uc:Button ID="ButtonSave2" runat="server" Color="Green" Width="100" Height="40" Text="<%$ Resources:Resource, BUTTON_SAVE %>" OnClick="ButtonSaveClicked" /></div>
        </div>
    </div>
    <div id="DivAnim" runat="server" style="display:none;position:absolute">
        <img id="AniamtedLoading" runat="server" alt="" src="~/Theme/Symbols/loading_animated.gif" style="width:40px;height:40px;opacity:0.3" />
    </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</div>
