<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/PasswordControl.ascx" TagPrefix="uc" TagName="PasswordControl" %>
<uc:ConfigRowControl ID="ConfigRowSecLevel" runat="server">
    <Content>
        <asp:Image ID="ImageSecLevel" runat="server" />
        <uc:PasswordControl ID="PasswordSecLevel" runat="server" />
    </Content>
</uc:ConfigRowControl>
