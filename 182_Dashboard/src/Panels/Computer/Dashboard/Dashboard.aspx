<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="Dashboard.aspx.cs" Inherits="Panels_Computer_Dashboard_Dashboard" EnableViewState="false" %>

<%@ Register Src="~/Panels/Computer/Dashboard/DashboardWidgetPopUp.ascx" TagPrefix="uc" TagName="DashboardWidgetPopUp" %>
<%@ Register Src="~/Panels/Computer/Dashboard/DashboardConfig.ascx" TagPrefix="uc" TagName="DashboardConfig" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-dashboard.css?rev16382") %>"/>
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-newslider.css?rev16382") %>"/>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio-widget.js?rev16382") %>"></script>
    <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio-newslider.js?rev16382") %>"></script>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <asp:UpdatePanel ID="MainUpdatePanel" runat="server" UpdateMode="Conditional">
        <ContentTemplate>
            <div class="col-12" style="background-color: transparent;min-width: 310px">
                
                <div class="clearMediumSpace"></div>

                
                <div class="w-100 inline-center">
                    <asp:Label runat="server" class="font-20" ID="Title"></asp:Label>
                    <div runat="server" id="cfgBtn" class="align-right mr-3 font-20 tmi-equalizer configBtn" onclick="$('.popupConfig').fadeIn();"></div>
                    <div class="w-100 gradientLine-long"></div>
                </div>

                <div class="clearMediumSpace"></div>
                
                
                <div runat="server" class="w-100 inline-center noselect" id="TopPanel">

                    
                    <div class="leftHouse align-left col-xs-4 pl-0 pr-0 minw-100px">
                        <div class="w-100 h-100">
                            <div id="meteoDiv" runat="server" ClientIDMode="Static" class="meteoDiv text-nowrap">
                                <div class="weatherDiv font-35 pr-2 text-center"></div>
                                <div class="text-right hidden-xs">
                                    <div id="WeatherLabel" runat="server" ClientIDMode="Static" class="font-14 text-right weather-label"></div>
                                </div>
                                <div class="text-right hidden-sm hidden-md hidden-lg" style="max-width: 68px; white-space: nowrap;text-overflow: ellipsis">
                                    <div id="WeatherLabelMobile" runat="server" ClientIDMode="Static" class="font-14 text-right weather-label"></div>
                                </div>

                            </div>
                        </div>
                    </div>

                    
                    <div id="centerHouse" runat="server" class="centerHouse col-4">
                        <div class="inline-center">
                            <div class="tmi-house text-alien houseSmybol"></div>
                            <div class="text-center text-alien houseStateDiv">
                                <asp:Label ID="MainStatusLabel" runat="server" ClientIDMode="Static" Text="" Width="150px"></asp:Label>
                            </div>
                            <div id="HouseAttendSymbol" runat="server" ClientIDMode="Static" class="text-alien font-25 house-in-symbol"></div>
                        </div>
                    </div>


                    
                    <div class="rightHouse align-right col-xs-4 pl-0 pr-0 minw-100px">
                        
                        <div class="align-left sunDiv">

                            <div id="SunRiseDiv" runat="server" class="align-left sunrise-div" ClientIDMode="Static">
                                <div>
                                    <div>
                                        <asp:Label ID="SunRiseTime" runat="server" ClientIDMode="Static" CssClass="font-12 sunRiseTime"></asp:Label>
                                    </div>
                                </div>
                            </div>

                            <div id="SunSetDiv" runat="server" ClientIDMode="Static" class="align-left sunset-div">
                                <div>
                                    <div>
                                        <asp:Label ID="SunSetTime" runat="server" ClientIDMode="Static" CssClass="font-12 sunSetTime"></asp:Label>
                                    </div>
                                </div>
                            </div>

                            
                            <div id="SunAngle" runat="server" ClientIDMode="Static" class="align-left sunangleDiv">
                                <div>
                                    <div>
                                        <asp:Label ID="CurrentSunAngle" runat="server" ClientIDMode="Static" CssClass="font-12 align-left currentSunAngle"></asp:Label>
                                    </div>
                                </div>
                            </div>
                        </div>
                    </div>

                    <div id="BotHouse" runat="server" class="botHouse w-100 inline-center">

                    </div>

                    <div class="w-100 gradientLine-long"></div>
                </div>
                
            </div>
            <div class="clearMediumSpace"></div>
            
            <div class="w-100 pt-3" style="background-color: transparent">

                <div class="widgetDiv">
                    <asp:UpdatePanel ID="WidgetUpdatePanel" runat="server" ClientIDMode="Static" UpdateMode="Conditional">
                        <ContentTemplate>
                            
                            <asp:PlaceHolder runat="server" ID="PlaceHolderWidgets"></asp:PlaceHolder>

                            
                            <div runat="server" id="addNewWidgetBtn" class="col-12 col-sm-6 col-md-4 col-lg-3 pt-2 align-left" onclick="$('.popupAddNew').fadeIn();SetHeightBasedOnWindow();" style="cursor: pointer">
                            </div>
                        </ContentTemplate>
                    </asp:UpdatePanel>
                </div>

                <div class="clearsmallSpace w-100"></div>

            </div>
            
            <div class="initial-hidden popupAddNew">
                <uc:DashboardWidgetPopUp runat="server" ID="popupNew" />
            </div>

            <div class="initial-hidden popupConfig" style="z-index: 500">
                <uc:DashboardConfig runat="server" ID="PopupConfig" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
