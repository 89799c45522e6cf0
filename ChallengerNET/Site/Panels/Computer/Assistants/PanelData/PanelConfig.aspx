<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_PanelData_PanelConfig" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- The plainest markup 053's PanelConfig.aspx.cs needs: the terminal list and its buttons, the rows the code
     shows and hides, and the fields it reads and saves (list values as the page's generated class gives them). --%>
<html>
<head runat="server"><title></title>
    <%-- The scripts its generated class (053) loads: jQuery, altavio.js and jscolor, whose init the page calls. --%>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js") %>"></script>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>"></script>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/jscolor/jscolor.js?rev16382") %>"></script>
</head>
<body>
<form id="form" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server" />
    <asp:HiddenField ID="IsPdaMode" runat="server" />
    <asp:Label ID="Titel" runat="server" />
    <table>
        <tr id="tr_choosepanel" runat="server"><td><asp:ListBox ID="ListBoxPanel" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxPanel_SelectedIndexChanged"></asp:ListBox>
            <uc:Button ID="ButtonSelectPanel" runat="server" OnClick="ButtonSelectPanelClicked" />
            <uc:Button ID="ButtonDeletePanel" runat="server" Color="Red" OnClick="ButtonDeletePanelClicked" /></td></tr>
        <tr id="tr_description" runat="server"><td><asp:TextBox ID="TextBoxDescription" runat="server" /></td></tr>
        <tr id="tr_language" runat="server"><td><asp:ListBox ID="ListBoxLanguage" runat="server" Rows="1"></asp:ListBox></td></tr>
        <tr id="tr_scrolling" runat="server"><td><asp:ListBox ID="ListBoxScrolling" runat="server" Rows="1"><asp:ListItem Value="0" /><asp:ListItem Value="1" /><asp:ListItem Value="2" /></asp:ListBox> <asp:TextBox ID="TextBoxScrollbarColor" runat="server" Width="80px" class="color" /> <asp:TextBox ID="TextBoxScrollbuttonsScrolling" runat="server" /></td></tr>
        <tr id="tr_panel_grid" runat="server"><td><asp:TextBox ID="TextBoxGridSizeMove" runat="server" /> <asp:TextBox ID="TextBoxGridSizeResize" runat="server" /></td></tr>
        <tr id="tr_fixed_view" runat="server"><td><asp:ListBox ID="ListBoxFixedView" runat="server" Rows="1"></asp:ListBox> <asp:Label ID="LabelFixedViewUrl" runat="server" /></td></tr>
        <tr id="tr_sidepanel" runat="server"><td><asp:ListBox ID="ListBoxSidePanel" runat="server" Rows="1"></asp:ListBox> <asp:TextBox ID="TextBoxSidePanelMinSize" runat="server" /> <asp:TextBox ID="TextBoxSidePanelMaxSize" runat="server" /></td></tr>
        <tr id="tr_touchpanel" runat="server"><td><asp:CheckBox ID="CheckBoxIsSimpleTouchpanel" runat="server" /></td></tr>
        <tr id="tr_clock" runat="server"><td><asp:ListBox ID="ListBoxClockDateFormat" runat="server" Rows="1"><asp:ListItem Value="" /><asp:ListItem Value="dddd, d. mmmm yyyy" /><asp:ListItem Value="ddd, d. mmmm yyyy" /><asp:ListItem Value="ddd, d. mmm yyyy" /><asp:ListItem Value="d. mmmm yyyy" /><asp:ListItem Value="d. mmm yyyy" /><asp:ListItem Value="dd.mm.yyyy" /></asp:ListBox> <asp:ListBox ID="ListBoxClockTimeFormat" runat="server" Rows="1"><asp:ListItem Value="" /><asp:ListItem Value="HH:MM:ss" /><asp:ListItem Value="HH:MM" /></asp:ListBox></td></tr>
        <tr id="tr_media_entries" runat="server"><td><asp:TextBox ID="TextBoxMediaMaxEntries" runat="server" /></td></tr>
        <tr id="tr_background" runat="server"><td><asp:CheckBox ID="CheckBoxBackgroundHideGrid" runat="server" /></td></tr>
        <tr id="tr_map" runat="server"><td><asp:ListBox ID="ListBoxTopoDisplayMode" runat="server" Rows="1"></asp:ListBox> <asp:CheckBox ID="CheckBoxFlipHorizontal" runat="server" /> <asp:CheckBox ID="CheckBoxFlipVertical" runat="server" /></td></tr>
        <tr id="tr_topo_zoom_mode" runat="server"><td><asp:ListBox ID="ListBoxZoomMode" runat="server" Rows="1"></asp:ListBox></td></tr>
        <tr id="tr_advanced_header" runat="server"><td></td></tr>
        <tr id="tr_advanced" runat="server"><td><asp:TextBox ID="TextBoxUrl1" runat="server" /> <asp:TextBox ID="TextBoxUrl2" runat="server" /> <asp:TextBox ID="TextBoxUrl3" runat="server" /> <asp:TextBox ID="TextBoxUrl4" runat="server" /> <asp:TextBox ID="TextBoxUrl5" runat="server" /> <asp:TextBox ID="TextBoxUrl6" runat="server" /> <asp:TextBox ID="TextBoxUrl7" runat="server" /> <asp:TextBox ID="TextBoxUrl8" runat="server" /> <asp:TextBox ID="TextBoxUrl9" runat="server" /></td></tr>
        <tr id="tr_advanced_autoboot" runat="server"><td><asp:ListBox ID="ListBoxAutoBoot" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox> <asp:CheckBox ID="CheckBoxAutoBootSunday" runat="server" /> <asp:CheckBox ID="CheckBoxAutoBootMonday" runat="server" /> <asp:CheckBox ID="CheckBoxAutoBootTuesday" runat="server" /> <asp:CheckBox ID="CheckBoxAutoBootWednesday" runat="server" /> <asp:CheckBox ID="CheckBoxAutoBootThursday" runat="server" /> <asp:CheckBox ID="CheckBoxAutoBootFriday" runat="server" /> <asp:CheckBox ID="CheckBoxAutoBootSaturday" runat="server" /> <asp:TextBox ID="TextBoxAutoBootHour" runat="server" /> <asp:TextBox ID="TextBoxAutoBootMaxMemo" runat="server" /> <asp:TextBox ID="TextBoxAutoBootMaxCpu" runat="server" /></td></tr>
        <tr id="tr_advanced_features" runat="server"><td><asp:ListBox ID="ListBoxFeatureMap" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox> <asp:ListBox ID="ListBoxFeatureAssitants" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox> <asp:ListBox ID="ListBoxFeatureEnergy" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox> <asp:ListBox ID="ListBoxFeaturePanels" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox> <asp:ListBox ID="ListBoxFeatureMediaAudio" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox> <asp:ListBox ID="ListBoxFeatureMediaVideo" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox> <asp:ListBox ID="ListBoxFeatureInformation" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox> <asp:ListBox ID="ListBoxFeatureService" runat="server" Rows="1"><asp:ListItem Value="true" /><asp:ListItem Value="false" /></asp:ListBox></td></tr>
        <tr id="tr_advanced_links" runat="server"><td></td></tr>
        <tr id="tr_advanced_security" runat="server"><td><asp:ListBox ID="ListBoxSecurityFromLevel" runat="server" Rows="1"><asp:ListItem Value="0" /><asp:ListItem Value="1" /><asp:ListItem Value="2" /><asp:ListItem Value="3" /><asp:ListItem Value="4" /><asp:ListItem Value="5" /><asp:ListItem Value="6" /><asp:ListItem Value="7" /><asp:ListItem Value="8" /><asp:ListItem Value="9" /></asp:ListBox> <asp:ListBox ID="ListBoxSecurityToLevel" runat="server" Rows="1"><asp:ListItem Value="0" /><asp:ListItem Value="1" /><asp:ListItem Value="2" /><asp:ListItem Value="3" /><asp:ListItem Value="4" /><asp:ListItem Value="5" /><asp:ListItem Value="6" /><asp:ListItem Value="7" /><asp:ListItem Value="8" /><asp:ListItem Value="9" /></asp:ListBox> <asp:Literal ID="LiteralActUserLevel" runat="server" /></td></tr>
        <tr id="tr_advanced_voip" runat="server"><td><asp:TextBox ID="TextBoxPhoneDomain" runat="server" /> <asp:TextBox ID="TextBoxPhoneNumber" runat="server" /> <asp:TextBox ID="TextBoxPhoneUser" runat="server" /> <asp:TextBox ID="TextBoxPhonePassword" runat="server" /></td></tr>
    </table>
    <uc:Button ID="ButtonReset" runat="server" OnClick="ButtonResetClicked" />
    <uc:Button ID="ButtonSave" runat="server" Color="Green" OnClick="ButtonSaveClicked" />
</form>
</body>
</html>
