<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap2.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetStoren_PopUpShutter" CodeFile="PopUpShutter.aspx.cs" meta:resourcekey="PageResource1" %>

<%@ Register Src="~/mobile/UserControls/MobileMapPopupShutter.ascx" TagName="MobileMapPopupShutter" TagPrefix="uc1" %>

<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">
<asp:UpdatePanel ID="UpdatePanelMain" runat="server">
    <ContentTemplate>
    <asp:HiddenField ID="ProcLamPos" meta:resourcekey="ProcLamPosResource1" runat="server" Value="0"></asp:HiddenField>
    <asp:HiddenField ID="ProcHeight" meta:resourcekey="ProcHeightResource1" runat="server" Value="0"></asp:HiddenField>
    <asp:HiddenField ID="HeightDisabled" meta:resourcekey="HeightDisabledResource1" runat="server"></asp:HiddenField>
    <asp:HiddenField ID="LamPosDisabled" meta:resourcekey="LamPosDisabledResource1" runat="server"></asp:HiddenField>
    <asp:HiddenField ID="LamPosManual" meta:resourcekey="LamPosManualResource1" runat="server"></asp:HiddenField>


     <asp:UpdatePanel ID="UpdatePanel1" runat="server" meta:resourcekey="UpdatePanel1Resource1" UpdateMode="Conditional">
        <ContentTemplate>
            <div id="popUpInfo" class="ib_mobile_ButtonContainer w-100 desktop" runat="server" meta:resourcekey="popUpInfoResource1">
                <uc1:MobileMapPopupShutter ID="shutterMobile" runat="server" /> 
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>

    <%--Buttons--%>
    <div>
        <uc1:Button ID="ButtonAuf" OnClick="ButtonAufClicked" runat="server" Symbol="tmi-arrow-up" Color="4F5D65" />
        <uc1:Button ID="ButtonStop" OnClick="ButtonStopClicked" runat="server" Symbol="tmi-stop" Color="4F5D65" />
        <uc1:Button ID="ButtonAb" OnClick="ButtonAbClicked" runat="server" Symbol="tmi-arrow-down" Color="4F5D65" />
    </div>
    <div>
        
        <div style="position: absolute; left: 0px; bottom: 0px;">
            <uc1:Button ID="ButtonCfg" OnClick="ButtonCfgClicked" runat="server" Symbol="tmi-settings" SymbolColor="Blue"
                Color="4F5D65" Tooltip="<%$ Resources:Resource, CONFIGURE %>" />
        </div>

        <div style="position:absolute;right:0px;bottom:0px">
            <uc1:Button ID="ButtonClose" OnClick="ButtonCloseClicked" runat="server" Color="4F5D65" Symbol="tmi-cancel" SymbolSize="16" SymbolColor="Red" Tooltip="<%$ Resources:Resource, BUTTON_CLOSE %>" />
            <uc1:Button ID="ButtonOk" Visible="false" OnClick="ButtonOkClicked" runat="server" Symbol="tmi-ok" Color="4F5D65" SymbolColor="Green" Tooltip="<%$ Resources:Resource, SAVE_AND_CLOSE %>" />
        </div>
    </div>

    </ContentTemplate>
</asp:UpdatePanel>
</asp:Content>
