<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigMeterTrigger.aspx.cs" Inherits="Panels_Computer_Assistants_Metering_ConfigMeterTrigger" %>

<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Reference Control="~/UserControls/Config/ConfigRowEmptyControl.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-metering.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">


    <asp:UpdatePanel ID="MainUpdatePanel" runat="server" UpdateMode="Conditional">
        <ContentTemplate>

            <uc:ConfigTabControl ID="MeterTriggerTab" runat="server">
                <Content>
                    <uc:ConfigRowControl ID="ConfigRowInfo" runat="server" Title="<%$ Resources:Resource, CONFIG_INFORMATION %>" Subtitle="<%$ Resources:Resource, CONFIG_MESSURMENTS %>">
                        <Content>
                            <div class="noselect">
                                <asp:PlaceHolder ID="PlaceHolderShowMeteoData" runat="server" />
                            </div>
                          </Content>
                    </uc:ConfigRowControl>

                    <uc:ConfigRowControl ID="ConfigRowTriggerConsumption" runat="server" Title="<%$ Resources:Resource, CONFIG_METER_TRIGGER_CONSUMPTION %>" Subtitle="<%$ Resources:Resource, CONFIG_METEO_TRIGGER_DEFINE_TRIGGER %>">
                        <Content>

                            <div class="configTriggerDiv">
                                <div class="configTriggerButton">
                                    <asp:Button ID="ConfigConsumtpionButton" runat="server" style="display: none" OnClick="ConfigConsumption_OnClick" />
                                    <div class="NewEditButton" onclick="document.getElementById('<%= ConfigConsumtpionButton.ClientID %>').click()"></div>
                                </div>
                            </div>

                            <div class="noselect">
                                <asp:PlaceHolder ID="PlaceHolderMeteoTriggersConsumption" runat="server" />
                            </div>
                        </Content>
                    </uc:ConfigRowControl>

                    <uc:ConfigRowControl ID="ConfigRowTriggerProduction" runat="server" Title="<%$ Resources:Resource, CONFIG_METER_TRIGGER_PRODUCTION %>" Subtitle="<%$ Resources:Resource, CONFIG_METEO_TRIGGER_DEFINE_TRIGGER %>">
                        <Content>

                            <div class="configTriggerDiv">
                                <div class="configTriggerButton">
                                    <asp:Button ID="ConfigProductionButton" runat="server" style="display: none" OnClick="ConfigProduction_OnClick" />
                                    <div class="NewEditButton" onclick="document.getElementById('<%= ConfigProductionButton.ClientID %>').click()"></div>
                                </div>
                            </div>

                            <div class="noselect">
                                <asp:PlaceHolder ID="PlaceHolderMeteoTriggersProductions" runat="server" />
                            </div>
                        </Content>
                    </uc:ConfigRowControl>
                    
                    <asp:HiddenField ID="HiddenSelectedPopUp" runat="server" />

                    
                    <asp:Panel ID="PanelSetMinMax" runat="server" Height="150px" CssClass="popUpMinMax" style="padding: 15px;" Visible="false">
                        <div style="font-size: 13px;">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_METER_TRIGGER_POPUP_TITLE %>" />
                        </div>
                        <asp:UpdatePanel runat="server">
                            <ContentTemplate>

                                
                                <div style="margin-top: 20px">
                                    <asp:Label ID="TextMin" runat="server" Text="Verbrauch Min setzen" />
                                    <asp:Label runat="server" Text=":" />
                                    <asp:TextBox ID="TextBoxSetMin" runat="server" Width="150px" />
                                    <asp:Label ID="TextUnitMin" runat="server" />

                                    <div style="clear: both; height: 5px;"></div>

                                    <asp:Label ID="TextMax" runat="server" Text="Verbrauch Max setzen" />
                                    <asp:Label runat="server" Text=":" />
                                    <asp:TextBox ID="TextBoxSetMax" runat="server" Width="150px" />
                                    <asp:Label ID="TextUnitMax" runat="server" />
                                </div>

                            </ContentTemplate>
                        </asp:UpdatePanel>
                        <div class="popUpButtonsContainer">
                            <uc:Button ID="SetMinMax" runat="server" Symbol="tmi-ok" Height="40" Width="50" SymbolColor="Green" OnClick="SetMinMax_OnClick" />
                            <uc:Button ID="Cancel" runat="server" Symbol="tmi-cancel" Height="40" Width="50" SymbolColor="Red" OnClick="Cancel_OnClick" />
                        </div>
                    </asp:Panel>


                </Content>
            </uc:ConfigTabControl>

        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
