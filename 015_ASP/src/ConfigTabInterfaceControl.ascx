<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="ConfigTabInterfaceControl.ascx.cs" Inherits="UserControls_Config_ConfigTabInterface" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigSubRowControl.ascx" TagPrefix="uc" TagName="ConfigSubRowControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<uc:ConfigTabControl ID="ConfigTabInterface" runat="server" ShowRefreshButton="true" Tab="<%$ Resources:Resource, INTERFACE %>" Title="<%$ Resources:Resource, CONFIG_INTERFACE_SETTINGS %>">
    <Content>
        <uc:ConfigRowControl ID="ConfigRowInterface" runat="server" Title="<%$ Resources:Resource, INTERFACE %>">
            <Content>
                <asp:ListBox ID="ListBoxInterface" runat="server" Width="200px" Rows="1" SelectionMode="Single" OnSelectedIndexChanged="ListBoxInterfaceChanged" />
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowControl ID="ConfigRowStatus" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_INTERFACE_CURRENT_VALUE %>">
            <Content>
                <div>
                    <asp:UpdatePanel ID="UpdatePanelStatus" runat="server" UpdateMode="Conditional">
                        <ContentTemplate>
                        <div style="float:left">
                            <asp:Label ID="LabelStatus" runat="server" style="font-family:Courier New;font-size:small" />
                        </div>
                         <div style="float:right">
                            <uc:Button ID="ButtonUpdate" runat="server" Symbol="Bt-Update.png" Tooltip="<%$ Resources:Resource, CONFIG_BUTTON_UPDATE_TOOLTIP %>" OnClick="ButtonUpdateStatusClicked" />
                        </div>
                    </ContentTemplate>
                    </asp:UpdatePanel>
                </div>
            </Content>
        </uc:ConfigRowControl>
        <asp:PlaceHolder ID="PlaceHolderAddresses" runat="server" />
        <asp:PlaceHolder ID="PlaceHolderSubAddresses" runat="server" />
        <uc:ConfigRowControl ID="ConfigRowEmgOff" runat="server" Title="<%$ Resources:Resource, CONFIG_INTERFACE_EMERGENCY_OFF %>" Subtitle="<%$ Resources:Resource, CONFIG_INTERFACE_EMERGENCY_OFF_DESC %>">
            <Content>
                <uc:ConfigSubRowControl ID="ConfigSubRowEmgOff" runat="server" IsLastSubRow="true" Title="<%$ Resources:Resource, CONFIG_INTERFACE_IS_EMERGENCY_OFF %>">
                    <Content>
                        <uc:BoolControl ID="BoolEmgOff" runat="server" OnText="<%$ Resources:Resource, BUTTON_YES %>" OffText="<%$ Resources:Resource, BUTTON_NO %>" />
                    </Content>
                </uc:ConfigSubRowControl>
            </Content>
        </uc:ConfigRowControl>
    </Content>
</uc:ConfigTabControl>
