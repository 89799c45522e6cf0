<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_CameraPicture" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<div style="position:relative">
    <div id="DivCameraPicture" runat="server">
        <img id="CameraPicture" runat="server" alt="" src="" style="width:100%;height:100%" />
    </div>
    <%-- Mono's style parser refuses a property named twice (its white fallback colour is left out). --%>
    <div id="DivFooter" runat="server" style="position:absolute;bottom:0;width:100%;height:40px;background-color:rgba(255, 255, 255, 0.2);display:none">
        <asp:UpdatePanel ID="UpdatePanel" runat="server" UpdateMode="conditional">
            <ContentTemplate>
                <asp:HiddenField ID="HiddenFieldRefreshSpeedInMs" runat="server" />
                <asp:HiddenField ID="HiddenFieldSource" runat="server" />
                <asp:HiddenField ID="HiddenFieldIsCamReady" runat="server" />
                <asp:HiddenField ID="HiddenFieldPressedButton" runat="server" />
                
                <uc:Button ID="ButtonFps1" Type="Press" runat="server" Width="40" Height="40" Symbol="tmi-fps-1" Tooltip='<%$ Resources:Resource, CONFIG_CAMERA_BUTTON_FPS_1 %>' OnClick="Fps1" />
                <uc:Button ID="ButtonFps2" Type="Press" runat="server" Width="40" Height="40" Symbol="tmi-fps-2" Tooltip='<%$ Resources:Resource, CONFIG_CAMERA_BUTTON_FPS_2 %>' OnClick="Fps2" />
                <uc:Button ID="ButtonFps5" Type="Press" runat="server" Width="40" Height="40" Symbol="tmi-fps-5" Tooltip='<%$ Resources:Resource, CONFIG_CAMERA_BUTTON_FPS_5 %>' OnClick="Fps5" />
                <uc:Button ID="ButtonMjpeg" Type="Press" runat="server" Width="40" Height="40" Symbol="tmi-movie-strip" Tooltip='<%$ Resources:Resource, CONFIG_CAMERA_BUTTON_MOTION_JPEG %>' OnClick="ButtonMjpeg_OnClick" />
                <uc:Button ID="ButtonStandPic" Type="Press" runat="server" Width="40" Height="40" Symbol="tmi-camera-standpic" Tooltip='<%$ Resources:Resource, CONFIG_CAMERA_BUTTON_SNAPSHOT %>' OnClick="ButtonStandPic_OnClick" />
                <uc:Button ID="ButtonMotionPic" Type="Press" runat="server" Width="40" Height="40" Symbol="tmi-motion-pic" Tooltip='<%$ Resources:Resource, CONFIG_CAMERA_BUTTON_MOTION_DETECTION %>' OnClick="ButtonMotionPic_OnClick" />
                <div id="DivFps" runat="server" style="position:absolute;right:3px;top:5px;color:white;font-size:12px;"></div>
            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
</div>

<script type="text/javascript">
    
    function InitEvents<%= CameraPicture.ClientID %>() {

        $('#<%= CameraPicture.ClientID %>').click(function () {
            $('#<%= DivFooter.ClientID %>').toggle();
        });

        $('#<%= CameraPicture.ClientID %>').load(function () {
        });
    }

    var timerId<%= CameraPicture.ClientID %> = null;

    function UpdatePicture<%= CameraPicture.ClientID %>() {

        var refreshSpeedInMs = $('#<%= HiddenFieldRefreshSpeedInMs.ClientID %>').val();
        if ($('#<%= HiddenFieldIsCamReady.ClientID %>').val() == 'False')
            refreshSpeedInMs = 3000;

        var time = 50 * Math.ceil(new Date().getTime() / 50);
        var source = $('#<%= HiddenFieldSource.ClientID %>').val() + '&time=' + time;

        if ($('#<%= HiddenFieldIsCamReady.ClientID %>').val() == 'True' && source.indexOf('type=mjpeg') > 0) {
            if ($('#<%= CameraPicture.ClientID %>').attr('src') == null || $('#<%= CameraPicture.ClientID %>').attr('src').indexOf('type=mjpeg') == -1)
                $('#<%= CameraPicture.ClientID %>').attr('src', source);
            refreshSpeedInMs = 1000;
            $('#<%= DivFps.ClientID %>').html('mjpeg');
        } else {
            $('#<%= CameraPicture.ClientID %>').attr('src', source);
            $('#<%= DivFps.ClientID %>').html(refreshSpeedInMs + 'ms');
        }

        if (window.console)
            console.log('<%= CameraPicture.ClientID %>:' + $('#<%= CameraPicture.ClientID %>').attr('src') + ', refresh in ' + refreshSpeedInMs + 'ms');

        if (timerId<%= CameraPicture.ClientID %> != null)
            clearTimeout(timerId<%= CameraPicture.ClientID %>);
        timerId<%= CameraPicture.ClientID %> = setTimeout(function () { UpdatePicture<%= CameraPicture.ClientID %>(); }, refreshSpeedInMs);
    }
</script>

<asp:UpdatePanel ID="UpdatePanelAutoPostBack" runat="server" UpdateMode="conditional">
    <ContentTemplate>
        <asp:Timer ID="TimerAutoPostBack" runat="server" Interval="10000" Enabled="true" OnTick="Timer_Tick" />
    </ContentTemplate>
</asp:UpdatePanel>
