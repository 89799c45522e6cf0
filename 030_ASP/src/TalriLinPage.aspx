<%@ Register TagPrefix="zalsazo" TagName="ButtonBack" Src="~/UserControls/BootstrapButton.ascx" %>

<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="TalriLinPage.aspx.cs" Inherits="Panels_Computer_Assistants_InsertElement_TalriLinPage" %>
<%@ Import Namespace="HouseBaseData" %>
<%@ Import Namespace="HouseBaseData.Interface" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" Runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-add.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">

    <asp:HiddenField ID="HiddenFieldMap" runat="server" ClientIDMode="Static" />

    
    
    
    <div id="PageTalriLin">

        <div class="clearMediumSpace"></div>
        
        <div class="w-100 inline-center">
            <asp:Label class="font-20" runat="server" Text='<%$ Resources:Resource, MAP_ADD_TALRILIN_NEW_TITLE %>'/>
            <div class="w-100 m-3 gradientLine-long"></div>
        </div>
        <div class="clearMediumSpace"></div>

        <div style="position: absolute; top: 8px; left: 12px;">
            <zalsazo:ButtonBack ID="ButtonBack" runat="server" Height="40" Color="transparent" TextColor="aaa" ClientIDMode="Static" Text='<%$ Resources:Resource, BUTTON_BACK_SPECIAL_CHAR %>' />
        </div>

        <div class="clearLargeSpace"></div>
        <div class="center-block" style="width: 500px">
            <div class="min-w-100 mb-1 text-center">
                <asp:Label CssClass="font-20 alien" runat="server" Style="color: #BFFF2F" Text='<%$ Resources:Resource, MAP_ADD_TALRILIN_NEW_BUY %>' />&nbsp;&nbsp;&nbsp;&nbsp;<asp:Label CssClass="font-18" runat="server" Text='<%$ Resources:Resource, MAP_ADD_TALRILIN_TITLE %>' />
            </div>
            <div class="clearMediumSpace"></div>
            <div class="text-center" style="line-height: 1.8em">
                <asp:Literal runat="server" Text='<%$ Resources:Resource, MAP_ADD_TALRILIN_INFO %>' />
            </div>
            <div class="clearMediumSpace"></div>
            <div class="text-center font-14" style="color: #BFFF2F">
                <p><asp:Literal runat="server" Text='<%$ Resources:Resource, MAP_ADD_SUPPLIER %>' />:<br/>Example Supplier AG<br/>+41 00 000 00 00&nbsp; &nbsp;info@supplier.example</p>
            </div>


        </div>

    </div>
    

</asp:Content>
