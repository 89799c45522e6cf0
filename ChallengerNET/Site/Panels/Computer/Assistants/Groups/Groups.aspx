<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Groups_Groups" %>
<%@ Register Src="~/Panels/Computer/Assistants/Groups/ConfigTabGroupControl.ascx" TagPrefix="uc" TagName="ConfigTabGroupControl" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:UpdatePanel ID="MainUpdatePanel" runat="server" UpdateMode="Conditional">
        <ContentTemplate>
            <uc:ConfigTabGroupControl ID="DimmerTab" runat="server" />
            <uc:ConfigTabGroupControl ID="RelaisTab" runat="server" />
            <uc:ConfigTabGroupControl ID="ShutterTab" runat="server" />
            <uc:ConfigTabGroupControl ID="MediaTab" runat="server" />
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
