<%@ Page Language="C#" MasterPageFile="~/MasterPages/Empty.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_DeviceControl_DeviceControls" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register TagPrefix="uc" TagName="Button" Src="~/UserControls/Button.ascx" %>

<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    
      
      <div class="w-100 inline-center mt-3" style="text-align: center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, CONFIG_DEVICE_CONTROL_SETTINGS %>" />
        <div class="w-100" style='background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px'></div>
    </div>
    <div style="clear: both; height: 30px;width: 100%"></div>

    <div class="content inline-center" runat="server">
        <div>
        <table class="newtableproperties">
            <tr>
                <td style="width:275px">
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>" /> 
                    </b>
                </td>
                <td style="width:275px">
                    <b>
                          <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" /> 
                    </b>
                </td>
                <td style="width:100px">
                    <b>
                          <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ACTIVE %>" /> 
                    </b>
                </td>
                <td style="width:80px">
                    <b>
                          <asp:Label runat="server" Text="<%$ Resources:Resource, EDIT %>" /> 
                    </b>
                </td>
            </tr>
            <asp:PlaceHolder ID="PlaceHolderTableContent" runat="server" />
            <tr>
                <td colspan="4" align="right">
                    <uc:Button ID="ButtonNew" runat="server" Width="150" Height="40" Color="Red" TextColor="FFFFFF" TextSize="15" Text="<%$ Resources:Resource, CONFIG_DEVICE_BUTTON_CREATE_DEVICE_CONTROL %>" OnClick="ButtonNewClicked" />
                    <uc:Button ID="ButtonRefresh" runat="server" Width="80" Height="40" Color="Blue" TextColor="0F222D" TextSize="15" Text="<%$ Resources:Resource, BUTTON_REFRESH %>" OnClick="ButtonRefreshClicked" />
                </td>
            </tr>
            <tr>
                <td colspan="4" style="background-image:none"></td>
            </tr>
            <tr id="tr_restart" runat="server">
                <td colspan="4">
                    <div style="color:#EEEEEE;font-weight:bold;font-size:18px">
                         <asp:Label runat="server" Text="<%$ Resources:Resource, RESTART %>" /> 
                    </div>
                    <div style="color:#EEEEEE;font-size:14px">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_FUNCTION_MSG_CHANGES_REQUIRE_RESTART %>" /> <br /><br />
                    </div>
                    <div style="float:right">
                        <uc:Button ID="ButtonRestartHBM" runat="server" Width="152" Height="40" TextSize="14" Color="884400" TextColor="FFFFFF" Text="<%$ Resources:Resource, BUTTON_RESTART_HOUSEBASE_MANAGER %>" OnClick="ButtonRestartHBMClicked" />
                        <uc:Button ID="ButtonRestartMS" runat="server" Width="152" Height="40" TextSize="14" Color="884400" TextColor="FFFFFF" Text="<%$ Resources:Resource, BUTTON_RESTART_MEDIA_SERVER %>" OnClick="ButtonRestartMSClicked" />
                    </div>
                </td>
            </tr>
         </table>
    </div>
        </div>
</asp:Content>
