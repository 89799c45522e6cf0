<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigAlarm.aspx.cs" Inherits="Panels_Computer_Assistants_SetAlarm_ConfigAlarm" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabCommonControl" Src="~/UserControls/Config/ConfigTabCommonControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabControl" Src="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigRowControl" Src="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigSubRowControl" Src="~/UserControls/Config/ConfigSubRowControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="BoolControl" Src="~/UserControls/Config/BoolControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConnectToAlarmZoneControl" Src="~/UserControls/Config/ConnectToAlarmZoneControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabPositionControl" Src="~/UserControls/Config/ConfigTabPositionControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabVisualisationControl" Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabPrgControl" Src="~/UserControls/Config/ConfigTabPrgControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabInterfaceControl" Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" %>
<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabAlarm" runat="server" Tab="<%$ Resources:Resource, CONFIG_ALARM %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowMode" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_ALARM_MODE %>">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowAlarm1Mode" runat="server" Title="<%$ Resources:Resource, CONFIG_ALARM_1 %>">
                        <Content>
                            <uc:BoolControl ID="BoolAlarm1Mode" runat="server" OnWidth="120" OnTextSize="12" OffWidth="120" OffTextSize="12" OnText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_CLOSED %>" OffText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_OPEN %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowAlarm2Mode" runat="server" Title="<%$ Resources:Resource, CONFIG_ALARM_2 %>">
                        <Content>
                            <uc:BoolControl ID="BoolAlarm2Mode" runat="server" OnWidth="120" OnTextSize="12" OffWidth="120" OffTextSize="12" OnText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_CLOSED %>" OffText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_OPEN %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowSabotageMode" runat="server" Title="<%$ Resources:Resource, CONFIG_ALARM_SABOTAGE %>">
                        <Content>
                            <uc:BoolControl ID="BoolSabotageMode" runat="server" OnWidth="120" OnTextSize="12" OffWidth="120" OffTextSize="12" OnText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_CLOSED %>" OffText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_OPEN %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowTechAlarmMode" runat="server" Title="<%$ Resources:Resource, CONFIG_ALARM_TECHNICAL %>">
                        <Content>
                            <uc:BoolControl ID="BoolTechAlarmMode" runat="server" OnWidth="120" OnTextSize="12" OffWidth="120" OffTextSize="12" OnText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_CLOSED %>" OffText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_OPEN %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowTriggerMode" runat="server" Title="<%$ Resources:Resource, CONFIG_ALARM %>">
                        <Content>
                            <uc:BoolControl ID="BoolTriggerMode" runat="server" OnWidth="120" OnTextSize="12" OffWidth="120" OffTextSize="12" OnText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_CLOSED %>" OffText="<%$ Resources:Resource, CONFIG_ALARM_NORMAL_OPEN %>" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowAlarmZones" runat="server" Title="<%$ Resources:Resource, CONFIG_ALARM_ZONES %>" Subtitle="<%$ Resources:Resource, CONFIG_ALARM_ZONES_DESC %>">
                <Content>
                    <div id="DivAlarmZoneAlarm" runat="server">
                        <uc:ConnectToAlarmZoneControl ID="ConnectToAlarmZoneAlarm" runat="server" AlarmMode="Alarm" />
                        <div style="clear:both;height:5px"></div>
                        <div class="divline"  />
                    </div>
                    <div id="DivAlarmZoneAlarm1" runat="server" style="padding-bottom:10px">
                        <uc:ConnectToAlarmZoneControl ID="ConnectToAlarmZoneAlarm1" runat="server" AlarmMode="Alarm1" />
                        <div style="clear:both;height:5px"></div>
                        <div class="divline" />
                    </div>
                    <div id="DivAlarmZoneAlarm2" runat="server">
                        <uc:ConnectToAlarmZoneControl ID="ConnectToAlarmZoneAlarm2" runat="server" AlarmMode="Alarm2" />
                        <div style="clear:both;height:5px"></div>
                        <div class="divline" />
                    </div>
                    <div id="DivAlarmZoneSabotage" runat="server">
                        <uc:ConnectToAlarmZoneControl ID="ConnectToAlarmZoneSabotage" runat="server" AlarmMode="Sabotage" />
                        <div style="clear:both;height:5px"></div>
                        <div class="divline" />
                    </div>
                    <div id="DivAlarmZoneTechAlarm" runat="server">
                        <uc:ConnectToAlarmZoneControl ID="ConnectToAlarmZoneTechAlarm" runat="server" AlarmMode="TechAlarm" />
                        <div style="clear:both;height:5px"></div>
                        <div class="divline"  />
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowAutoReset" runat="server" Title="<%$ Resources:Resource, CONFIG_ALARM_AUTO_RESET %>" Subtitle="<%$ Resources:Resource, CONFIG_ALARM_AUTO_RESET_DESC2 %>">
                <Content>
                    <asp:TextBox ID="AutoResetTextBox" runat="server" Width="50px"></asp:TextBox> <asp:Label runat="server" Text="<%$ Resources:Resource, SECONDS %>"></asp:Label> 
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabPositionControl ID="ConfigTabPosition" runat="server" />
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
