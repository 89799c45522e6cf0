<%@ Control Language="C#" AutoEventWireup="true" CodeFile="SharingApiControl.ascx.cs" Inherits="Panels_Computer_Assistants_Sharing_SharingApiControl" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>

<link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-sharing.css?rev16382") %>"/>


<div class="clearMediumSpace"></div>

<div class="w-100 inline-center">
    <asp:Label ID="ShareTitle" runat="server" class="font-20" />
    <div>
        <div>
            <uc:BootstrapButton ID="ButtonToggleShowOnlyEnabled" runat="server" Icon="tmi-align-justify" IconX="10" IconSize="20" TextSize="14" TextX="40" Height="30" Width="230" Text="Nur Freigegebene anzeigen" ClientClick="toogleDisplayOnlyAccess();" />
        </div>
    </div>

    <div class="clearMediumSpace"></div>

    
    <div class="inline-center dimmer">
        <div class="col-12 m-0 p-0 mt-3 mb-3">
            <uc:BootstrapButton ID="ButtonShowHideDimmer" runat="server" Icon="tmi-plus" IconX="15" IconSize="16" TextSize="14" ClientClick="toogleSection('dimmer');" Text="<%$ Resources:Resource, HOUSEBASE_TYPE_DIMMER_SHORT %>" />
        </div>
    </div>

    <div class="dimmerElements initial-hidden">
        <div class="clearsmallSpace"></div>
        <asp:PlaceHolder ID="DimmerPlaceHolder" runat="server" />
    </div>


    <div class="clearMediumSpace"></div>


    
    <div class="inline-center relais">
        <div class="col-12 m-0 p-0 mt-3 mb-3">
            <uc:BootstrapButton ID="ButtonShowHideRelais" runat="server" Icon="tmi-plus" IconX="15" IconSize="16" TextSize="14" ClientClick="toogleSection('relais');" Text="<%$ Resources:Resource, RELAY %>" />
        </div>
    </div>

    <div class="relaisElements initial-hidden">
        <div class="clearsmallSpace"></div>
        <asp:PlaceHolder ID="RelaisPlaceHolder" runat="server" />
    </div>

    <div class="clearMediumSpace"></div>


    
    <div class="inline-center shutter">
        <div class="col-12 m-0 p-0 mt-3 mb-3">
            <uc:BootstrapButton ID="ButtonShowHideShutter" runat="server" Icon="tmi-plus" IconX="15" IconSize="16" TextSize="14" ClientClick="toogleSection('shutter');" Text="<%$ Resources:Resource, HOUSEBASE_TYPE_SHUTTER_SHORT %>" />
        </div>
    </div>

    <div class="shutterElements initial-hidden">
        <div class="clearsmallSpace"></div>
        <asp:PlaceHolder ID="ShutterPlaceHolder" runat="server" />
    </div>

    <div class="clearMediumSpace"></div>


    
    <div class="inline-center meteo">
        <div class="col-12 m-0 p-0 mt-3 mb-3">
            <uc:BootstrapButton ID="ButtonShowHideMeteo" runat="server" Icon="tmi-plus" IconX="15" IconSize="16" TextSize="14" ClientClick="toogleSection('meteo');" Text="<%$ Resources:Resource, HOUSEBASE_TYPE_METEO_SHORT %>" />
        </div>
    </div>

    <div class="meteoElements initial-hidden">
        <div class="clearsmallSpace"></div>
        <asp:PlaceHolder ID="MeteoPlaceHolder" runat="server" />
    </div>

    <div class="clearMediumSpace"></div>


    
    <div class="inline-center director">
        <div class="col-12 m-0 p-0 mt-3 mb-3">
            <uc:BootstrapButton ID="ResponsiveButton2" runat="server" Icon="tmi-plus" IconX="15" IconSize="16" TextSize="14" ClientClick="toogleSection('director');" Text="<%$ Resources:Resource, HOUSEBASE_TYPE_DIRECTOR_LONG %>" />
        </div>
    </div>

    <div class="directorElements initial-hidden">
        <div class="clearsmallSpace"></div>
        <asp:PlaceHolder ID="DirectorPlaceHolder" runat="server" />
    </div>

    <div class="clearMediumSpace"></div>


    
    <div class="inline-center scene">
        <div class="col-12 m-0 p-0 mt-3 mb-3">
            <uc:BootstrapButton ID="ResponsiveButton1" runat="server" Icon="tmi-plus" IconX="15" IconSize="16" TextSize="14" ClientClick="toogleSection('scene');" Text="<%$ Resources:Resource, SCENES %>" />
        </div>
    </div>

    <div class="sceneElements initial-hidden">
        <div class="clearsmallSpace"></div>
        <asp:PlaceHolder ID="ScenePlaceHolder" runat="server" />
    </div>

    <div class="clearMediumSpace"></div>

</div>
