<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigIndicator.aspx.cs" Inherits="Panels_Computer_Assistants_SetIndicator_ConfigIndicator" %>

<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagName="ConfigTabCommonControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/IntegerControl.ascx" TagName="IntegerControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/ColorControl.ascx" TagName="ColorControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagName="PrgEditControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagName="ConfigTabVisualisationControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagName="ConfigTabPrgControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagName="ConfigTabInterfaceControl" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagName="ConfigTabFunctionDescriptionControl" TagPrefix="uc1" %>

<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc1:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc1:ConfigTabControl ID="ConfigTabIndicator" runat="server" Tab="<%$ Resources:Resource, CONFIG_INDICATOR_SIGNALING_TAB %>">
        <Content>
            <uc1:ConfigRowControl ID="ConfigRowInterval" runat="server" Title="<%$ Resources:Resource, CONFIG_SETTING_INTERVAL %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_DESC %>">
                <Content>
                    <uc1:IntegerControl ID="IntegerInterval" runat="server" DefaultValue="20000" Unit="ms" />
                </Content>
            </uc1:ConfigRowControl>
            <uc1:ConfigRowControl ID="ConfigRowBlinkTimeInSec" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_BLINK_SPEED %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_BLINK_SPEED_DESC %>">
                <Content>
                    <uc1:IntegerControl ID="IntegerBlinkTimeInSec" runat="server" DefaultValue="0" Unit="<%$ Resources:Resource, CONFIG_UNIT_SECONDS %>" />
                </Content>
            </uc1:ConfigRowControl>
            <uc1:ConfigRowControl ID="ConfigRowSetValue" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_PRESET_VALUE %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_PRESET_VALUE_DESC %>">
                <Content>
                    <asp:TextBox ID="TextBoxSetValue" runat="server" Width="80px" />
                </Content>
            </uc1:ConfigRowControl>

            <uc1:ConfigRowControl ID="ConfigRowColor" runat="server" Subtitle="" Title="<%$ Resources:Resource, COLOR %>">
                <Content>
                    <uc1:ColorControl ID="ColorIndicator" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            <uc1:ConfigRowControl ID="ConfigRowRule" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_RULE %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_DESC %>">
                <Content>
                    <uc1:PrgEditControl ID="PrgRule" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            
            <uc1:ConfigRowControl ID="ConfigRowColor2" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_INDICATOR_COLOR_2 %>">
                <Content>
                    <uc1:ColorControl ID="ColorIndicator2" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            <uc1:ConfigRowControl ID="ConfigRowRule2" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_2 %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_DESC %>">
                <Content>
                    <uc1:PrgEditControl ID="PrgRule2" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            
            <uc1:ConfigRowControl ID="ConfigRowColor3" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_INDICATOR_COLOR_3 %>">
                <Content>
                    <uc1:ColorControl ID="ColorIndicator3" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            <uc1:ConfigRowControl ID="ConfigRowRule3" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_3 %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_DESC %>">
                <Content>
                    <uc1:PrgEditControl ID="PrgRule3" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            
            <uc1:ConfigRowControl ID="ConfigRowColor4" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_INDICATOR_COLOR_4 %>">
                <Content>
                    <uc1:ColorControl ID="ColorIndicator4" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            <uc1:ConfigRowControl ID="ConfigRowRule4" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_4 %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_DESC %>">
                <Content>
                    <uc1:PrgEditControl ID="PrgRule4" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            
            <uc1:ConfigRowControl ID="ConfigRowColor5" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_INDICATOR_COLOR_5 %>">
                <Content>
                    <uc1:ColorControl ID="ColorIndicator5" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            <uc1:ConfigRowControl ID="ConfigRowRule5" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_5 %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_DESC %>">
                <Content>
                    <uc1:PrgEditControl ID="PrgRule5" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            
            <uc1:ConfigRowControl ID="ConfigRowColor6" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_INDICATOR_COLOR_6 %>">
                <Content>
                    <uc1:ColorControl ID="ColorIndicator6" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            <uc1:ConfigRowControl ID="ConfigRowRule6" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_6 %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_DESC %>">
                <Content>
                    <uc1:PrgEditControl ID="PrgRule6" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
            
            <uc1:ConfigRowControl ID="ConfigRowBlinkRule" runat="server" Title="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_BLINK %>" Subtitle="<%$ Resources:Resource, CONFIG_INDICATOR_RULE_BLINK_DESC %>">
                <Content>
                    <uc1:PrgEditControl ID="PrgBlinkRule" runat="server" />
                </Content>
            </uc1:ConfigRowControl>
        </Content>
    </uc1:ConfigTabControl>
    <uc1:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc1:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc1:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc1:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
