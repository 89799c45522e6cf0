<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigDeviceControl.aspx.cs" Inherits="Panels_Computer_Assistants_DeviceControl_ConfigDeviceControl" %>

<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagName="ConfigTabCommonControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagName="ConfigTabPrgControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagName="ConfigTabInterfaceControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigRowCustomParametersControl.ascx" TagName="ConfigRowCustomParametersControl" TagPrefix="uc" %>

<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" ShowMediaManagerStartStop="true" />
    <uc:ConfigTabControl ID="ConfigTabDeviceControl" runat="server" Tab="<%$ Resources:Resource, HOUSEBASE_TYPE_DEVICE_CONTROL_SHORT %>">
        <Content>
            <uc:ConfigRowCustomParametersControl ID="ConfigRowCustomParameters" runat="server" ShowInfoIfNoCustomParamsExist="true" />
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
</asp:Content>
