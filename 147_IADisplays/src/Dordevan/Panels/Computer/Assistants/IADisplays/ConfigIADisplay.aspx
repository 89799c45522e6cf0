<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_IADisplays_ConfigIADisplay" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowCustomParametersControl.ascx" TagPrefix="uc" TagName="ConfigRowCustomParametersControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagPrefix="uc" TagName="ConfigTabPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabDisplay" runat="server" Tab="<%$ Resources:Resource, CONFIG_IADISPLAY_TAB %>">
        <Content>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParameters" runat="server" ShowInfoIfNoCustomParamsExist="true" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabPanels" runat="server" Tab="<%$ Resources:Resource, PANELS %>">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderPanels" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowAddPanel" runat="server" Title="<%$ Resources:Resource, CONFIG_IADISPLAY_PANELS_NEW %>">
                <Content>
                    <div style="float:right">
                        <uc:Button ID="ButtonCreateNewPanel" runat="server" Width="180" Height="40" Color="Green" Text="<%$ Resources:Resource, CONFIG_CREATE_NEW_PANEL %>" OnClick="ButtonCreateNewPanelClicked" />
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <asp:Button ID="ButtonRefreshPanels" runat="server" style="display:none" OnClick="ButtonRefreshPanelsClicked" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabInputs" runat="server" Tab="<%$ Resources:Resource, INPUTS %>">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderInputs" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowAddInput" runat="server" Title="<%$ Resources:Resource, CONFIG_IADISPLAY_INPUTS_NEW %>">
                <Content>
                    <div style="float:right">
                        <uc:Button ID="ButtonCreateNewInput" runat="server" Width="180" Height="40" Color="Green" Text="<%$ Resources:Resource, CONFIG_IADISPLAY_INPUTS_BUTTON_CREATE %>" OnClick="ButtonCreateNewInputClicked" />
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <asp:Button ID="ButtonRefreshInputs" runat="server" style="display:none" OnClick="ButtonRefreshInputsClicked" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabOutputs" runat="server" Tab="<%$ Resources:Resource, CONFIG_IADISPLAY_OUTPUTS_TAB %>">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderOutputs" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowAddOutput" runat="server" Title="<%$ Resources:Resource, CONFIG_IADISPLAY_OUTPUTS_NEW %>">
                <Content>
                    <div style="float:right">
                        <uc:Button ID="ButtonCreateNewOutput" runat="server" Width="180" Height="40" Color="Green" Text="<%$ Resources:Resource, CONFIG_IADISPLAY_OUTPUTS_BUTTON_CREATE %>" OnClick="ButtonCreateNewOutputClicked" />
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <asp:Button ID="ButtonRefreshOutputs" runat="server" style="display:none" OnClick="ButtonRefreshOutputsClicked" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabScreenSaver" runat="server" Tab="<%$ Resources:Resource, CONFIG_IADISPLAY_SCREENSAVER_TAB %>">
        <Content>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParametersScreenSaver" runat="server" ShowInfoIfNoCustomParamsExist="true" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
