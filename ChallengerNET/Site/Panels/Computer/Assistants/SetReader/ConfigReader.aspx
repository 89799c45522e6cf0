<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetReader_ConfigReader" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowCustomParametersControl.ascx" TagPrefix="uc" TagName="ConfigRowCustomParametersControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagPrefix="uc" TagName="ConfigTabPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" ShowHouseBaseManagerStartStop="false" ShowAccAndSecStartStop="true" />
    <uc:ConfigTabControl ID="ConfigTabReader" runat="server" Tab="<%$ Resources:Resource, CONFIG_READER_TAB %>">
        <Content>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParameters" runat="server" ShowInfoIfNoCustomParamsExist="true" />
            <uc:ConfigRowControl ID="ConfigRowSyncType" runat="server" Title="<%$ Resources:Resource, CONFIG_READER_SYNCHRONIZE %>" Subtitle="">
                <Content>
                    <asp:Panel ID="ConfigRowSyncDescription" runat="server" style="float: left; font-size: x-small">
                        <asp:Label ID="ConfigRowSyncDescriptionLabel" runat="server" />
                    </asp:Panel>
                    <div style="float: right">
                        <uc:Button ID="ButtonSync" runat="server" Width="150" Height="40" TextSize="13" Text="<%$ Resources:Resource, CONFIG_READER_MANUAL_SYNCHRONIZE %>" OnClick="ButtonSyncClicked" />
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowSyncStatus" runat="server" Title="<%$ Resources:Resource, CONFIG_READER_STATUS %>" Subtitle="">
                <Content>
                    <div>
                        <asp:UpdatePanel ID="UpdatePanelStatus" runat="server" UpdateMode="Conditional">
                            <ContentTemplate>
                                <div style="float: left">
                                    <asp:Label ID="LabelStatus" runat="server" style="font-family: Courier New; font-size: small" />
                                </div>
                                <div style="float: right">
                                    <uc:Button ID="ButtonUpdate" runat="server" Symbol="tmi-refresh" Tooltip="<%$ Resources:Resource, BUTTON_UPDATE %>" OnClick="ButtonUpdateStatusClicked" />
                                </div>
                            </ContentTemplate>
                        </asp:UpdatePanel>
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRow1" runat="server" Title="<%$ Resources:Resource, CONFIG_READER_REDIRECT_TO_PERSONS %>" Subtitle="<%$ Resources:Resource, CONFIG_READER_REDIRECT_TO_PERSONS_DESC %>">
                <Content>
                    <div>
                        <div style="float: right">
                            <uc:Button ID="ButtonJumpToPersons" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Tooltip="" OnClick="ButtonJumpToPersons_OnClick" />
                        </div>
                    </div>
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabKeys" runat="server" Tab="<%$ Resources:Resource, CONFIG_READER_KEY_TAB %>">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderKeys" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowNewKey" runat="server" Title="<%$ Resources:Resource, CONFIG_READER_NEW_KEY %>" Subtitle="">
                <Content>
                    <div>
                        <div style="float: left; font-weight: bold">
                            <asp:TextBox ID="TextBoxNewKey" runat="server" Width="200px" />
                            <div style="padding: 5px">
                                <asp:Label ID="LabelError" runat="server" style="color: red" />
                            </div>
                        </div>
                        <div style="float: right">
                            <uc:Button ID="ButtonNewKey" runat="server" Width="150" Height="40" Text="<%$ Resources:Resource, BUTTON_CREATE %>" OnClick="ButtonNewKeyClicked" />
                        </div>
                    </div>
                    <asp:Button ID="ButtonRefreshKeys" runat="server" style="display: none" OnClick="ButtonRefreshKeysClicked" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
