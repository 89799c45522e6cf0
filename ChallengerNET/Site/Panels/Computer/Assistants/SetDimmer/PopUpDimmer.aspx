<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMap.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetDimmer_PopUpDimmer" %>
<%-- Plainest markup for the code-behind 122_ASP/src/PopUpDimmer.aspx.cs (no markup shipped). --%>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagPrefix="uc" TagName="Slider" %>
<asp:Content ID="Content" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <div>
        <uc:Button ID="ButtonAus" runat="server" Type="Press" OnClick="ButtonAusClicked" />
        <uc:Button ID="ButtonEin" runat="server" Type="Press" OnClick="ButtonEinClicked" />
        <uc:Button ID="Button100" runat="server" OnClick="Button100Clicked" />
    </div>
    <div>
        <uc:Slider ID="Slider" runat="server" MinVal="0" MaxVal="255" OnClick="SliderClicked" />
    </div>
    <div id="DivColor" runat="server">
        <asp:Label ID="LabelColorDimmer" runat="server" />
    </div>
    <div id="DivColorHue" runat="server">
        <uc:Slider ID="SliderColorHue" runat="server" Type="hue" MinVal="0" MaxVal="360" OnClick="SliderColorHueClicked" />
    </div>
    <div id="DivColorSaturation" runat="server">
        <uc:Slider ID="SliderColorSaturation" runat="server" Type="saturation" MinVal="0" MaxVal="255" OnClick="SliderColorSaturationClicked" />
    </div>
    <div>
        <uc:Button ID="ButtonCfg" runat="server" Symbol="tmi-settings" OnClick="ButtonCfgClicked" />
    </div>
</asp:Content>
