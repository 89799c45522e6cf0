<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigMeteringTab.ascx.cs" Inherits="Panels_Computer_Assistants_Metering_ConfigMeteringTab" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/MultiButtonControl.ascx" TagPrefix="uc" TagName="MultiButtonControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<uc:ConfigTabControl runat="server" ID="ConfigTabMeterGroup" Tab="" Title="" HideSaveButton="false">
    <Content>
        <uc:ConfigRowControl runat="server" Title="<%$ Resources:Resource, CONFIG_METERING_CHOOSE_DIAGRAM_TYPE %>" Subtitle="<%$ Resources:Resource, CONFIG_METERING_CHOOSE_DIAGRAM_TYPE_DESC %>">
            <Content>
                <div style="float: right; margin-right: 5px;">
                    <uc:MultiButtonControl runat="server" ID="MultiSelectType" AllowMultipleSelection="false" />
                </div>
            </Content>
        </uc:ConfigRowControl>

        
        <asp:PlaceHolder runat="server" ID="MeterPlaceHolder" />

        
        <uc:ConfigRowControl runat="server" Title="<%$ Resources:Resource, CONFIG_METERING_CREATE_NEW_METER %>" Subtitle="<%$ Resources:Resource, CONFIG_METERING_CREATE_NEW_METER_DESC %>">
            <Content>
                <asp:Label runat="server" Width="160px" Text="<%$ Resources:Resource, DESCRIPTION %>" />
                <asp:TextBox runat="server" ID="TextBoxName" Width="300px" CssClass="new-metering-Textbox" />
                <div class="padding-small">
                    <asp:Label runat="server" ID="LabelError" CssClass="new-meter-error-label" />
                </div>

                <div class="floatRight CreateNewMetering" style="float: right; margin-top: 10px;margin-right: 23px">
                    <uc:Button runat="server" ID="ButtonCreateMetering" Width="200" Height="40" Color="Green" Text="<%$ Resources:Resource, BUTTON_CREATE %>" OnClick="ButtonCreateMetering_OnClick" />
                </div>

            </Content>
        </uc:ConfigRowControl>

    </Content>
</uc:ConfigTabControl>
