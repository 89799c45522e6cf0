<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels.Computer.Assistants.SetDetector.Panels_Computer_Assistants_SetDetector_ConfigDetector" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/ConnectToAlarmZoneControl.ascx" TagPrefix="uc" TagName="ConnectToAlarmZoneControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagPrefix="uc" TagName="ConfigTabPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabDetector" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowInvert" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolInvert" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowAlarmZones" runat="server">
                <Content>
                    <uc:ConnectToAlarmZoneControl ID="ConnectToAlarmZone" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowInputMode" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxInputMode" runat="server" Width="200px" Rows="1" SelectionMode="Single" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
