<%@ Page Language="C#" AutoEventWireup="true" CodeFile="PopUpCamera.aspx.cs"
    MasterPageFile="~/MasterPages/PopUpMap.master" Inherits="Panels_Computer_Assistants_VideoCamera_PopUpCamera" %>
<%@ Register src="../../../../UserControls/RefreshPicture.ascx" tagname="RefreshPicture" tagprefix="uc1" %>
<%@ Register src="../../../../UserControls/Button.ascx" tagname="Button" tagprefix="uc2" %>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">
    <div onclick="document.getElementById('<%=ButtonViewCamPic.GetImageButton().ClientID %>').click(); return true;" style="width:224px">
        <uc1:RefreshPicture ID="CamPic" runat="server" Width="224" Height="168" RefreshSpeedInMillis="1000"></uc1:RefreshPicture>
    </div>
    <div style="position:absolute;top:0px;left:229px">
        <uc2:Button ID="ButtonViewCamPic" runat="server" Symbol="tmi-camera-image" Color="4F5D65" OnClick="ButtonViewCamPicClicked" Tooltip="<%$ Resources:Resource, POPUP_CAMERA_BUTTON_ZOOM_DESC %>"></uc2:Button>
    </div>
    <div style="position:absolute;top:59px;left:229px">
        <uc2:Button ID="ButtonHistory" runat="server" Symbol="tmi-record-movie" Color="4F5D65" OnClick="ButtonHistory_Click" Tooltip="<%$ Resources:Resource, POPUP_CAMERA_BUTTON_SHOW_REC_DESC %>"></uc2:Button>
    </div>
    <div style="position:absolute;top:118px;left:229px">
        <uc2:Button ID="ButtonRec" runat="server" Symbol="tmi-record-off" Color="D04545" OnClick="ButtonRec_Click" Tooltip="<%$ Resources:Resource, BUTTON_REC_DESC %>"></uc2:Button>
    </div>
    <div style="position:absolute;bottom:0px">
        <uc2:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" SymbolColor="Blue" Color="4F5D65" OnClick="ButtonCfgClicked" Tooltip="<%$ Resources:Resource, CONFIGURATION %>"></uc2:Button>
    </div>
</asp:Content>
