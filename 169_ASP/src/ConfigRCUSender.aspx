<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigRCUSender.aspx.cs" Inherits="Panels_Computer_Assistants_SetRCUSender_ConfigRCUSender" %>

<%@ Register TagPrefix="uc" TagName="ConfigTabCommonControl" Src="~/UserControls/Config/ConfigTabCommonControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabControl" Src="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigRowControl" Src="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="IntegerControl" Src="~/UserControls/Config/IntegerControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="Button" Src="~/UserControls/Button.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabVisualisationControl" Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabPrgControl" Src="~/UserControls/Config/ConfigTabPrgControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabInterfaceControl" Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" %>
<%@ Register TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" %>

<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabRCUSender" runat="server" Tab="<%$ Resources:Resource, HOUSEBASE_TYPE_RCU_SENDER_SHORT %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowMaxProtocolsPerSecond" runat="server" Title="<%$ Resources:Resource, CONFIG_RCU_COMMANDS_PER_SECOND %>" Subtitle="<%$ Resources:Resource, CONFIG_RCU_COMMANDS_PER_SECOND_DESC %>">
                <Content>
                    <uc:IntegerControl ID="IntegerMaxProtocolsPerSecond" runat="server" DefaultValue="0" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowCommands" runat="server" Title="<%$ Resources:Resource, COMMANDS %>">
                <Content>
                    <div>
                        <asp:UpdatePanel ID="UpdatePanelCommands" runat="server" UpdateMode="Conditional">
                            <ContentTemplate>
                        <div style="float:left">
                            <asp:ListBox ID="ListBoxCommands" runat="server" Width="300px" Rows="1" SelectionMode="Single" />
                        </div>
                        <div style="float:right">
                            <uc:Button ID="ButtonExecuteCommand" runat="server" Width="100" Height="40" Text="<%$ Resources:Resource, BUTTON_SEND %>" OnClick="ButtonExecuteCommandClicked" />
                        </div>
                        </ContentTemplate>
                        </asp:UpdatePanel>
                    </div>
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
