<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigPresets.aspx.cs" Inherits="Panels_Computer_Assistants_SetDirector_ConfigPresets" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Reference Control="~/Panels/Computer/Assistants/SetDirector/ConfigTabPresetControl.ascx" %>

<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:PlaceHolder ID="PlaceHolderConfigTabs" runat="server"></asp:PlaceHolder>
    <uc:ConfigTabControl ID="ConfigTabNew" runat="server" HideSaveButton="true" Tab="<%$ Resources:Resource, CONFIG_TAB_NEW %>" Title="<%$ Resources:Resource, CONFIG_PRESETS_CREATE_NEW_DESC %>">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowName" runat="server" Title="<%$ Resources:Resource, NAME %>">
                <Content>
                    <asp:TextBox ID="TextBoxName" runat="server" Width="400px"></asp:TextBox>
                    <div style="padding:5px">
                        <asp:Label ID="LabelError" runat="server" style="color:red"></asp:Label>
                    </div>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowCreatePreset" runat="server">
                <Content>
                    <div>
                        <div style="float:left"></div>
                        <div style="float:right">
                            <uc:Button ID="ButtonCreatePreset" runat="server" Width="200" Height="40" Color="Green" Text="<%$ Resources:Resource, CONFIG_PRESETS_CREATE_NEW_DESC %>" OnClick="ButtonCreatePresetClicked" />
                        </div>
                    </div>
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
</asp:Content>
