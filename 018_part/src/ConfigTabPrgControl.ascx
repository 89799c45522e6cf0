<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigTabPrgControl.ascx.cs" Inherits="UserControls_Config_ConfigTabPrg" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTab" %>
<%@ Register Src="~/UserControls/Config/ConfigRowCustomPrgsControl.ascx" TagPrefix="uc" TagName="ConfigRowCustomPrgs" %><uc:ConfigTab ID="ConfigTabPrg" runat="server" Tab="<%$ Resources:Resource, CONFIG_PROGRAM_TAB %>" Title="<%$ Resources:Resource, CONFIG_PROGRAM_SETTINGS %>">
    <Content>
        <uc:ConfigRowCustomPrgs ID="ConfigRowPrgs" runat="server" />
    </Content>
</uc:ConfigTab>
