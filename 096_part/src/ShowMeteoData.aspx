<%@ Page MasterPageFile="~/MasterPages/Bootstrap.master" Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetMeteo_ShowMeteoData" Culture="auto" meta:resourcekey="PageResource1" UICulture="auto" CodeFile="ShowMeteoData.aspx.cs" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc4" %>
<%@ Register src="MeteoGraph.ascx" tagname="MeteoGraph" tagprefix="uc1" %>

<asp:Content ID="Content1" runat="server" contentplaceholderid="head">
    <link rel="stylesheet" type="text/css" href="<%=ResolveUrl("~/css/altavio-metering.css?rev16382")%>"/>
    <link rel="stylesheet" type="text/css" href="<%=ResolveUrl("~/css/altavio-meteo.css?rev16382")%>"/>
</asp:Content>
<asp:Content ID="Content2" runat="server" contentplaceholderid="ContentPlaceHolder">
    <div class="container" style="min-width: 575px;">

        <div>
            <div class="showdata-BackBtn">
                <uc4:Button ID="buttonBack" Symbol="tmi-arrow-left" runat="server" onclick="buttonBack_OnClick"/>
            </div>
            <div class="showData-Title">
                <h3>
                    <asp:Label
                    Text="<%$ Resources:Resource, CONFIG_METEO_DISPLAY_DATA %>" 
                    runat="server" />
                </h3>
            </div>
        </div>

        <div style="clear: both;"></div>

        <div class="showData-SubTitle">
            <h5>
                <asp:Label ID="Desc" runat="server" />
            </h5>
        </div>

        <div class="noselect showdata-meteoData">
            <asp:PlaceHolder ID="PlaceHolderShowMeteoData" runat="server"/>
        </div>

        <div class="clear"></div>

        <div style="width: 700px;">
            <uc1:MeteoGraph ID="Graph" runat="server" />
        </div>

    </div>
</asp:Content>
