<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Main_Main" %>
<%-- The button control is precompiled (ASP.usercontrols_button_ascx); Mono compiles a registered
     .ascx from its file, so the class is registered by name. --%>
<%@ Register TagPrefix="uc" Namespace="ASP" Assembly="ChallengerNET" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title></title>
    <link id="AltaVioMainStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-main.css" />
    <link id="AltaVioMainStyleSheetNew" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-main-new.css" />
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css" />
    <link id="AltaVioStyleDisableSelection" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio-disable-selection.css" />
    <script type="text/javascript" src="../../../scripts/altavio.js"></script>
</head>
<body id="altaVio_BODY" runat="server" class="altaVio_BODY">
<form id="MainForm" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server" EnablePageMethods="true" />
    <asp:HiddenField ID="SidePanelEnabled" runat="server" />
    <asp:HiddenField ID="SidePanelMinSize" runat="server" />
    <asp:HiddenField ID="SidePanelMaxSize" runat="server" />
    <asp:HiddenField ID="ScrollBarsEnabled" runat="server" />
    <asp:HiddenField ID="ScrollButtonsEnabled" runat="server" />
    <asp:HiddenField ID="ScrollButtonsScrolling" runat="server" />
    <asp:HiddenField ID="IsSimpleTouchPanel" runat="server" />
    <asp:HiddenField ID="Tab2MenuEnabled" runat="server" />
    <asp:HiddenField ID="CurrentHousebaseGuid" runat="server" />
    <asp:HiddenField ID="CurrentRedirect" runat="server" />
    <asp:HiddenField ID="CurrentRedirectVisi" runat="server" />
    <asp:HiddenField ID="HiddenFieldSortTabsMainTab" runat="server" />
    <asp:HiddenField ID="HiddenFieldSortTabsOrder" runat="server" />
    <span id="SpanDebug" runat="server"></span>

    <%-- The icons are drawn by the style sheets, which are not in the tree: each shows its name instead. --%>
    <div id="altaVio_InfoBar">
        <div id="altaVio_InfoBar_Logo" runat="server">Logo</div>
        <div id="altaVio_InfoBar_IconMessage_New" runat="server">Message</div>
        <div id="altaVio_InfoBar_IconLanguage" runat="server"><span id="altaVio_IconLanguage_Language" runat="server"></span></div>
        <div id="altaVio_InfoBar_IconRefresh_New" runat="server">Refresh</div>
        <asp:Button ID="ButtonRefresh" runat="server" OnClick="ButtonRefreshClicked" style="display:none" />
        <div id="altaVio_InfoBar_IconSettings_New" runat="server">Settings</div>
        <div id="altaVio_InfoBar_IconCart" runat="server" style="display:none"><span id="altaVio_IconCart" runat="server">Cart</span></div>
        <asp:Button ID="ButtonShop" runat="server" OnClick="ButtonCheckOutClicked" style="display:none" />
        <div id="altaVio_InfoBar_IconSecurityAlert_New" runat="server"><i id="altaVio_InfoBar_IconSecurityAlert_New_Icon" runat="server"></i>Security</div>
        <div id="altaVio_InfoBar_IconLogout_New" runat="server">Logout</div>
        <asp:Button ID="ButtonLogout" runat="server" OnClick="ButtonLogoutClicked" style="display:none" />
        <asp:Button ID="ButtonSortTabs" runat="server" OnClick="SortTabsClicked" style="display:none" />
    </div>

    <div id="altaVio_Main_Menu_MenuElementsContainer" runat="server"></div>

    <div id="Star" runat="server"><div id="StarTabs" runat="server"></div></div>
    <div id="Topo" runat="server"><div id="TopoTabs" runat="server"></div>
        <div id="DivTopoPrg" runat="server"><uc:usercontrols_button_ascx ID="ButtonTopoSaveNewPositions" runat="server" /></div></div>
    <div id="Assist" runat="server"><div id="AssistTabs" runat="server"></div></div>
    <div id="Energy" runat="server"><div id="EnergyTabs" runat="server"></div></div>
    <div id="Panel" runat="server"><div id="PanelTabs" runat="server"></div>
        <div id="DivPanelPrg" runat="server"><uc:usercontrols_button_ascx ID="ButtonPanelSaveNewPositions" runat="server" /></div></div>
    <div id="Media" runat="server"><div id="MediaTabs" runat="server"></div>
        <div id="DivMediaPrg" runat="server"><uc:usercontrols_button_ascx ID="ButtonMediaSaveNewPositions" runat="server" /></div></div>
    <div id="Video" runat="server"><div id="VideoTabs" runat="server"></div>
        <div id="DivVideoPrg" runat="server"><uc:usercontrols_button_ascx ID="ButtonVideoSaveNewPositions" runat="server" /></div></div>
    <div id="Info" runat="server"><div id="InfoTabs" runat="server"></div>
        <div id="DivInfoPrg" runat="server"><uc:usercontrols_button_ascx ID="ButtonInfoSaveNewPositions" runat="server" /></div></div>
    <div id="Service" runat="server"><div id="ServiceTabs" runat="server"></div></div>

    <div id="body3" runat="server">
        <iframe id="Anzeige" runat="server" src="about:blank"></iframe>
        <iframe id="Anzeige2" runat="server" src="about:blank"></iframe>
        <div id="DivButtonUp" runat="server"><uc:usercontrols_button_ascx ID="ButtonUp" runat="server" /></div>
        <div id="DivButtonDown" runat="server"><uc:usercontrols_button_ascx ID="ButtonDown" runat="server" /></div>
    </div>
    <div id="body4" runat="server">
        <iframe id="SidePanel" runat="server" src="about:blank"></iframe>
    </div>
    <img id="AniamtedLoading" runat="server" src="~/Theme/Symbols/loading.gif" alt="" />
    <div id="DivWelcomeVersion9" runat="server">
        <uc:usercontrols_button_ascx ID="ButtonContinue" runat="server" OnClick="ButtonContinue_OnClick" />
    </div>
    <script type="text/javascript">
        // Without the style sheets the main menu's icons show nothing, and a menu entry with only an icon (or an
        // empty text) has no size: each shows its tab's or its page's name.
        (function () {
            var labels = document.querySelectorAll('.MainMenuElementLabel');
            for (var i = 0; i < labels.length; i++) {
                if (!labels[i].textContent.trim()) labels[i].textContent = labels[i].parentNode.querySelector('input').value;
            }
            var entries = document.querySelectorAll('.SubMenu_Element');
            for (var j = 0; j < entries.length; j++) {
                var url = entries[j].querySelector('input[name="Url"]'), text = entries[j].querySelector('.Text span');
                if (url && text && !entries[j].textContent.trim()) text.textContent = url.value.replace(/\.aspx.*$/i, '').replace(/.*\//, '');
            }
        })();
    </script>
</form>
</body>
</html>
