<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true"
    CodeFile="Ecology.aspx.cs" Inherits="Panels_Computer_Assistants_Ecology_Ecology" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>

<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl"
    TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl"
    TagPrefix="uc2" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc7" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagName="Button" TagPrefix="uc3" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagName="ConfigSubRowControl"
    TagPrefix="uc9" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagName="BoolControl" TagPrefix="uc4" %>
<%@ Register Src="~/UserControls/Config/ConfigTabsControl.ascx" TagName="ConfigTabsControl"
    TagPrefix="uc1" %>
<asp:Content ID="Content1" runat="server" ContentPlaceHolderID="head">
</asp:Content>
<asp:Content ID="ContentTitle" runat="server" ContentPlaceHolderID="title">
    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, TAB_ASSISTANT_SUB_ECOLOGY %>"></asp:Label>
        <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
    </div>

    <div class="clearMediumSpace"></div>
</asp:Content>
<asp:Content ID="MainContent2" runat="server" ContentPlaceHolderID="ContentPlaceHolder">
    <uc1:ConfigTabControl ID="ConfigTabBuilding" runat="server" Tab="<%$ Resources:Resource, ENERGY_USAGE %>"
        Title="<%$ Resources:Resource, CONFIG_ECOLOGY_TITLE %>">
        <Content>
    <uc2:ConfigRowControl runat="server" Title="Setup" Subtitle="">
        <Content>
            <asp:UpdatePanel ID="UpdatePanelMain" runat="server">
                <ContentTemplate>
                    <div class="align-left">
                        <uc3:Button ID="Button_Assistant" runat="server" Text="<%$ Resources:Resource, SETUP_WITH_ASSISTANT %>"
                            TextColor="CDDCE5" TextSize="14" Width="230" ClientClick="$('.energyMainPanel').fadeIn();" />
                    </div>
                </ContentTemplate>
            </asp:UpdatePanel>
        </Content>
    </uc2:ConfigRowControl>
    <uc2:ConfigRowControl runat="server" Title="<%$ Resources:Resource, HEATING %>" Subtitle="<%$ Resources:Resource, CONFIG_ECOLOGY_SUMMARY_HEATING %>">
        <Content>
            <asp:Label runat="server" Width="170" Text="<%$ Resources:Resource, ENERGY_USAGE %>"></asp:Label>
            <asp:TextBox runat="server" ID="TextBoxEnergyUssageM2" ClientIDMode="Static" Width="120"
                CssClass="ml-3" PlaceHolder="<%$ Resources:Resource, ENERGY_USAGE %>">
            </asp:TextBox>
            <asp:Label ClientIDMode="Static" ID="LabelEnergyUssageM2" runat="server" Width="120" CssClass="ml-3"></asp:Label>
            <asp:Label runat="server" Text="Kwh/m²"></asp:Label>
            <div class="clearsmallSpace"></div>

            <asp:Label runat="server" Width="170" Text="<%$ Resources:Resource, EMMISION_FACTOR %>"></asp:Label>
            <asp:TextBox runat="server" ID="TextBoxCO2Ussage" ClientIDMode="Static" Width="120"
                CssClass="ml-3" PlaceHolder="<%$ Resources:Resource, EMMISION_FACTOR %>">
            </asp:TextBox>
            <asp:Label ClientIDMode="Static" ID="LabelCO2Ussage" runat="server" Width="120" CssClass="ml-3"></asp:Label>
            <asp:Label runat="server" Text="kgCO₂/kWh"></asp:Label>
            <div class="clearsmallSpace"></div>

            <asp:Label runat="server" Width="170" Text="<%$ Resources:Resource, PRICE %>"></asp:Label>
            <asp:TextBox runat="server" ID="TextBoxHeatingCost" ClientIDMode="Static" Width="120"
                Text="" CssClass="ml-3" PlaceHolder="<%$ Resources:Resource, PRICE %>">
            </asp:TextBox>
            <asp:Label ClientIDMode="Static" ID="LabeHeatingCost" runat="server" Width="120" CssClass="ml-3"></asp:Label>
            <asp:Label runat="server" Text="CHF/kWh"></asp:Label>
            <div class="clearsmallSpace"></div>

            <asp:Label runat="server" Width="170" Text="<%$ Resources:Resource, CONFIG_ECOLOGY_HEAING_BIO_PRECENT %>"></asp:Label>
            <asp:Label ClientIDMode="Static" ID="LabelBioMix" runat="server" Width="120" CssClass="ml-3"></asp:Label>
            <div class="bioMix initial-hidden">
                <asp:HiddenField ID="HiddenBio" runat="server" />
            </div>
            <asp:Label runat="server" Text="%"></asp:Label>
            <div class="clearsmallSpace"></div>

            <asp:Label runat="server" Width="170" Text="<%$ Resources:Resource, CONFIG_ECOLOGY_HEATING_ANNUAL_PERFORMANCE_JAZ %>"></asp:Label>
            <asp:Label ClientIDMode="Static" ID="LabelHeatingJaz" runat="server" Width="120" CssClass="ml-3"></asp:Label>
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ECOLOGY_HEATING_ANNUAL_PERFORMANCE_JAZ_UNIT %>"></asp:Label>
            <div class="jazHidden initial-hidden">
                <asp:HiddenField ID="HiddenJaz" runat="server" />
            </div>
            <div class="clearsmallSpace"></div>

            <asp:Label runat="server" Width="170" Text="<%$ Resources:Resource, CONFIG_ECOLOGY_HEATING_TEMPERATURE_FACTOR %>"></asp:Label>
            <asp:TextBox runat="server" ID="TextBoxEnergyUssagePerDegree" ClientIDMode="Static" Width="120" Text ="6"
                CssClass="ml-3" PlaceHolder="<%$ Resources:Resource, CONFIG_ECOLOGY_HEATING_TEMPERATURE_FACTOR %>">
            </asp:TextBox>
            <asp:Label ClientIDMode="Static" ID="LabelEnergyUssagePerDegree" runat="server" Width="120" CssClass="ml-3"></asp:Label>
            <asp:Label runat="server" Text="%/°C"></asp:Label>
            <div class="clearsmallSpace"></div>
        </Content>
    </uc2:ConfigRowControl>
    <uc2:ConfigRowControl runat="server" Title="<%$ Resources:Resource, ENEGRY_HOUSEHOLD_ELECTRICITY %>" Subtitle="<%$ Resources:Resource, ENEGRY_HOUSEHOLD_ELECTRICITY_SUMMARY %>">
        <Content>
                <asp:Label ID="LabelEnergyieInfo" runat="server" Width="170" Text="<%$ Resources:Resource, ENERGY_COST %>"></asp:Label>
                <asp:TextBox runat="server" ID="EnergyCost" ClientIDMode="Static" Width="120"
                    CssClass="ml-3" PlaceHolder="<%$ Resources:Resource, ENERGY_COST %>">
                </asp:TextBox>
        <asp:Label ClientIDMode="Static" ID="LabelEnergyCost" runat="server" Width="120" CssClass="ml-3"></asp:Label>
                <asp:Label runat="server" Text="CHF/kWh"></asp:Label>
                <div class="clearsmallSpace"></div>

                <asp:Label ID="Label1" runat="server" Width="170" Text="<%$ Resources:Resource, ENERGY_EMISSIONS %>"></asp:Label>
                <asp:TextBox runat="server" ID="TextBoxEnergyEmissions" ClientIDMode="Static" Width="120"
                    CssClass="ml-3" PlaceHolder="<%$ Resources:Resource, ENERGY_EMISSIONS %>">
                </asp:TextBox>
        <asp:Label ClientIDMode="Static" ID="LabelEnergyEmissions" runat="server" Width="120" CssClass="ml-3"></asp:Label>
                <asp:Label runat="server" Text="kgCO₂/kWh"></asp:Label>
        </Content>
    </uc2:ConfigRowControl>
    <uc2:ConfigRowControl runat="server" Title="<%$ Resources:Resource, HOUSEHOLD %>" Subtitle="<%$ Resources:Resource, HOUSEHOLD_SUMMARY %>">
        <Content>
                <asp:Label ID="Label2" runat="server" Width="170" Text="<%$ Resources:Resource, SIZE %>"></asp:Label>
                <asp:TextBox runat="server" ID="TextBoxBuildingSize" ClientIDMode="Static" Width="120"
                    CssClass="ml-3" PlaceHolder="<%$ Resources:Resource, SIZE %>">
                </asp:TextBox>
        <asp:Label ClientIDMode="Static" ID="LabelBuildingSize" runat="server" Width="120" CssClass="ml-3"></asp:Label>
        <asp:Label runat="server" Text="m&sup2"></asp:Label>
        </Content>
    </uc2:ConfigRowControl>
        </Content>
    </uc1:ConfigTabControl>
            <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, ASSISTANT_BUILDING_FINGERPRINT %>"></asp:Label>
            <div class="row">
            <div class="col-9 align-right">
                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_YEAR %>"></asp:Label>
                <div class="clearXSmallSpace"></div>
                <asp:Label runat="server" CssClass="font-12" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_YEAR_DESC %>"></asp:Label>
            </div>
            <div class="col-3 align-left">
                <div class="clearsmallSpace"></div>
                <asp:ListBox ClientIDMode="Static" runat="server" ID="PopUpDropDownBuildingYear" Rows="1"
                    SelectionMode="single" Width="250px">
                </asp:ListBox>
            </div>

            <%-- Building Size --%>
            <div class="clearLargeSpace"></div>
            <div class="align-left" style="width: 200px">
                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_SIZE %>"></asp:Label>
                <div class="clearXSmallSpace"></div>
                <asp:Label runat="server" CssClass="font-12" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_SIZE_DESC %>"></asp:Label>
            </div>
            <div class="col-3 align-left">
                <div class="clearsmallSpace"></div>
                <asp:TextBox runat="server" ClientIDMode="Static" PlaceHolder="m²" Text="" ID="PopUpBuildingSize" Width="250"></asp:TextBox>
            </div>

            <div class="clearLargeSpace"></div>
            <div class="align-left" style="width: 200px">
                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_HEATING %>"></asp:Label>
                <div class="clearXSmallSpace"></div>
                <asp:Label runat="server" CssClass="font-12" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_HEATING_DESC %>"></asp:Label>
            </div>
            <div class="col-3 align-left">
                <div class="clearsmallSpace"></div>
                <asp:ListBox ClientIDMode="Static" runat="server" ID="PopUpDropDownBuildingHeater" Rows="1"
                    SelectionMode="single" Width="250px">
                </asp:ListBox>
            </div>

            <%-- Bio --%>
            <div class="bioGas initial-hidden">
                <div class="clearLargeSpace"></div>
                <div class="align-left" style="width: 200px">
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ECOLOGY_HEAING_BIO_PRECENT %>"></asp:Label>
                    <div class="clearXSmallSpace"></div>
                    <asp:Label runat="server" CssClass="font-12" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_BIO_DESC %>"></asp:Label>
                </div>
                <div class="col-3 align-left">
                    <div class="clearsmallSpace"></div>
                    <asp:TextBox runat="server" Text="10" ClientIDMode="Static" PlaceHolder="BioGas" ID="PopUpTextBoxBio" Width="250"></asp:TextBox>
                </div>
            </div>

            <%-- Jaz --%>
            <div class="jaz initial-hidden">
                <div class="clearLargeSpace"></div>
                <div class="align-left" style="width: 200px">
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ECOLOGY_HEAING_ANNUAL_PERFORMANCE %>"></asp:Label>
                    <div class="clearXSmallSpace"></div>
                    <asp:Label runat="server" CssClass="font-12" Text="<%$ Resources:Resource, CONFIG_ECOLOGY_HEAING_ANNUAL_PERFORMANCE_DESC %>"></asp:Label>
                </div>
                <div class="col-3 align-left">
                    <div class="clearsmallSpace"></div>
                    <asp:TextBox runat="server" Text="3.5" ClientIDMode="Static" PlaceHolder="<%$ Resources:Resource, CONFIG_ECOLOGY_HEAING_ANNUAL_PERFORMANCE %>" ID="PopUpTextBoxJaz" Width="250"></asp:TextBox>
                </div>
            </div>

            <div class="clearLargeSpace"></div>
            <div class="align-left" style="width: 200px">
                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST %>"></asp:Label>
                <div class="clearXSmallSpace"></div>
                <asp:Label runat="server" CssClass="font-12" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST_DESC %>"></asp:Label>
            </div>
            <div class="col-3 align-left">
                <div class="clearsmallSpace"></div>
                <asp:TextBox runat="server" Text="0.20" ClientIDMode="Static" PlaceHolder="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_COST_PLACEHOLDER %>" ID="PopUpTextBoxEnergyCost" Width="250"></asp:TextBox>
            </div>

            <%-- Type of electricity --%>
            <div class="clearLargeSpace"></div>
            <div class="align-left" style="width: 200px">
                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_MIX %>"></asp:Label>
                <div class="clearXSmallSpace"></div>
                <asp:Label runat="server" CssClass="font-12" Text="<%$ Resources:Resource, CONFIG_ENERGY_FINGERPRINT_ELECTRICITY_MIX_DESC %>"></asp:Label>
            </div>
            <div class="col-3 align-left">
                <div class="clearsmallSpace"></div>
                <asp:ListBox ClientIDMode="Static" runat="server" ID="PopUpListBoxTypeOfElectricity" Rows="1"
                    SelectionMode="single" Width="250px">
                </asp:ListBox>
            </div>

            <div class="clearLargeSpace"></div>
            <div class="col-xs-offset-2 align-left" style="width: 200px">
                <uc3:Button runat="server" Color="green" TextColor="CDDCE5" Text="<%$ Resources:Resource, BUTTON_APPLY %>"
                    Width="150" ClientClick="ApplyAssistantValue();$('.energyMainPanel').fadeOut();" />
            </div>
            <div class="col-3 align-left">
                <uc3:Button runat="server" Color="red" TextColor="CDDCE5" Text="<%$ Resources:Resource, BUTTON_CANCEL %>"
                    Width="150" ClientClick="$('.energyMainPanel').fadeOut();" />
            </div>
            </div>

    <input type="hidden" id="HiddenLoaded" />
    <input type="hidden" id="HiddenCardHeating" value="CHauffage" />
    <input type="hidden" id="HiddenCardElectricity" value="CElectricite" />
    <input type="hidden" id="HiddenCardHome" value="CHome" />

    <div id="HeatingEnergy" class="jsChange ControlCache">
       ABC
    </div>
    <div class="jsChange ControlCache">
        
    </div>
    <div id="ControlElectricity" class="jsChange ControlCache">
           Electricity 
    </div>
    <div id="ControlHome" class="jsChange ControlCache">
        home land 
    </div>
</asp:Content>
