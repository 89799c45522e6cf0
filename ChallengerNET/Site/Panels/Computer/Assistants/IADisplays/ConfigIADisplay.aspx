<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_IADisplays_ConfigIADisplay" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowCustomParametersControl.ascx" TagPrefix="uc" TagName="ConfigRowCustomParametersControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagPrefix="uc" TagName="ConfigTabPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<%-- Plainest markup for 147's code-behind and designer file (no markup or generated class in the tree). --%>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabDisplay" runat="server">
        <Content>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParameters" runat="server" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabPanels" runat="server">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderPanels" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowAddPanel" runat="server">
                <Content>
                    <uc:Button ID="ButtonCreateNewPanel" runat="server" OnClick="ButtonCreateNewPanelClicked" />
                    <asp:Button ID="ButtonRefreshPanels" runat="server" OnClick="ButtonRefreshPanelsClicked" style="display:none" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabInputs" runat="server">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderInputs" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowAddInput" runat="server">
                <Content>
                    <uc:Button ID="ButtonCreateNewInput" runat="server" OnClick="ButtonCreateNewInputClicked" />
                    <asp:Button ID="ButtonRefreshInputs" runat="server" OnClick="ButtonRefreshInputsClicked" style="display:none" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabOutputs" runat="server">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderOutputs" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowAddOutput" runat="server">
                <Content>
                    <uc:Button ID="ButtonCreateNewOutput" runat="server" OnClick="ButtonCreateNewOutputClicked" />
                    <asp:Button ID="ButtonRefreshOutputs" runat="server" OnClick="ButtonRefreshOutputsClicked" style="display:none" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabScreenSaver" runat="server">
        <Content>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParametersScreenSaver" runat="server" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
