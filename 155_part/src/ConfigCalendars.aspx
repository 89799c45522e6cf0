<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Calendar_ConfigCalendars" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server">
    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, TAB_ASSISTANT_SUB_CALENDER %>" />
        <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
    </div>

    <div class="clearMediumSpace"></div>
</asp:Content>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:PlaceHolder ID="PlaceHolderConfigTabs" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabNew" runat="server" HideSaveButton="true" Tab="<%$ Resources:Resource, CONFIG_TAB_NEW %>" Title="<%$ Resources:Resource, CONFIG_CALENDAR_NEW_DESC %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowName" runat="server" Title="<%$ Resources:Resource, Name %>">
                <Content>
                    <asp:TextBox ID="TextBoxName" runat="server" Width="400px" />
                    <div style="padding:5px">
                        <asp:Label ID="LabelError" runat="server" style="color:red" />
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowDescription" runat="server" Title="<%$ Resources:Resource, DESCRIPTION %>">
                <Content>
                    <asp:TextBox ID="TextBoxDescription" runat="server" Width="400px" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowCreateCalendar" runat="server">
                <Content>
                    <div>
                        <div style="float:left"></div>
                        <div style="float:right">
                            <uc:Button ID="ButtonCreateCalendar" runat="server" Width="200" Height="40" Color="Green" Text="<%$ Resources:Resource, CONFIG_CALENDAR_NEW_DESC %>" OnClick="ButtonCreateCalendarClicked" />
                        </div>
                    </div>
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
</asp:Content>
