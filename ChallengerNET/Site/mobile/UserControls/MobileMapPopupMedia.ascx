<%@ Control Language="C#" AutoEventWireup="true" Inherits="Mobile_UserControls_MobileMapPopupMedia" %>
<%@ Register Src="~/Panels/Computer/Media/AudioPlay.ascx" TagPrefix="uc" TagName="AudioPlay" %>
<uc:AudioPlay ID="PlayArea" runat="server" />
