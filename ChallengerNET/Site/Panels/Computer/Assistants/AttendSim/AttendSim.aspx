<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_AttendSim_AttendSim" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>
<%@ Register Src="~/Panels/Computer/Assistants/AttendSim/AttendSimEntryControl.ascx" TagPrefix="uc" TagName="AttendSimEntryControl" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <div id="DivShowTitle" runat="server"></div>
    <uc:BootstrapButton ID="ButtonRec" runat="server" />
    <uc:BootstrapButton ID="ButtonPlay" runat="server" />
    <uc:BootstrapButton ID="ButtonOff" runat="server" />
    <asp:PlaceHolder ID="DimmerPlaceHolder" runat="server" />
    <asp:PlaceHolder ID="RelaisPlaceHolder" runat="server" />
    <asp:PlaceHolder ID="ShutterPlaceHolder" runat="server" />
</asp:Content>
