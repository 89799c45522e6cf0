<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Config_ConfigRowListEntryControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRow" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/RefreshPicture.ascx" TagPrefix="uc" TagName="RefreshPicture" %>
<%-- Plainest markup for the code-behind 178_ASP/src/ConfigRowListEntryControl.ascx.cs (no markup or generated class in the tree). --%>
<uc:ConfigRow ID="ConfigRow" runat="server">
    <Content>
        <uc:RefreshPicture ID="RefreshImagePreview" runat="server" />
        <uc:Button ID="ButtonSet" runat="server" OnClick="ButtonSetClicked" />
        <uc:Button ID="ButtonEdit" runat="server" OnClick="ButtonEditClicked" />
        <uc:Button ID="ButtonUp" runat="server" OnClick="ButtonUpClicked" />
        <uc:Button ID="ButtonDown" runat="server" OnClick="ButtonDownClicked" />
        <uc:Button ID="ButtonDelete" runat="server" OnClick="ButtonDeleteClicked" />
    </Content>
</uc:ConfigRow>
