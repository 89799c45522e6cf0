<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Metering_DeepConfigMeterTrigger" %>
<%@ Register TagPrefix="Visi" TagName="ConfigTabControl" Src="~/UserControls/Config/ConfigTabControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="ConfigRowControl" Src="~/UserControls/Config/ConfigRowControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="PrgEditControl" Src="~/UserControls/Config/PrgEditControl.ascx" %>
<%@ Register TagPrefix="Visi" TagName="AnimatedListElements" Src="~/UserControls/AnimatedListElements.ascx" %>
<%@ Register TagPrefix="Visi" TagName="Button" Src="~/UserControls/Button.ascx" %>
<%-- Plainest markup for the code-behind 066_ASP/src/DeepConfigMeterTrigger.aspx.cs (no markup or generated class in the tree), laid out as 151's ConfigMeteoTrigger. --%>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <Visi:ConfigTabControl ID="ConfigTabMeteoTrigger" runat="server">
        <Content>
            <Visi:ConfigRowControl runat="server" Title="<%$ Resources:Resource, CONFIG_DESCRIPTION %>">
                <Content>
                    <asp:TextBox ID="DescTrigger" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl runat="server">
                <Content>
                    <Visi:PrgEditControl ID="PrgMain" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl runat="server">
                <Content>
                    <Visi:AnimatedListElements ID="DelayTimeChooser" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl runat="server">
                <Content>
                    <Visi:AnimatedListElements ID="BlockTimeChooser" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl runat="server">
                <Content>
                    <asp:DropDownList ID="DropDownValueType" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl runat="server">
                <Content>
                    <Visi:PrgEditControl ID="PrgRule" runat="server" />
                </Content>
            </Visi:ConfigRowControl>
            <Visi:ConfigRowControl runat="server" Title="<%$ Resources:Resource, DELETE %>">
                <Content>
                    <Visi:Button ID="DeleteTriggerButton" runat="server" Width="150" Color="Red" Text="<%$ Resources:Resource, CONFIG_METEO_TRIGGER_DELETE %>" OnClick="DeleteTriggerButton_OnClick" />
                </Content>
            </Visi:ConfigRowControl>
        </Content>
    </Visi:ConfigTabControl>
</asp:Content>
