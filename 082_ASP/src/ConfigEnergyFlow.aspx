<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigEnergyFlow.aspx.cs" Inherits="Panels_Computer_Assistants_Energy_ConfigEnergyFlow" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="altavio" TagName="ConfigRow" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="altavio" TagName="ConfigTab" %>
<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">

</asp:Content>

<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server">
    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, CONFIG_ENERGYFLOW_TITLE %>"></asp:Label>
        <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
    </div>

    <div class="clearMediumSpace"></div>
</asp:Content>

<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <altavio:ConfigTab ID="ConfigTabBuilding" runat="server" Tab="<%$ Resources:Resource, ENERGY_FLOW %>" Title="<%$ Resources:Resource, CONFIG_ENERGYFLOW_TITLE %>">
        <Content>

            <altavio:ConfigRow runat="server" Title="Solar" Subtitle="Meteo für die Leistung des Solarpanels<br/>(+) → Stromproduktion">
                <Content>
                    <altavio:ConfigSubRow>
                        <Content>
                            <div style="margin: 16px;">
                                <asp:ListBox ID="ListBoxSol" runat="server" Width="350px" Rows="1" SelectionMode="Single"></asp:ListBox>
                            </div>
                        </Content>
                    </altavio:ConfigSubRow>
                </Content>
            </altavio:ConfigRow>

            <altavio:ConfigRow runat="server" Title="Netz" Subtitle="Meteo für die Leistung des Stromnetzes<br/>(+) → Bezug vom Netz">
                <Content>
                    <altavio:ConfigSubRow>
                        <Content>
                            <div style="margin: 16px;">
                                <asp:ListBox ID="ListBoxNet" runat="server" Width="350px" Rows="1" SelectionMode="Single"></asp:ListBox>
                            </div>
                        </Content>
                    </altavio:ConfigSubRow>
                </Content>
            </altavio:ConfigRow>

            <altavio:ConfigRow runat="server" Title="Batterie" Subtitle="Meteo für die Leistung der Batterie<br/>(+) → Bezug aus der Batterie">
                <Content>
                    <altavio:ConfigSubRow>
                        <Content>
                            <div style="margin: 16px;">
                                <asp:ListBox ID="ListBoxBat" runat="server" Width="350px" Rows="1" SelectionMode="Single"></asp:ListBox>
                            </div>
                        </Content>
                    </altavio:ConfigSubRow>
                </Content>
            </altavio:ConfigRow>

            <altavio:ConfigRow runat="server" Title="Skalierungsfaktor" Subtitle="Maximal Wert in kW zum Skalieren der 24h Leistungsgrafiken">
                <Content>
                    <altavio:ConfigSubRow>
                        <Content>
                            <div style="margin: 8px;">
                                <asp:TextBox ID="TextBoxMaxForScale" runat="server" Width="80px"></asp:TextBox>
                            </div>
                        </Content>
                    </altavio:ConfigSubRow>
                </Content>
            </altavio:ConfigRow>

            <altavio:ConfigRow runat="server" Title="Batterie Ladung" Subtitle="Meteo für den Ladezustand der Batterie">
                <Content>
                    <altavio:ConfigSubRow>
                        <Content>
                            <div style="margin: 16px;">
                                <asp:ListBox ID="ListBoxBatLevel" runat="server" Width="350px" Rows="1" SelectionMode="Single"></asp:ListBox>
                            </div>
                        </Content>
                    </altavio:ConfigSubRow>
                </Content>
            </altavio:ConfigRow>

            <altavio:ConfigRow runat="server" Title="Simulation" Subtitle="Simulationsmodus anstatt der aktuellen Meteo Werte werden folgende Werte genutzt">
                <Content>
                    <altavio:ConfigSubRow>
                        <Content>
                            <div style="margin: 16px;">
                                <asp:CheckBox ID="CheckBoxSimulation" runat="server" Width="350px" />
                                <div>
                                    <asp:TextBox ID="TextBoxSol" runat="server" Width="80px"></asp:TextBox>
                                </div>
                                <div>
                                    <asp:TextBox ID="TextBoxBat" runat="server" Width="80px"></asp:TextBox>
                                </div>
                                <div>
                                    <asp:TextBox ID="TextBoxNet" runat="server" Width="80px"></asp:TextBox>
                                </div>
                                <div>
                                    <asp:TextBox ID="TextBoxBatLevel" runat="server" Width="80px"></asp:TextBox>
                                </div>
                            </div>
                        </Content>
                    </altavio:ConfigSubRow>
                </Content>
            </altavio:ConfigRow>

        </Content>
    </altavio:ConfigTab>

</asp:Content>
