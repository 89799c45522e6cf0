<%@ Page Language="C#" AutoEventWireup="true" CodeFile="ViewVideoCamera.aspx.cs"
    MasterPageFile="~/MasterPages/Config.master" Inherits="Panels_Computer_Assistants_VideoCamera_ViewVideoCamera" %>
<%@ Register src="../../../../UserControls/CameraPicture.ascx" tagname="CameraPicture" tagprefix="uc4" %>
<%@ Register src="../../../../UserControls/Config/ConfigTabsControl.ascx" tagname="ConfigTabsControl" tagprefix="uc2" %>
<%@ Register src="../../../../UserControls/Config/ConfigRowControl.ascx" tagname="ConfigRowControl" tagprefix="uc3" %>
<%@ Register src="../../../../UserControls/Button.ascx" tagname="Button" tagprefix="uc1" %>
<%@ Register src="../../../../UserControls/Config/ConfigTabControl.ascx" tagname="ConfigTabControl" tagprefix="uc4" %>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">

    <uc4:ConfigTabControl ID="ConfigTabCam" runat="server" HideSaveButton="True" 
        Tab="<%$ Resources:Resource, HOUSEBASE_TYPE_CAMERA_SHORT %>" >
        <Content>
            <uc4:CameraPicture ID="CameraPicture" runat="server" />
            <uc3:ConfigRowControl runat="server" Title="<%$ Resources:Resource, FUNCTIONS %>">
                <Content>
                    <div style="float:right">
                        <uc1:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" 
                            Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonCfg_OnClick"></uc1:Button>
                        <uc1:Button ID="ButtonWindow" runat="server" Width="120" Height="50" TextSize="14" Color="Green"
                            Text="<%$ Resources:Resource, CONFIG_BUTTON_OPEN_NEW_WINDOW %>" OnClick="ButtonWindow_OnClick"></uc1:Button>
                    </div>
                </Content>
            </uc3:ConfigRowControl>
        </Content>
    </uc4:ConfigTabControl>

</asp:Content>
