<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="TimeSwitch.aspx.cs" Inherits="Panels_Computer_Assistants_Schaltuhr_TimeSwitch" MaintainScrollPositionOnPostBack="true" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/Panels/Computer/Assistants/TimeSwitch/TimeControl.ascx" TagPrefix="uc" TagName="TimeControl" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpOneTextBox.ascx" TagPrefix="uc" TagName="PopUpOneTextBox" %>
<%@ Register Src="~/mobile/UserControls/TimeswitchStatus.ascx" TagPrefix="uc" TagName="TimeswitchStatus" %>
<%@ Reference Control="~/Panels/Computer/Assistants/TimeSwitch/TimeSwitchEntry.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css?rev16382") %>"/>
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-icons.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">

        <div class="clearMediumSpace"></div>
        
        <div class="w-100 inline-center">
            <asp:Label runat="server" class="font-20" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH %>"></asp:Label>
            <div class="w-100 m-3 gradientLine-long"></div>
        </div>
        <div class="clearMediumSpace"></div>

    <asp:UpdatePanel ID="UpdatePanelMain" runat="server">
        <ContentTemplate>

            <div>
                    <asp:UpdatePanel ID="PlaceHolderUpdatePanel" runat="server" ClientIDMode="Static" UpdateMode="Conditional">
                    <ContentTemplate>
                        <asp:PlaceHolder ID="PlaceHolderEntries" runat="server"></asp:PlaceHolder>

                    </ContentTemplate>
                    </asp:UpdatePanel>
                <div class="clearsmallSpace"></div>
                <div class="InsertNewTime" onclick="$(this).children()[0].click();">
                    <uc:Button ID="ButtonCreateNew" runat="server" Symbol="tmi-plus" Width="350" Height="38" OnClick="ButtonCreateNew_OnClick" />
                </div>

            </div>

            <asp:Panel ID="ContentBlocker" runat="server" Visible="false" CssClass="timeswitch-ContentBlocker"></asp:Panel>

            
            <asp:Panel ID="PopUpTime" runat="server" CssClass="timeswitch-Popup" Height="200px" Width="475px" Visible="false">

                <asp:UpdatePanel runat="server">
                    <ContentTemplate>

                        <div class="timeswitch-Popup-Title">
                            <asp:Label ID="EntryInformation" runat="server" Text=""></asp:Label>
                        </div>

                        <div class="timeswitch-Popup-Content"/>

                        <div class="timeswitch-TimeTitle" style="margin-left: 10px;">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIME_ON %>"></asp:Label>
                        </div>
                        <div class="timeswitch-TimeTitle" style="margin-left: 85px;">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIMES_OFF %>"></asp:Label>
                        </div>
                        <div class="timeswitch-TimeTitle" style="margin-left: 80px;">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIME_MODE %>"></asp:Label>
                        </div>

                        <asp:Panel ID="timeHolder" runat="server" CssClass="timeswitch-Popup-Time-Container">
                            <uc:TimeControl ID="timeToEdit" runat="server" HideDelete="true" />
                        </asp:Panel>

                        <div class="timeswitch-Popup-Button-Container">

                            <div class="timeswitch-Popup-Config">
                                <uc:Button ID="ButtonSaveAndConfig" runat="server" Symbol="tmi-settings" SymbolX="10" TextX="30" Color="Blue" Text="" Width="150" Tooltip="" OnClick="SaveAndConfigure_Onclick" />
                            </div>

                            <div class="timeswitch-Popup-Save" runat="server">
                                <uc:Button ID="ButtonSaveTime" runat="server" Color="Green" Width="105" Text="<%$ Resources:Resource, BUTTON_SAVE %>" Tooltip="<%$ Resources:Resource, SAVE_AND_CLOSE %>" OnClick="SaveEditedTime_OnClick" />
                            </div>
                            <div class="timeswitch-Popup-Cancel" runat="server">
                                <uc:Button ID="ButtonCloseTime" runat="server" Color="Red" Width="105" CausesValidation="false" Text="<%$ Resources:Resource, CLOSE %>" Tooltip="<%$ Resources:Resource, CLOSE %>" OnClick="DiscardEditedTime_OnClick" />
                            </div>

                        </div>

                    </ContentTemplate>
                </asp:UpdatePanel>
            </asp:Panel>

            <uc:PopUpOneTextBox ID="PopUpNewTimeSwitch" runat="server" Title="<%$ Resources:Resource, CONFIG_TIMESWITCH_NEW %>" Description="<%$ Resources:Resource, DESCRIPTION %>" OnEventSaveClicked="SaveNewTimeSwitch_OnClick" />

        </ContentTemplate>
    </asp:UpdatePanel>

</asp:Content>
