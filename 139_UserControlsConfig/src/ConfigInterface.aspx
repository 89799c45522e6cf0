<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigInterface.aspx.cs" Inherits="Panels_Computer_Assistants_Interface_ConfigInterface" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabCommon" Src="~/UserControls/Config/ConfigTabCommonControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTab" Src="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigRow" Src="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="KnxConnection" Src="~/UserControls/Config/KnxConnectionControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigRowCustomParameters" Src="~/UserControls/Config/ConfigRowCustomParametersControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="Button" Src="~/UserControls/Button.ascx" %>
<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommon ID="ConfigTabCommon" runat="server" HideDuplicate="true" />
    <uc:ConfigTab ID="ConfigTabInterface" runat="server" Tab="<%$ Resources:Resource, INTERFACE %>">
        <Content>
            <uc:ConfigRow ID="ConfigRowSync" runat="server" Title="<%$ Resources:Resource, CONFIG_INTERFACE_SYNC_ON_STARTUP %>">
                <Content>
                    <asp:ListBox ID="ListBoxSync" runat="server" Rows="1" SelectionMode="Single" Width="150px">
                        <asp:ListItem Value="0" Text="<%$ Resources:Resource, CONFIG_INTERFACE_CHOICE_NONE %>" />
                    </asp:ListBox>
                </Content>
            </uc:ConfigRow>
            <uc:ConfigRow ID="ConfigRowKnx" runat="server" Title="<%$ Resources:Resource, CONFIG_INTERFACE_KNX_CONNECTION %>">
                <Content>
                    <uc:KnxConnection ID="KnxConnection" runat="server" />
                </Content>
            </uc:ConfigRow>
            <uc:ConfigRowCustomParameters ID="ConfigRowCustomParameters" runat="server" ShowInfoIfNoCustomParamsExist="true" />
        </Content>
    </uc:ConfigTab>
    <uc:ConfigTab ID="ConfigTabDirectGateway" runat="server" Tab="<%$ Resources:Resource, CONFIG_INTERFACE_DIRECT_GATEWAY_TAB %>">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderDirectGateway" runat="server" />
            <uc:ConfigRow ID="ConfigRowCreateDirectGateway" runat="server" Title="<%$ Resources:Resource, CONFIG_INTERFACE_DIRECT_GATEWAY_NEW %>" Subtitle="<%$ Resources:Resource, CONFIG_INTERFACE_DIRECT_GATEWAY_NEW_DESC %>">
                <Content>
                    <asp:TextBox ID="TextBoxNewPrg" runat="server" />
                    <div style="float:right">
                        <uc:Button ID="ButtonCreateDirectGateway" runat="server" Width="100" Height="40" Text="<%$ Resources:Resource, BUTTON_CREATE %>" OnClick="ButtonCreateDirectGateway_OnClick" />
                    </div>
                </Content>
            </uc:ConfigRow>
        </Content>
    </uc:ConfigTab>
    
</asp:Content>
