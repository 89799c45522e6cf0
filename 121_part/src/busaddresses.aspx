<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="BusAddresses.aspx.cs" Inherits="Panels_Computer_Assistants_Diagnosis_BusAddresses" %>

<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Reference Control="ConfigTabBusAddress.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= this.Page.ResolveUrl("~/css/altavio-bus.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="title" runat="Server">
    <div class="clearMediumSpace"></div>
    
    <div class="w-100 inline-center">
        <asp:Label runat="server" class="font-20 mb-3" Text="<%$ Resources:Resource, TAB_ASSISTANT_SUB_BUS_ADRESSES %>"></asp:Label>
        <div class="w-100 mt-3" style="background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px"></div>
    </div>

    <div class="clearMediumSpace"></div>
</asp:Content>
<asp:Content ID="Content3" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">
    <asp:PlaceHolder ID="PlaceHolderBusAddresses" runat="server"></asp:PlaceHolder>
</asp:Content>
