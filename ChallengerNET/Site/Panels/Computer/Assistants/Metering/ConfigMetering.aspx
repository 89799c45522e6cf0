<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Metering_ConfigMetering" %>
<%@ Register Src="~/Panels/Computer/Assistants/Metering/ConfigMeteringTab.ascx" TagPrefix="uc" TagName="ConfigMeteringTab" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:UpdatePanel ID="MainUpdatePanel" runat="server">
        <ContentTemplate>
            <uc:ConfigMeteringTab ID="ElectricityTab" runat="server" />
            <uc:ConfigMeteringTab ID="WaterTab" runat="server" />
            <uc:ConfigMeteringTab ID="HeatingTab" runat="server" />
            <uc:ConfigMeteringTab ID="GasTab" runat="server" />
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
