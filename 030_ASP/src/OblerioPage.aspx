<%@ Register TagPrefix="zalsazo" TagName="ButtonBack" Src="~/UserControls/BootstrapButton.ascx" %>

<%@ Page Title="" Language="C#" AutoEventWireup="true" MasterPageFile="~/MasterPages/Bootstrap.master" CodeFile="OblerioPage.aspx.cs" Inherits="Panels_Computer_Assistants_InsertElement_OblerioPage" %>
<%@ Import Namespace="HouseBaseData" %>
<%@ Import Namespace="HouseBaseData.Interface" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" Runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-add.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">

    <asp:HiddenField ID="HiddenFieldMap" runat="server" ClientIDMode="Static" />

    
    
    
    <div id="PageOblerio">

        <div class="clearMediumSpace"></div>
        
        <div class="w-100 inline-center">
            <asp:Label class="font-20" runat="server" Text='<%$ Resources:Resource, MAP_ADD_OBLERIO_NEW_TITLE %>'/>
            <div class="w-100 m-3 gradientLine-long"></div>
        </div>
        <div class="clearMediumSpace"></div>

        <div style="position: absolute; top: 8px; left: 12px;">
            <zalsazo:ButtonBack ID="ButtonBack" runat="server" Height="40" Color="transparent" TextColor="aaa" ClientIDMode="Static" Text='<%$ Resources:Resource, BUTTON_BACK_SPECIAL_CHAR %>' />
        </div>

        <div class="clearLargeSpace"></div>
        <div class="center-block" style="width: 500px">
            <div class="min-w-100 mb-1 text-center">
                <asp:Label CssClass="font-20 alien" runat="server" Style="color: #BFFF2F" Text='<%$ Resources:Resource, MAP_ADD_OBLERIO_NEW_BUY %>' />&nbsp;&nbsp;&nbsp;&nbsp;<asp:Label CssClass="font-18" runat="server" Text='<%$ Resources:Resource, MAP_ADD_OBLERIO_TITLE %>' />
            </div>
            <div class="clearMediumSpace"></div>
            <div class="text-center" style="line-height: 1.8em">
                <asp:Label runat="server" Text='<%$ Resources:Resource, MAP_ADD_OBLERIO_INFO %>' />
            </div>
            <div class="clearMediumSpace"></div>
            <div class="text-center font-14" style="color: #BFFF2F">
                <p><asp:Literal runat="server" Text='<%$ Resources:Resource, MORE_INFORMATION %>' />
                </div>
            </div>
        </div>

        <div id="PageOblerioInterfaceList" runat="server" style="display: none">
            <div class="clearMediumSpace"></div>
            <h3><asp:Literal ID="TextOblerioFoundItems" runat="server" Text='<%$ Resources:Resource, MAP_ADD_OBLERIO_FOUND %>' /></h3>
            <div class="clearSmallSpace"></div>
            <div class="inline-center">
                <div class="min-w-100 text-left">
                    <!-- Liste mit Oblerio Controllers -->
                    <asp:PlaceHolder ID="PlaceHolderOblerioControllers" runat="server"></asp:PlaceHolder>
                </div>
            </div>
        </div>
    </div>
    
</asp:Content>
