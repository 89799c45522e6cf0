<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="EnergyFlow.aspx.cs" Inherits="mobile_Assistants_EnergyFlow" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("../css/mobile-energyFlow.css?rev16382")%>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">

    <div class="col-12 pt-3" Style="background-color: rgba(10,10,10,0.1);min-height:760px" runat="server">
        <div>
            <div>
                <div class="text-center"> 
                    <asp:Label CssClass="font-20" runat="server" Text="Unabhängigkeit "></asp:Label>
                    <div class="clearsmallSpace"></div>
                    <asp:Label CssClass="font-25 text-alien" ID="LabelStandalone" runat="server"></asp:Label>
                </div>
                <div class="clearsmallSpace"></div>
                <div class="w-100 text-center">
                    <div class="text-center">
                        <asp:Label CssClass="font-20 text-center" runat="server" Text="verbraucht / gekauft / verkauft"></asp:Label>
                        <div class="clearsmallSpace"></div>
                        <asp:Label CssClass="font-22 text-center" ID="LabelEnergyBoughtUsed" runat="server" ClientIDMode="Static"></asp:Label>
                        <div class="clearsmallSpace"></div>
                         <asp:Label CssClass="font-20 text-center" runat="server" Text="Anlage kosten"></asp:Label>
                        <div class="clearsmallSpace"></div>
                         <asp:Label CssClass="font-22 text-center" ID="LabelFinancial" runat="server" ClientIDMode="Static"></asp:Label>
                    </div>
                </div>
            </div>

        </div>
        <div class="clearsmallSpace"></div>
    </div>
    
    
    <script type="text/javascript" src="../scripts/mobile-energyFlow.js"></script>

</asp:Content>
