<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Processors_ProcessorControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRow" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<uc:ConfigRow ID="EntryRow" runat="server">
    <Content>
        <asp:Label ID="StatusLabel" runat="server" />
        <uc:Button ID="ExecuteButton" runat="server" Symbol="tmi-play" OnClick="ExecuteButton_OnClick" />
        <asp:Button ID="newEditButtonClick" runat="server" Text="..." OnClick="ConfigButton_OnClick" />
    </Content>
</uc:ConfigRow>
