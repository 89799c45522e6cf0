<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigMeteringRow.ascx.cs" Inherits="Panels_Computer_Assistants_Metering_ConfigMeteringRow" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/Panels/Computer/Assistants/Metering/PopUpAddManualData.ascx" TagPrefix="uc" TagName="PopUpAddManualData" %>
<uc:ConfigRowControl ID="ConfigRowMeter" runat="server">
    <Content>

        <asp:HiddenField ID="SelectedMeterToAddManualData" runat="server" />

        <div>
            <asp:Label ID="DescriptionLabel" runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" />
            <div style="float: right; margin-right: 20px;">
                <asp:TextBox ID="DescriptionTextBox" runat="server" Width="300px" />

            </div>
        </div>
        <div style="clear: both; height: 10px;"></div>

        <div>
            <div style="float: left; margin-top: 10px; width: 200px; overflow: hidden;">
                <asp:Label ID="AddValueLabel" runat="server" Text="<%$ Resources:Resource, ADD_VALUE_MANUALLY %>" />

            </div>
            <div style="float: right; margin-right: 20px;">
                <uc:Button ID="AddValueManualy" runat="server" Symbol="tmi-plus" Width="150" SymbolColor="green" OnClick="AddValueManualy_OnClick" />
            </div>
        </div>
        <div style="clear: both; height: 10px;"></div>
        <div>
            <div style="float: left; margin-top: 10px; width: 200px; overflow: hidden;">
                <asp:Label ID="ConfigText" runat="server" Text="<%$ Resources:Resource, CONFIG_METER_CONFIGURE %>" />
            </div>
            <div style="float: right; margin-right: 20px;">
                <uc:Button ID="ButtonGoToConfig" runat="server" Symbol="tmi-settings" Width="150" SymbolColor="blue" OnClick="ButtonGoToConfig_OnClick" />
            </div>
        </div>
        <div style="clear: both; height: 10px;"></div>
        <div>
            <div style="float: left; margin-top: 10px; width: 200px; overflow: hidden;">
                <asp:Label ID="Triggers" runat="server" Text="<%$ Resources:Resource, METER_CONFIGURE_TRIGGER %>" />
            </div>
            <div style="float: right; margin-right: 20px;">
                <uc:Button ID="ButtonGoToTriggers" runat="server" Symbol="tmi-chart-limit" Width="150" SymbolColor="blue" OnClick="ButtonGoToTriggers_OnClick" />
            </div>
        </div>
        <div style="clear: both; height: 10px;"></div>

        <div>
            <div style="float: left; margin-top: 10px; width: 200px; overflow: hidden;">
                <asp:Label ID="DeleteTriggerLabel" runat="server" Text="<%$ Resources:Resource, METER_DELETE %>" />
            </div>
            <div style="float: right; margin-right: 20px;">
                <uc:Button ID="ButtonDeleteMeter" runat="server" Symbol="tmi-cancel" Width="150" SymbolColor="red" OnClick="ButtonDeleteMeter_OnClick" />
            </div>
        </div>
        <div style="clear: both;"></div>


        <uc:PopUpAddManualData ID="PopUpManualEntry" runat="server" Title="Neuer Wert manuell hinzufügen" Description="<%$ Resources:Resource, DESCRIPTION %>" />

    </Content>
</uc:ConfigRowControl>
