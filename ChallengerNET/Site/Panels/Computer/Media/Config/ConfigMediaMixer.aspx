<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Media_Config_ConfigMediaMixer" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowCustomParametersControl.ascx" TagPrefix="uc" TagName="ConfigRowCustomParametersControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%-- Plainest markup for 167's code-behind (no markup or generated class in the tree). --%>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabMixer" runat="server">
        <Content>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParameters" runat="server" />
            <uc:ConfigRowControl ID="ConfigRowInputsSelectable" runat="server" HasConfigSubRows="true">
                <Content>
                    <asp:PlaceHolder ID="PlaceHolderInputsSelectable" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowInputsMixable" runat="server" HasConfigSubRows="true">
                <Content>
                    <asp:PlaceHolder ID="PlaceHolderInputsMixable" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabInputOutput" runat="server">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderOutputs" runat="server" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabPrgs" runat="server">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderOutputPrgs" runat="server" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
</asp:Content>
