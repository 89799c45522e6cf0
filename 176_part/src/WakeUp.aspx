<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="WakeUp.aspx.cs" Inherits="Panels_Computer_Assistants_WakeUp_WakeUp" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Reference Control="~/Panels/Computer/Assistants/WakeUp/WakeUpConfigTab.ascx" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigRowEmptyControl.ascx" TagName="ConfigRowEmptyControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-wakeup.css?rev16382") %>"/>
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css?rev16382") %>"/> 
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:PlaceHolder ID="PlaceHolderWakeUpTabs" runat="server" />

    <uc:ConfigTabControl ID="ConfigTabNew" runat="server" HideSaveButton="true" Tab="<%$ Resources:Resource, CONFIG_TAB_NEW %>" Title="<%$ Resources:Resource, CONFIG_ALARM_CLOCK_NEW %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowName" runat="server" Title="<%$ Resources:Resource, Name %>">
                <Content>
                    <asp:TextBox ID="TextBoxName" runat="server" CssClass="TextBoxNew" Width="400px" />
                    <div style="padding: 5px">
                        <asp:Label ID="LabelError" runat="server" style="color: red" />
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowDescription" runat="server" Title="<%$ Resources:Resource, DESCRIPTION %>">
                <Content>
                    <asp:TextBox ID="TextBoxDescription" runat="server" CssClass="TextBoxNew" Width="400px" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowEmptyControl ID="ConfigRowCreateStatus" runat="server">
                <Content>
                    <div class="right SaveDiv">
                        <uc:Button ID="ButtonCreateWakeUp" runat="server" Width="200" Height="40" Color="Green" Text="<%$ Resources:Resource, CONFIG_ALARM_CLOCK_NEW %>" OnClick="ButtonCreateWakeUp_OnClick" />
                    </div>
                </Content>
            </uc:ConfigRowEmptyControl>
        </Content>
    </uc:ConfigTabControl>

</asp:Content>
