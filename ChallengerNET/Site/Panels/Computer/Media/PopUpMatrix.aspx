<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMedia.master" AutoEventWireup="true" Inherits="Panels_Computer_Media_PopUpMatrix" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagName="Slider" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/MediaEntry.ascx" TagName="MediaEntry" TagPrefix="uc" %>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">
<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
<ContentTemplate>
    <uc:MediaEntry ID="mediaentry" runat="server" />
    <div id="divbuttons" runat="server">
        <uc:Slider ID="SliderVolume" runat="server" Width="216" Height="35" StepVal="5" MinVal="0" MaxVal="255" OnClick="SliderVolumeClicked" />
        <uc:Button ID="ButtonMute" runat="server" Height="30" Width="110" Text="<%$ Resources:Resource, MUTE %>" OnClick="ButtonMuteClicked" />
    </div>
</ContentTemplate>
</asp:UpdatePanel>
</asp:Content>
