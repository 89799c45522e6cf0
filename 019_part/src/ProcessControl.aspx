<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeBehind="ProcessControl.aspx.cs" Inherits="Panels_Computer_Assistants_ProcessControl_ProcessControl" %>
<%@ Reference Control="~/Panels/Computer/Assistants/ProcessControl/SingleProcessControl.ascx" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-process-control.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server">
    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, CONFIG_PROCESS %>"></asp:Label>
        <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
    </div>

    <div class="clearMediumSpace"></div>
</asp:Content>

<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:UpdatePanel ID="mainUpdatePanel" runat="server">
        <ContentTemplate>
            <uc:ConfigTabControl ID="ConfigTabProcesses" runat="server" HideSaveButton="true"
                Tab="<%$ Resources:Resource, CONFIG_PROCESS_CONTROL_TAB %>"
                Title="<%$ Resources:Resource, CONFIG_PROCESS_CONTROL_TITLE %>">
                <Content>

                    <asp:PlaceHolder ID="PlaceHolderProcessControls" runat="server" />

                    <uc:ConfigRowControl ID="ConfigRowSystem" runat="server"
                        Title="<%$ Resources:Resource, SYSTEM %>"
                        Subtitle="<%$ Resources:Resource, SYSTEM_OVERALL %>">
                        <Content>

                            <div class="restartLabel">
                                <asp:Label ID="UpTimeLabel" runat="server" CssClass="uptimeLabel" />

                                <div style="clear: both"></div>
                                <div style="float: left;">
                                    <asp:Label ID="SystemCpuUssage" runat="server" CssClass="subInfoSysLabel" />
                                    <asp:Label runat="server" Text="  " />
                                    <asp:Label ID="SystemMemoryUssage" runat="server" CssClass="subInfoSysLabel" />
                                </div>
                            </div>
                            <div class="restartButton">
                                <uc:Button ID="RestartSystemButton" runat="server"
                                    SymbolX="15" TextX="45" Symbol="tmi-refresh" Width="150" Color="884400"
                                    Text="<%$ Resources:Resource, BUTTON_RESTART %>"
                                    OnClick="RestartSystemButton_OnClick" />
                            </div>
                            <div style="clear: both"></div>


                            <div class="restartLabel">
                                <asp:Label ID="RestartLabel" runat="server" />
                            </div>

                        </Content>
                    </uc:ConfigRowControl>

                </Content>
            </uc:ConfigTabControl>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
