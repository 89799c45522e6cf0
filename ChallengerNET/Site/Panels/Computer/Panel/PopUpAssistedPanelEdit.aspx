<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" Inherits="Panels_Computer_Panel_PopUpAssistedPanelEdit" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ColorChooserControl.ascx" TagPrefix="uc" TagName="ColorChooserControl" %>
<%@ Register Src="~/UserControls/Config/IconChooserControl.ascx" TagPrefix="uc" TagName="IconChooserControl" %>
<%-- Plainest markup for the assisted panel element editor (App_Code/PopUpAssistedPanelEdit.aspx.cs), with the rows
     and buttons of 051's generated class. --%>
<asp:Content ContentPlaceHolderID="title" runat="server">
    <asp:Label runat="server" Text="<%$ Resources:Resource, ASSISTANT_EDIT_ITEM %>" />
    <uc:Button ID="ButtonSwitchtoProfi" runat="server" Width="80" Text="<%$ Resources:Resource, BUTTON_PRO %>" Tooltip="<%$ Resources:Resource, CONFIG_PANEL_BUTTON_SWITCH_TO_PROFI_MODE %>" OnClick="ButtonGotoProfiMode" />
</asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
    <asp:UpdatePanel ID="DropDownUpdatePanel" runat="server">
        <ContentTemplate>
            <uc:ConfigRowControl ID="ConfigRowText" runat="server" Title="<%$ Resources:Resource, CONFIG_TEXT %>" Subtitle="<%$ Resources:Resource, CONFIG_PANEL_TEXT_DESC %>">
                <Content><asp:TextBox ID="TextBoxText" runat="server" Width="400px" /></Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowType" runat="server" Title="<%$ Resources:Resource, POPUP_DOROPDOWN_TYPE %>" Subtitle="<%$ Resources:Resource, POPUP_DOROPDOWN_TYPE_DESC %>">
                <Content><asp:DropDownList ID="DropDownTypes" runat="server" Width="400px" AutoPostBack="true" /></Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowWho" runat="server" Title="<%$ Resources:Resource, POPUP_DOROPDOWN_WHO %>" Subtitle="<%$ Resources:Resource, POPUP_DOROPDOWN_WHO_DESC %>">
                <Content><asp:DropDownList ID="DropDownWho" runat="server" Width="400px" AutoPostBack="true" /></Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowWhat" runat="server" Title="<%$ Resources:Resource, POPUP_DOROPDOWN_WHAT %>" Subtitle="<%$ Resources:Resource, POPUP_DOROPDOWN_WHAT_DESC %>">
                <Content><asp:DropDownList ID="DropDownWhat" runat="server" Width="400px" /></Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowFontStyle" runat="server" Title="<%$ Resources:Resource, CONFIG_PANEL_TEXT_STYLE %>">
                <Content>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_FONT_TYPE %>" />
                    <asp:DropDownList ID="FontTypeDropDown" runat="server">
                        <asp:ListItem Value="&quot;robotolight&quot;" Text="Roboto Light" />
                        <asp:ListItem Value="&quot;robotomedium&quot;" Text="Roboto Medium" />
                        <asp:ListItem Value="&quot;robotoregular&quot;" Text="Roboto Regular" />
                        <asp:ListItem Value="&quot;robotothin&quot;" Text="Roboto Thin" />
                        <asp:ListItem Value="&quot;Arial&quot;" Text="Arial" />
                        <asp:ListItem Value="&quot;Times New Roman&quot;" Text="Times New Roman" />
                        <asp:ListItem Value="&quot;Arial Narrow&quot;" Text="Arial Narrow" />
                        <asp:ListItem Value="&quot;Arial Rounded MT Bold&quot;" Text="Arial Rounded MT Bold" />
                        <asp:ListItem Value="&quot;Courier&quot;" Text="Courier " />
                        <asp:ListItem Value="&quot;Comic Sans MS&quot;" Text="Comic Sans MS" />
                        <asp:ListItem Value="&quot;Bauhaus 93&quot;" Text="Bauhaus 93" />
                        <asp:ListItem Value="&quot;Lucida Sans&quot;" Text="Lucida Sans" />
                        <asp:ListItem Value="&quot;Lucida Console&quot;" Text="Lucida Console" />
                        <asp:ListItem Value="&quot;Microsoft Sans Serif&quot;" Text="Microsoft Sans Serif" />
                        <asp:ListItem Value="&quot;Modern&quot;" Text="Modern" />
                        <asp:ListItem Value="&quot;OCR A Extended&quot;" Text="OCR A Extended" />
                        <asp:ListItem Value="&quot;Script&quot;" Text="Script" />
                        <asp:ListItem Value="&quot;Tw Cen MT&quot;" Text="Tw Cen MT" />
                        <asp:ListItem Value="&quot;Verdana&quot;" Text="Verdana" />
                        <asp:ListItem Value="&quot;White Rabbit&quot;" Text="White Rabbit" />
                        <asp:ListItem Value="&quot;Webdings&quot;" Text="Webdings" />
                    </asp:DropDownList>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_SIZE %>" />:
                    <asp:TextBox ID="FontSizeTextBox" runat="server" Width="50px" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowFontColor" runat="server" Title="<%$ Resources:Resource, CONFIG_PANEL_FONT_COLOR %>">
                <Content><uc:ColorChooserControl ID="ColorChooserFont" runat="server" /></Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowBackgroundColor" runat="server" Title="<%$ Resources:Resource, CONFIG_PANEL_BACKGROUND_COLOR %>">
                <Content><uc:ColorChooserControl ID="ColorChooserBackGround" runat="server" /></Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPressedColor" runat="server" Title="<%$ Resources:Resource, CONFIG_PANEL_BACKGROUND_COLOR %>" Subtitle="<%$ Resources:Resource, CONFIG_PANEL_PRESSED %>">
                <Content><uc:ColorChooserControl ID="ColorChooserPressedBackGround" runat="server" /></Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPressedFontColor" runat="server" Title="<%$ Resources:Resource, FONT_COLOR %>" Subtitle="<%$ Resources:Resource, CONFIG_PANEL_PRESSED %>">
                <Content><uc:ColorChooserControl ID="ColorChooserPressedFont" runat="server" /></Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowIconChooser" runat="server" Title="<%$ Resources:Resource, IMAGE %>">
                <Content><uc:IconChooserControl ID="ImageChooser" runat="server" /></Content>
            </uc:ConfigRowControl>
        </ContentTemplate>
    </asp:UpdatePanel>
    <div>
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PANEL_SWITCH_TO_PROFI_FOR_MORE_OPTIONS %>" />
        <uc:Button ID="ButtonlargeSwitchToProfi" runat="server" Width="200" Text="<%$ Resources:Resource, BUTTON_SWITCH_TO_PREFESSIONAL_MODE %>" Tooltip="<%$ Resources:Resource, CONFIG_PANEL_BUTTON_SWITCH_TO_PROFI_MODE %>" OnClick="ButtonGotoProfiMode" />
    </div>
    <div style="position:absolute;bottom:10px;right:230px">
        <uc:Button ID="ButtonDelete" runat="server" Color="Red" Width="105" Text="<%$ Resources:Resource, BUTTON_DELETE %>" Tooltip="<%$ Resources:Resource, BUTTON_DELETE_PANEL_ELEMENT_TOOLTIP %>" OnClick="ButtonDelete_OnClick" />
    </div>
    <div style="position:absolute;bottom:10px;right:120px">
        <uc:Button ID="ButtonSave" runat="server" Color="Green" Width="105" Text="<%$ Resources:Resource, BUTTON_SAVE %>" Tooltip="<%$ Resources:Resource, BUTTON_SAVE_AND_CLOSE_TOOLTIP %>" OnClick="ButtonSaveClicked" />
    </div>
    <div style="position:absolute;bottom:10px;right:10px">
        <uc:Button ID="ButtonClose" runat="server" Width="105" OnClientClick="parent.hideContentBlocked();parent.hideMainPopUp();" Text="<%$ Resources:Resource, BUTTON_CLOSE %>" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
    </div>
</asp:Content>
