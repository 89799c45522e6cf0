<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMedia.master" AutoEventWireup="true" CodeFile="PopUpConfig.aspx.cs" Inherits="Panels_Computer_Media_PopUpConfig" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">

<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
<ContentTemplate>
    <asp:HiddenField ID="BackAds" runat="server" />
    
    <div id="popup_title" class="popup_title" runat="server">
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIGURE %>" /> 
    </div>

    <div style="position:relative;left:5px;top:30px">
        <uc:Button ID="ButtonRadioUpdate" runat="server" Width="160" Height="40" TextSize="12" Text="<%$ Resources:Resource, POPUP_RADIO_MANAGE_RADIO_STATIONS %>" OnClick="ButtonRadioUpdateClicked" />
    </div>
    <div style="position:relative;left:5px;top:35px">
        <uc:Button ID="ButtonMediaUpdate" runat="server" Width="160" Height="40" TextSize="12" Text="<%$ Resources:Resource, CONFIG_MUSIC_MANAGE %>" OnClick="ButtonMusicUpdateClicked" />
    </div>
    <div style="position:relative;left:5px;top:40px">
        <uc:Button ID="ButtonConfig" runat="server" Width="160" Height="40" TextSize="12" Text="<%$ Resources:Resource, POPUP_RADIO_CONFIGURE_ZONE %>" OnClick="ButtonConfigClicked" />
    </div>

</ContentTemplate>
</asp:UpdatePanel>

</asp:Content>
