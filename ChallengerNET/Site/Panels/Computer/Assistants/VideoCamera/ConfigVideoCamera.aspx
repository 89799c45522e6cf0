<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowTextBoxControl.ascx" TagPrefix="uc" TagName="ConfigSubRowTextBoxControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/IntegerControl.ascx" TagPrefix="uc" TagName="IntegerControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/Config/ImageSelectableGridControl.ascx" TagPrefix="uc" TagName="ImageSelectableGridControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagPrefix="uc" TagName="Slider" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- Plainest markup for 080's ConfigVideoCamera.aspx.cs (no markup in the tree; its generated class stands only in pieces). --%>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabVideo" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowFlip" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolFlipHorizontal" runat="server" />
                    <uc:BoolControl ID="BoolFlipVertical" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowVideoResolution" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxVideoResolution" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxVideoResolutionChanged"><asp:ListItem Value="640x480">640 x 480</asp:ListItem><asp:ListItem Value="800x600">800 x 600</asp:ListItem><asp:ListItem Value="1280x720">1280 x 720</asp:ListItem><asp:ListItem Value="1920x1080">1920 x 1080</asp:ListItem><asp:ListItem Value="x"></asp:ListItem></asp:ListBox>
                    <span id="SpanCustomVideoRes" runat="server"><asp:TextBox ID="TextBoxVideoResH" runat="server" Width="60px" /> x <asp:TextBox ID="TextBoxVideoResV" runat="server" Width="60px" /></span>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowVideoURL" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxVideoURL" runat="server" Width="400px" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowVideoUserCredentials" runat="server" HasConfigSubRows="true">
                <Content>
                    <uc:ConfigSubRowTextBoxControl ID="ConfigSubRowTextBoxVideoUserName" runat="server" />
                    <uc:ConfigSubRowTextBoxControl ID="ConfigSubRowTextBoxVideoPassword" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowVideoInput" runat="server" HasConfigSubRows="true">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowVideoDevice" runat="server">
                        <Content>
                            <asp:ListBox ID="ListBoxVideoDevice" runat="server" Rows="1" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowVideoCapability" runat="server">
                        <Content>
                            <asp:ListBox ID="ListBoxVideoCapability" runat="server" Rows="1" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowVideoInput" runat="server" IsLastSubRow="true">
                        <Content>
                            <asp:ListBox ID="ListBoxVideoInput" runat="server" Rows="1" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowStandPic" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxStandPicPerMinute" runat="server" Rows="1" />
                    <asp:Label ID="CONFIG_VIDEOUNITS_PER_MINUTE" runat="server" />
                    <asp:ListBox ID="ListBoxStandPicQuality" runat="server" Rows="1" />
                    <uc:PrgEditControl ID="PrgStandPicOverlay" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabAudio" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowAudio" runat="server" HasConfigSubRows="true">
                <Content>
                    <uc:ConfigSubRowControl ID="ConfigSubRowAudioDevice" runat="server">
                        <Content>
                            <asp:ListBox ID="ListBoxAudioDevice" runat="server" Rows="1" />
                        </Content>
                    </uc:ConfigSubRowControl>
                    <uc:ConfigSubRowControl ID="ConfigSubRowAudioInput" runat="server" IsLastSubRow="true">
                        <Content>
                            <asp:ListBox ID="ListBoxAudioInput" runat="server" Rows="1" />
                        </Content>
                    </uc:ConfigSubRowControl>
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowVideoWithAudio" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolVideoWithAudio" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabRecording" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowVideoFormat" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxVideoFps" runat="server" Rows="1" />
                    <asp:Label ID="CONFIG_VIDEOIMAGES_PER_SECOND" runat="server" />
                    <asp:ListBox ID="ListBoxVideoBitrate" runat="server" Rows="1" />
                    <asp:ListBox ID="ListBoxVideoCodec" runat="server" Rows="1"><asp:ListItem Value="WMV">WMV</asp:ListItem></asp:ListBox>
                    <asp:TextBox ID="TextBoxVideoMaxLength" runat="server" Width="60px" />
                    <asp:Label ID="CONFIG_VIDEO_RECORDING_MINUTES" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowLogRecVideo" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxLogRecVideo" runat="server" Rows="1" />
                    <asp:TextBox ID="TextBoxLogRecVideoColumn" runat="server" />
                    <uc:PrgEditControl ID="PrgVideoOverlay" runat="server" />
                    <asp:TextBox ID="TextBoxVideoSendRecDefault" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowPhotoPicQuality" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxPhotoPicQuality" runat="server" Rows="1" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowLogRecPhoto" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxLogRecPhoto" runat="server" Rows="1" />
                    <asp:TextBox ID="TextBoxLogRecPhotoColumm" runat="server" />
                    <uc:PrgEditControl ID="PrgPhotoOverlay" runat="server" />
                    <asp:TextBox ID="TextBoxPhotoSendRecDefault" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowRecButton" runat="server">
                <Content>
                    <uc:PrgEditControl ID="PrgRecButton" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabTimeLapse" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowTimeLapse" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolTimeLapsPermanentlyEnabled" runat="server" />
                    <uc:IntegerControl ID="IntTimeLapseDeleteAfterDays" runat="server" />
                    <asp:TextBox ID="TextBoxTimeLapsPicsPerMin" runat="server" Width="60px" />
                    <asp:Label ID="CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE" runat="server" />
                    <asp:TextBox ID="TextBoxTimeLapsNewFileAfterMin" runat="server" Width="60px" />
                    <asp:Label ID="CONFIG_VIDEO_MINUTES" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowLogTimeLaps" runat="server">
                <Content>
                    <asp:ListBox ID="ListBoxLogTimeLaps" runat="server" Rows="1" />
                    <asp:TextBox ID="TextBoxLogTimeLapsColumn" runat="server" />
                    <uc:PrgEditControl ID="PrgTimeLapsOverlay" runat="server" />
                    <asp:TextBox ID="TextBoxTimeLapseSendRecDefault" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabMotionDetection" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowMotionDetection" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolMotionDetectionEnabled" runat="server" />
                    <uc:IntegerControl ID="IntMotionDetectionIntervalInMs" runat="server" />
                    <uc:IntegerControl ID="IntMotionDetectionLockTimeInSec" runat="server" />
                    <uc:Slider ID="SliderMotionDetectionTriggerMin" runat="server" />
                    <uc:Slider ID="SliderMotionDetectionTriggerMax" runat="server" />
                    <uc:Slider ID="SliderMotionDetectionTriggerCount" runat="server" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMotionGrid" runat="server">
                <Content>
                    <asp:HiddenField ID="HiddenFieldCommand" runat="server" />
                    <uc:ImageSelectableGridControl ID="ImageSelectableGrid" runat="server" />
                    <uc:Button ID="ButtonSelectableGridCancel" runat="server" Width="105" OnClick="ButtonSelectableGridCancel_Click" />
                    <uc:Button ID="ButtonSelectableGridEmpty" runat="server" Width="105" OnClick="ButtonSelectableGridEmpty_Click" />
                    <uc:Button ID="ButtonSelectableGridRefreshImage" runat="server" Width="105" OnClick="ButtonSelectableGridRefreshImage_Click" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowMove" runat="server">
                <Content>
                    <uc:PrgEditControl ID="PrgMove" runat="server" />
                    <uc:PrgEditControl ID="PrgMoveReset" runat="server" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabControl ID="ConfigTabStreaming" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowStreamingPort" runat="server">
                <Content>
                    <asp:TextBox ID="TextBoxStreamingPort" runat="server" ReadOnly="true" Width="80px" />
                    <uc:Button ID="ButtonEditStreamingPort" runat="server" Width="105" OnClick="ButtonEditStreamingPort_OnClick" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowStreamingMjpeg" runat="server">
                <Content>
                    <uc:BoolControl ID="BoolStreamingMjpegEnablePorts" runat="server" />
                    <uc:PrgEditControl ID="PrgStreamingOverlay" runat="server" />
                    <asp:TextBox ID="TextBoxStreamingUrls" runat="server" TextMode="MultiLine" Rows="10" Width="500px" ReadOnly="true" />
                </Content>
            </uc:ConfigRowControl>
            <uc:ConfigRowControl ID="ConfigRowRestartVideoServer" runat="server" style="display:none">
                <Content>
                    <uc:Button ID="ButtonRestartVideoServerConfirmed" runat="server" Width="105" OnClick="ButtonRestartVideoServerConfirmedClicked" />
                    <uc:Button ID="ButtonRestartVideoServerNotConfirmed" runat="server" Width="105" OnClick="ButtonRestartVideoServerNotConfirmedClicked" />
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
