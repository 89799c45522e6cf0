<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="Processes.aspx.cs" Inherits="Panels_Computer_Assistants_SetProcess_Processes" MaintainScrollPositionOnPostBack="true" %>
<%@ Reference Control="~/Panels/Computer/Assistants/SetProcess/ProcessControl.ascx" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpOneTextBox.ascx" TagPrefix="uc" TagName="PopUpOneTextBox" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-processes.css?rev16382") %>"/>
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="Server">
    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, CONFIG_PROCESS_MAIN_TITLE %>"></asp:Label>
        <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
    </div>

    <div class="clearMediumSpace"></div>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">


    <uc:ConfigTabControl runat="server" HideSaveButton="true" ID="MainTab" Title="<%$ Resources:Resource, CONFIG_PROCESS_MAIN_TITLE %>" Tab="<%$ Resources:Resource, CONFIG_PROCESS_TAB %>">
        <Content>
            <asp:PlaceHolder runat="server" ID="PlaceHolderEntries"></asp:PlaceHolder>

            
            <uc:ConfigRowControl runat="server" ID="newEntryRow" Subtitle="" Title="<%$ Resources:Resource, CONFIG_PROCESS_NEW_PROCESS %>">
                <Content>
                    <div class="right-Button" style="float: right">
                        <uc:Button runat="server" ID="ButtonNewProcess" Width="150" Height="45" Text="<%$ Resources:Resource, CONFIG_PROCESS_BUTTON_NEW_PROCESS %>" OnClick="ButtonNewProcess_OnClick" />
                    </div>
                    <div style="height: 75px; width: 100%;">
                        
                    </div>
                </Content>
            </uc:ConfigRowControl>

            <uc:PopUpOneTextBox runat="server" ID="PopUpNewProcess" Title="<%$ Resources:Resource, CONFIG_PROCESS_POPUP_NEW_PROCESS %>" Description="<%$ Resources:Resource, NAME %>" OkText="<%$ Resources:Resource, BUTTON_CREATE %>" DiscardText="<%$ Resources:Resource, BUTTON_CANCEL %>" OnEventSaveClicked="PopUpNewProcess_OnEventSaveClicked" />

        </Content>
    </uc:ConfigTabControl>


    <asp:UpdatePanel runat="server" ID="MainUpdatePanel" UpdateMode="Conditional">
        <ContentTemplate>
            <div class="container-fluid">
                <asp:PlaceHolder runat="server" ID="ProcessPlaceHolder"></asp:PlaceHolder>
                 
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
    
    <div class="UpdatePanel configPrevEntry" style="width: 100%; max-width: 700px; height: 35px; padding:4px; position: fixed; z-index: 20; bottom: 0px; background-color: #E1AF4D; color:#0F222D; text-align: center;cursor: pointer" >
        <asp:Label runat="server" Text="Update" style="text-align: center;font-weight: bold"></asp:Label>
        <asp:Button runat="server" ID="UpdateProcessButton" CssClass="UpdateButton" style="visibility: hidden" OnClick="UpdateProcessButton_OnClick" />
    </div>
</asp:Content>
