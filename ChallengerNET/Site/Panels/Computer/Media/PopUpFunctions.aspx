<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMedia.master" AutoEventWireup="true" Inherits="Panels_Computer_Media_PopUpFunctions" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">
<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
<ContentTemplate>
    <div id="popup_title" class="popup_title" runat="server">
        <asp:Label runat="server" Text="<%$ Resources:Resource, FUNCTIONS %>" />
    </div>
    <div id="divbuttons" runat="server">
        <uc:Button ID="ButtonOff" runat="server" Width="55" Height="40" Text="<%$ Resources:Resource, BUTTON_OFF %>" OnClick="ButtonOffClicked" />
        <uc:Button ID="ButtonPrev" runat="server" Width="55" Height="40" OnClick="ButtonPrevClicked" />
        <uc:Button ID="ButtonNext" runat="server" Width="55" Height="40" OnClick="ButtonNextClicked" />
        <uc:Button ID="ButtonRewind15" runat="server" Width="55" Height="40" OnClick="ButtonRew15Clicked" />
        <uc:Button ID="ButtonPause" runat="server" Width="55" Height="40" OnClick="ButtonPauseClicked" />
        <uc:Button ID="ButtonForward15" runat="server" Width="55" Height="40" OnClick="ButtonForward15Clicked" />
        <uc:Button ID="ButtonSleepPlus" runat="server" Width="55" Height="40" OnClick="ButtonSleepPlusClicked" />
        <uc:Button ID="ButtonSleepMinus" runat="server" Width="55" Height="40" OnClick="ButtonSleepMinusClicked" />
        <uc:Button ID="ButtonSleepReset" runat="server" Width="55" Height="40" OnClick="ButtonSleepResetClicked" />
        <uc:Button ID="ButtonRandom" runat="server" Width="55" Height="40" OnClick="ButtonRandomClicked" />
        <uc:Button ID="ButtonLoop" runat="server" Width="55" Height="40" OnClick="ButtonLoopClicked" />
        <uc:Button ID="ButtonSaveAdHocPlaylist" runat="server" Width="170" Height="40" OnClick="ButtonSaveAdHocPlaylistClicked" />
        <uc:Button ID="ButtonReset" runat="server" Width="170" Height="40" OnClick="ButtonResetClicked" />
    </div>
</ContentTemplate>
</asp:UpdatePanel>
</asp:Content>
