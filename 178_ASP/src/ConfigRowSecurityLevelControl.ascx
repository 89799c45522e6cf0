<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ConfigRowSecurityLevelControl.ascx.cs" Inherits="UserControls_Config_ConfigRowSecurityLevelControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/SecurityLevelControl.ascx" TagPrefix="uc" TagName="SecurityLevelControl" %>
<uc:ConfigRowControl ID="ConfigRow" runat="server">
    <Content>
        <uc:SecurityLevelControl ID="SecurityLevelControl" runat="server" />
    </Content>
</uc:ConfigRowControl>
