<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigDevice.aspx.cs" Inherits="Panels_Computer_Assistants_Devices_ConfigDevice" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>

<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabControl ID="ConfigTabCloudDevice" runat="server">
        <Content>
        </Content>
    </uc:ConfigTabControl>
</asp:Content>
