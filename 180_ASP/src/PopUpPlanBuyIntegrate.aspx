<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="PopUpPlanBuyIntegrate.aspx.cs" Inherits="Panels_Computer_Map_PopUpPlanBuyIntegrate" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc1" TagName="Button" %>

<asp:Content ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-map.css?rev16382") %>"/>
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="MainContent2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    
    <div class="integrate">
    <asp:Button ID="IntegrateButton" runat="server" style="display: none" OnClick="IntegrateButton_OnClick" />
        
    </div>
    
     <div class="cancelDiv">
    <asp:Button ID="ButtonCancel" runat="server" style="display: none" OnClick="ButtonCancel_OnClick" />
     </div>

    <asp:Image ID="ImagePlan" runat="server" Width="52px" Height="75px" style="margin-bottom: 30px; margin-top: 50px;" />

    <asp:Image ID="ImageShop" runat="server" Width="90px" Height="75px" style="margin-bottom: 30px; margin-top: 50px;" />

    <asp:Image ID="ImageIntegrate" runat="server" Width="80px" Height="75px" style="margin-bottom: 30px; margin-top: 50px;" />
</asp:Content>
