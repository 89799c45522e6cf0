<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigPasswords.aspx.cs" Inherits="Panels_Computer_Assistants_Security_ConfigPasswords" %>

<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/PasswordControl.ascx" TagName="PasswordControl" TagPrefix="uc" %>
<%@ Register Src="~/Panels/Computer/Assistants/Security/ConfigRowSecurityLevelPassword.ascx" TagName="ConfigRowSecurityLevelPassword" TagPrefix="uc" %>

<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
<uc:ConfigTabControl runat="server" HideSaveButton="true" Tab="<%$ Resources:Resource, CONFIG_PASSWORD_TAB %>" Title="<%$ Resources:Resource, CONFIG_PASSWORD_TITLE %>">
    <Content>
        <uc:ConfigRowControl ID="ConfigRowVisiLockPassword" runat="server" Title="<%$ Resources:Resource, CONFIG_PASSWORD_VISI_LOCK_TITLE %>" Subtitle="<%$ Resources:Resource, CONFIG_PASSWORD_VISI_LOCK_DESC %>">
            <Content>
                <uc:PasswordControl ID="PasswordVisiLock" runat="server" AllowNumbersOnly="true" Title="<%$ Resources:Resource, CONFIG_PASSWORD_VISI_LOCK_TITLE %>" />
            </Content>
        </uc:ConfigRowControl>
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword0" runat="server" SecurityLevel="0" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword1" runat="server" SecurityLevel="1" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword2" runat="server" SecurityLevel="2" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword3" runat="server" SecurityLevel="3" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword4" runat="server" SecurityLevel="4" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword5" runat="server" SecurityLevel="5" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword6" runat="server" SecurityLevel="6" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword7" runat="server" SecurityLevel="7" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword8" runat="server" SecurityLevel="8" />
        <uc:ConfigRowSecurityLevelPassword ID="ConfigRowSecLevelPassword9" runat="server" SecurityLevel="9" />
    </Content>
</uc:ConfigTabControl>
</asp:Content>
