<%@ Page Language="C#" MasterPageFile="~/MasterPages/Empty.master" AutoEventWireup="true" CodeFile="MediaMixers.aspx.cs" Inherits="Panels_Computer_Media_Config_MediaMixers" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    
      
      <div class="w-100 inline-center mt-3" style="text-align: center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, CONFIG_MIXER_CONFIGURATION %>"></asp:Label>
        <div class="w-100" style='background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px'></div>
    </div>
    <div style="clear: both; height: 20px;width: 100%"></div>

   
    <div class="inline-center" runat="server">
        <div>
        <table class="newtableproperties">
            <tr>
                <td style="width:275px">
                    <b>
                       <asp:Label runat="server" Text="<%$ Resources:Resource, NAME %>"></asp:Label> 
                    </b>
                </td>
                <td style="width:275px">
                    <b>
                         <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>"></asp:Label> 
                    </b>
                </td>
                <td style="width:100px">
                    <b>
                         <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ACTIVE %>"></asp:Label> 
                    </b>
                </td>
                <td style="width:50px">
                    <b>
                         <asp:Label runat="server" Text="<%$ Resources:Resource, EDIT %>"></asp:Label> 
                    </b>
                </td>
            </tr>
            <asp:PlaceHolder ID="PlaceHolderTableContent" runat="server"></asp:PlaceHolder>
            <tr>
                <td colspan="4" align="right">
                    <uc:Button ID="ButtonNew" runat="server" Width="150" Height="40" Color="Red" TextColor="FFFFFF" TextSize="15" Text="<%$ Resources:Resource, CONFIG_MIXER_BUTTON_CREATE_NEW %>" OnClick="ButtonNewClicked" />
                    <uc:Button ID="ButtonRefresh" runat="server" Width="80" Height="40" Color="Blue" TextColor="0F222D" TextSize="15" Text="<%$ Resources:Resource, BUTTON_REFRESH %>" OnClick="ButtonRefreshClicked" />
                </td>
            </tr>
         </table>
    </div>
        </div>
</asp:Content>
