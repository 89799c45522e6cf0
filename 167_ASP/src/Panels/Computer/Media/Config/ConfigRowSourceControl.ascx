<%@ Control Language="C#" AutoEventWireup="true" CodeFile="Config_ConfigRowSourceControl.ascx.cs" Inherits="Panels_Computer_Media_Config_ConfigRowSourceControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl" TagPrefix="uc" %>
<uc:ConfigRowControl ID="ConfigRowSource" runat="server">
    <Content>
        <div style="float:right">
            <uc:Button ID="ButtonEditSource" runat="server" Width="88" Height="40" Color="Green" Text="<%$ Resources:Resource, BUTTON_EDIT %>" OnClick="ButtonEditSourceClicked" />
            <uc:Button ID="ButtonDeleteSource" runat="server" Width="87" Height="40" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="ButtonDeleteSourceClicked" />
        </div>
    </Content>
</uc:ConfigRowControl>
