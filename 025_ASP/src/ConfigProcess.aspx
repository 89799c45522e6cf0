<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigProcess.aspx.cs" Inherits="Panels_Computer_Assistants_SetProcess_ConfigProcess" %>

<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Reference Control="~/UserControls/Config/ConfigTabsControl.ascx" %>
<%@ Reference Control="~/UserControls/Config/PrgEditControl.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/SetProcess/ProcessStepVisuControl.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/SetProcess/PopUpLinkProcessStep.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/SetProcess/ConfigProcessStep.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-processes.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <uc:ConfigTabControl ID="ProcessTab" runat="server" Title="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_TITLE %>" Tab="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_PROCESS_TAB %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowDescription" runat="server" Title="<%$ Resources:Resource, DESCRIPTION %>" Subtitle="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_DESCRIPTION_DESC %>">
                <Content>
                    <asp:TextBox ID="DescTextBox" runat="server" Width="250px" Height="26px"></asp:TextBox>
                </Content>
            </uc:ConfigRowControl>

            <uc:ConfigRowControl ID="ConfigRowScanRate" runat="server" Title="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_SCAN_RATE %>" Subtitle="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_SCAN_RATE_DESC %>">
                <Content>
                    <asp:TextBox ID="ScanRateTextBox" runat="server" Width="250px" Height="26px"></asp:TextBox>
                </Content>
            </uc:ConfigRowControl>


            <uc:ConfigRowControl ID="ConfigRowEntry" runat="server" Title="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_ENTRY_STEP %>" Subtitle="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_ENTRY_STEP_DESC %>">
                <Content>
                    <asp:DropDownList ID="DropDownFirstEntry" runat="server" Width="250px" Height="26px"></asp:DropDownList>
                </Content>
            </uc:ConfigRowControl>


            <uc:ConfigRowControl ID="ConfigRowExit" runat="server" Title="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_EXIT_STEP %>" Subtitle="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_EXIT_STEP_DESC %>">
                <Content>
                    <asp:DropDownList ID="DropDownLastExit" runat="server" Width="250px" Height="26px"></asp:DropDownList>
                </Content>
            </uc:ConfigRowControl>


            <uc:ConfigRowControl ID="ConfigRowDelete" runat="server" Title="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_DELETE %>" Subtitle="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_DELETE_DESC %>">
                <Content>
                    <div class="button-right">
                        <uc:Button ID="ButtonDelete" runat="server" Width="100" Height="30" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="DeleteClicked" />
                    </div>
                </Content>
            </uc:ConfigRowControl>


        </Content>
    </uc:ConfigTabControl>


    <asp:Panel runat="server">
        <asp:PlaceHolder ID="ProcessStepPlaceholder" runat="server"></asp:PlaceHolder>
    </asp:Panel>

    
    <uc:ConfigTabControl ID="ConfigTabNewProcessStep" runat="server" Title="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP %>" Tab="<%$ Resources:Resource, NEW %>">
        <Content>
            <uc:ConfigRowControl ID="newEntryRow" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_TITLE %>">
                <Content>

                    <div>
                        <div style="float: left">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_NAME %>"></asp:Label>
                            <asp:Label runat="server" Text=": "></asp:Label>
                        </div>

                        <div style="float: right; margin-right: 35px;">
                            <asp:TextBox ID="NewProcessStepTextBox" runat="server" Width="200px"></asp:TextBox>

                        </div>
                    </div>

                    <div style="clear: both; margin-top: 50px;">

                        <div style="float: left">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_ADD_END %>"></asp:Label>
                        </div>
                        <div style="float: right; margin-right: 125px;">
                            <asp:CheckBox ID="NewProcessStepAtEndCheckBox" runat="server" CssClass="CheckBoxAddAtEnd" />
                        </div>
                    </div>

                    <div style="clear: both"></div>

                    <div class="CostumPrevNextPanel" style="margin-top: 20px;">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_PREVIOUS_STEP %>"></asp:Label>
                        <asp:Label runat="server" Text=": "></asp:Label>
                        <div style="float: right; margin-right: 35px;">
                            <asp:DropDownList ID="NewPrevStepDropDown" runat="server" Width="200px"></asp:DropDownList>
                        </div>

                        <br/>

                        <div class="" style="margin-top: 18px; float: left">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_NEXT %>"></asp:Label>
                            <asp:Label runat="server" Text=": "></asp:Label>
                        </div>

                        <div style="float: right; margin-right: 35px; margin-top: 15px;">
                            <asp:DropDownList ID="NewNextStepDropDown" runat="server" Width="200px"></asp:DropDownList>
                        </div>
                    </div>

                    <div style="clear: both; margin-top: 15px; height: 30px;"></div>

                    <div class="right-Button" style="float: right">
                        <uc:Button ID="ButtonNewProcessStep" runat="server" Color="Green" Width="150" Height="45" Text="<%$ Resources:Resource, CONFIG_PROCESS_SETTINGS_BUTTON_CREATE_NEW_STEP %>" OnClick="ButtonNewProcessStep_OnClick" />
                    </div>
                </Content>
            </uc:ConfigRowControl>

        </Content>
    </uc:ConfigTabControl>


</asp:Content>
