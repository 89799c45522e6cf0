<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigAlarms.aspx.cs" Inherits="Panels_Computer_Assistants_Alarm_ConfigAlarms" Theme=""%>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register TagPrefix="altaVio" TagName="ConfigRow" Src="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Register TagPrefix="altaVio" TagName="ConfigRowEmpty" Src="~/UserControls/Config/ConfigRowEmptyControl.ascx" %>
<%@ Register TagPrefix="altaVio" TagName="ConfigTab" Src="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Register TagPrefix="altaVio" TagName="Button" Src="~/UserControls/Button.ascx" %>
<asp:Content ID="Content1" ContentPlaceHolderID="head" Runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-alarm.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">
    <asp:PlaceHolder ID="PlaceHolderAlarmTabs" runat="server"></asp:PlaceHolder>

    <altaVio:ConfigTab ID="ConfigTabNew" Tab="<%$ Resources:Resource, CONFIG_TAB_NEW %>" Title="<%$ Resources:Resource, CONFIG_ALARM_CONFIG_TAB_NEW_TITLE %>" runat="server" HideSaveButton="True">
        <Content>
            <altaVio:ConfigRow ID="ConfigRowName" Title="<%$ Resources:Resource, Name %>" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxName" CssClass="TextBoxNew" Width="400px" runat="server"></asp:TextBox>
                    <div style="padding: 5px">
                        <asp:Label ID="LabelError" style="color: red" runat="server"></asp:Label>
                    </div>
                </Content>
            </altaVio:ConfigRow>

            <altaVio:ConfigRow ID="ConfigRowDescription" Title="<%$ Resources:Resource, DESCRIPTION %>" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxDescription" CssClass="TextBoxNew" Width="400px" runat="server"></asp:TextBox>
                </Content>
            </altaVio:ConfigRow>

              <altaVio:ConfigRow ID="ConfigRowBuildingSection" Title="<%$ Resources:Resource, BUILDING_SECTION %>" Subtitle="<%$ Resources:Resource, CONFIG_ALARM_BUILDING_SECTION_DESCRIPTION %>" EnableViewState="True" runat="server">
                <Content>
                    <asp:DropDownList ID="DropBoxBuildingSection" Width="400px" runat="server"></asp:DropDownList>
                </Content>
            </altaVio:ConfigRow>

            <altaVio:ConfigRowEmpty ID="ConfigRowCreateAlarmZone" runat="server">
                <Content>
                    <div class="SaveDiv">
                        <altaVio:Button ID="ButtonCreatAlarmZone" Width="200" Height="40" Color="Green" Text="<%$ Resources:Resource, CONFIG_ALARM_CONFIG_TAB_NEW_CREATE %>" OnClick="ButtonCreatAlarmZone_OnClick" runat="server"/>
                    </div>
                </Content>
            </altaVio:ConfigRowEmpty>
        </Content>
    </altaVio:ConfigTab>

</asp:Content>
