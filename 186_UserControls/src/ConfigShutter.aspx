<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigShutter.aspx.cs" Inherits="Panels_Computer_Assistants_SetStoren_ConfigShutter" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/FloatControl.ascx" TagPrefix="uc" TagName="FloatControl" %>
<%@ Register Src="~/UserControls/Config/IntegerControl.ascx" TagPrefix="uc" TagName="IntegerControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagPrefix="uc" TagName="ConfigTabPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabWeather.ascx" TagPrefix="uc" TagName="ConfigTabWeather" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabShare.ascx" TagPrefix="uc" TagName="ConfigTabShare" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>

<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabShutter" runat="server" Tab="<%$ Resources:Resource, CONFIG_SHUTTER_TAB %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowShutterType" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_TYPE %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_TYPE_DESC %>">
                <Content>
                    <div>
                        <div style="float:left;font-weight:bold">
                            <asp:TextBox ID="LiteralShutterType" runat="server" ReadOnly="true" />
                        </div>
                        <div id="DivButtonChangeShutterType" runat="server" style="float:right">
                            <asp:UpdatePanel ID="UpdatePanelChangeShutterType" runat="server">
                                <ContentTemplate>
                                    <uc:Button ID="ButtonChangeShutterType" runat="server" Width="150" Height="40" Text="<%$ Resources:Resource, BUTTON_CHANGE_SHUTTER_TYPE %>" OnClick="ButtonChangeShutterTypeClicked" />
                                </ContentTemplate>
                            </asp:UpdatePanel>
                        </div>
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowHeight" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_HEIGHT %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_HEIGHT_DESC %>">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowHeighEnabled" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_HEIGHT_VISIBLE_IN_POPUP %>">
                        <Content>
                            <uc:BoolControl ID="BoolHeightEnabled" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowClosePopUpOnUpStopDown" runat="server" IsLastSubRow="true" Title="<%$ Resources:Resource, CONFIG_SHUTTER_CLOSE_POPUP_ON_CHANGE %>">
                        <Content>
                            <uc:BoolControl ID="BoolClosePopUpOnUpStopDown" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowLamPos" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS_DESC %>">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowLamPosEnabled" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS_VISIBLE_IN_POPUP %>">
                        <Content>
                            <uc:BoolControl ID="BoolLamPosEnabled" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowLamPos180" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS_TILTABLE %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS_TILTABLE_DESXC %>">
                        <Content>
                            <uc:BoolControl ID="BoolLamPos180" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowLamPosManual" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS_MANUAL %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS_MANUAL_DESC %>">
                        <Content>
                            <uc:BoolControl ID="BoolLamPosManual" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowLamPosDownTilt" runat="server" Subtitle="" IsLastSubRow="true" Title="<%$ Resources:Resource, CONFIG_SHUTTER_DOWN_TILT_VISIBLE %>">
                        <Content>
                            <uc:BoolControl ID="BoolLamPosDownTilt" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowDirChange" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_DIRECTION %>">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowDirChange" runat="server" IsLastSubRow="true" Title="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS_SWITCH_DIRECTION %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_BLINDS_SWITCH_DIRECTION_DESC %>">
                        <Content>
                            <uc:BoolControl ID="BoolChangeDir" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowTime" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_SHUTTER_TIME %>">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowTimeToHeightUp" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_UP %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_UP_DESC %>">
                        <Content>
                            <uc:FloatControl ID="FloatTimeToHeightUp" runat="server" Unit="s" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowTimeToHeightDn" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_DOWN %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_DOWN_DESC %>">
                        <Content>
                            <uc:FloatControl ID="FloatTimeToHeightDn" runat="server" Unit="s" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowTimeToLamPosUp" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_BLINDS_UP %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_BLINDS_UP_DESC %>">
                        <Content>
                            <uc:FloatControl ID="FloatTimeToLamPosUp" runat="server" Unit="s" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowTimeToLamPosDn" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_BLINDS_DOWN %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_BLINDS_DOWN_DESC %>">
                        <Content>
                            <uc:FloatControl ID="FloatTimeToLamPosDn" runat="server" Unit="s" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowChangeDirTimeInMs" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_COOLDOWN %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_COOLDOWN_DESC %>">
                        <Content>
                            <uc:IntegerControl ID="IntChangeDirTimeInMs" runat="server" DefaultValue="1000" Unit="ms" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowDelayTimeInMs" runat="server" Title="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_DELAY %>" Subtitle="<%$ Resources:Resource, CONFIG_SHUTTER_TIME_DELAY_DESC %>">
                        <Content>
                            <uc:IntegerControl ID="IntDelayTimeInMs" runat="server" DefaultValue="0" Unit="ms" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>

            <uc:ConfigRowControl ID="ConfigRowCentralFunction" runat="server" Title="<%$ Resources:Resource, CONFIG_CENTRAL_FUNCTION_TITLE %>">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowGroupAll" runat="server" IsLastSubRow="true" Title="<%$ Resources:Resource, CONFIG_CENTRAL_FUNCTION_GROUPALL %>" Subtitle="<%$ Resources:Resource, CONFIG_CENTRAL_FUNCTION_GROUPALL_DESC %>">
                        <Content>
                            <uc:BoolControl ID="BoolGroupAll" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>

            <uc:ConfigRowControl ID="ConfigRowLocalFunction" runat="server" Title="<%$ Resources:Resource, CONFIG_PROFIMODE_TITLE %>">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowLocal" runat="server" IsLastSubRow="true" Title="<%$ Resources:Resource, CONFIG_LOCAL_FUNCTION_ENABLED %>" Subtitle="<%$ Resources:Resource, CONFIG_LOCAL_FUNCTION_ENABLED_DESC %>">
                        <Content>
                            <uc:BoolControl ID="BoolLocal" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>

        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabWeather ID="ConfigTabWeather" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabShare ID="ConfigTabShare" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
