<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigFunctionProfile.aspx.cs" Inherits="Panels_Computer_Assistants_FunctionProfile_ConfigFunctionProfile" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowBoolControl.ascx" TagPrefix="uc" TagName="ConfigRowBoolControl" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">
    <asp:PlaceHolder ID="PlaceHolderConfigTabs" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabFunctionProfile" runat="server" Tab="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_TAB %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowMap" runat="server" Title="<%$ Resources:Resource, BUILDING_SECTION %>">
                <Content>
                    <asp:ListBox ID="ListBoxMap" runat="server" Width="200px" Rows="1" SelectionMode="Single" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowRoom" runat="server" Title="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_ROOM %>">
                <Content>
                    <asp:TextBox ID="TextBoxRoom" runat="server" Width="200px" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowGroup" runat="server" Title="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_GROUP %>">
                <Content>
                    <asp:TextBox ID="TextBoxGroup" runat="server" Width="200px" />
                </Content>
            </uc:ConfigRowControl>
            <span id="SpanConfigRowBool" runat="server">
                <uc:ConfigRowBoolControl ID="ConfigRowBoolAutoOff" runat="server" UseProfiles="AutoOff" Title="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_ENERGY_SAVING %>" Subtitle="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_ENERGY_SAVING_DESC %>" />
                <uc:ConfigRowBoolControl ID="ConfigRowBoolOffOnLeave" runat="server" UseProfiles="OffOnLeave" Title="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_OFF_AWAY %>" Subtitle="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_OFF_AWAY_DESC %>" />
                <uc:ConfigRowBoolControl ID="ConfigRowBoolOffOnSleep" runat="server" UseProfiles="OffOnSleep" Title="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_OFF_BED %>" Subtitle="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_OFF_BED_DESC %>" />
                <uc:ConfigRowBoolControl ID="ConfigRowBoolAttendSim" runat="server" UseProfiles="AttendSim" Title="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_ATTEND_SIM %>" Subtitle="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_ATTEND_SIM_DESC %>" />
                <uc:ConfigRowBoolControl ID="ConfigRowBoolMainSwitchOff" runat="server" UseProfiles="MainSwitchOff" Title="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_MAIN_SWITCH %>" Subtitle="<%$ Resources:Resource, CONFIG_FUNCTION_PROFILE_MAIN_SWITCH_DESC %>" />
            </span>
        </Content>
    </uc:ConfigTabControl>
</asp:Content>
