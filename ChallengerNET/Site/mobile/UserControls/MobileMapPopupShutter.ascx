<%@ Control Language="C#" AutoEventWireup="true" Inherits="Mobile_UserControls_MobileMapPopupShutter" %>
<div id="DivShutter" runat="server">
    <div id="DivShutterHeight" runat="server">
        <div id="DivHeight" runat="server"></div>
    </div>
    <div id="DivShutterLamPos" runat="server">
        <div id="DivShutterLamPosSlider" runat="server">
            <div id="DivRoundSlider" runat="server"></div>
            <div id="DivLamPos" runat="server"></div>
        </div>
        <div id="DivShutterLamPosManual" runat="server"></div>
    </div>
    <div id="DivShutterButtons" runat="server">
        <div id="DivLamPosDownTilt" runat="server"></div>
    </div>
</div>
