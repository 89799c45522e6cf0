<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigPanelInputOutput.aspx.cs" Inherits="Panels_Computer_Assistants_IADisplays_ConfigPanelInputOutput" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowCustomParametersControl.ascx" TagPrefix="uc" TagName="ConfigRowCustomParametersControl" %>
<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabControl ID="ConfigTabGeneral" runat="server" Tab="<%$ Resources:Resource, CONFIG_TAB_GENERAL %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowDescription" runat="server" Title="<%$ Resources:Resource, DESCRIPTION %>">
                <Content>
                    <asp:TextBox ID="TextBoxDescription" runat="server" Width="400px" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParameters" runat="server" />
        </Content>
    </uc:ConfigTabControl>
    <asp:PlaceHolder ID="PlaceHolderTabs" runat="server" />
</asp:Content>
