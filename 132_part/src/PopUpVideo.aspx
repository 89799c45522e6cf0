<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" CodeFile="PopUpVideo.aspx.cs" Inherits="Panels_Computer_Assistants_SetVideo_PopUpVideo" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<asp:Content ID="Content" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
            <asp:UpdatePanel ID="UpdatePanelMain" runat="server">
            <ContentTemplate>
                <script type="text/javascript">
                    function manualPostBack() {
                        __doPostBack('UpdatePanelMain', '');
                    }
                </script>
                <uc:Button Type="Press" ID="ButtonConsumerOff" runat="server" Symbol="tmi-on-off" Color="Red" Tooltip="<%$ Resources:Resource, TURN_OFF %>" OnClick="ButtonConsumerOffClicked" />
                <uc:Button Type="Press" ID="ButtonConsumerOn" runat="server" Symbol="tmi-on-off" Color="Green" Tooltip="<%$ Resources:Resource, BUTTON_ON %>" OnClick="ButtonConsumerOnClicked" />
                <uc:Button ID="ButtonVolumeDown" runat="server" Symbol="tmi-volume-minus" Tooltip="<%$ Resources:Resource, BUTTON_QUIETER_TOOLTIP %>" OnClick="ButtonVolumeDownClicked" />
                <uc:Button ID="ButtonVolumeUp" runat="server" Symbol="tmi-volume-plus" Tooltip="<%$ Resources:Resource, BUTTON_LOUDER_TOOLTIP %>" OnClick="ButtonVolumeUpClicked" />
                <uc:Button Type="Press" ID="ButtonMute" runat="server" Symbol="tmi-sound-mute" Tooltip="<%$ Resources:Resource, BUTTON_MUTE_TOOLTIP %>" OnClick="ButtonMuteClicked" />
                <uc:Button ID="ButtonDefault" runat="server" Symbol="tmi-mediadist-default" Tooltip="<%$ Resources:Resource, BUTTON_RESET_TOOLTIP %>" OnClick="ButtonDefaultClicked" />
                <uc:Button ID="ButtonGoto" runat="server" Symbol="tmi-audio-functions" Tooltip="<%$ Resources:Resource, POPUP_VIDEO_BUTTON_DISPLAY_VIDEO_TOOLTIP %>" OnClick="ButtonGotoClicked" />
            </ContentTemplate>
            </asp:UpdatePanel>

            <div style="position:absolute;bottom:0px">
                <uc:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Tooltip="<%$ Resources:Resource, CONFIGURE %>" OnClick="ButtonCfgClicked" />
            </div>
</asp:Content>
