<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Scenes_Scenes" CodeFile="Scenes.aspx.cs" %>
<%@ Register src="../../../../UserControls/Button.ascx" tagName="Button" tagPrefix="uc1" %>


<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">
<%@ Register Src="SceneControl.ascx" TagName="SceneControl" TagPrefix="uc1" %>

<div class="clearMediumSpace"></div>
    
    <div id="DivShowTitle" runat="server">
        <div class="w-100 inline-center">
            <asp:Label runat="server" class="font-20" Text="<%$ Resources:Resource, TAB_ASSISTANT_SUB_SCENES %>"></asp:Label>
            <div class="w-100 m-3 gradientLine-long"></div>
        </div>
        <div class="clearMediumSpace"></div>
    </div>

    <asp:UpdatePanel ID="MainUpdatePanel" runat="server" 
        UpdateMode="Conditional">
        <ContentTemplate>
            <asp:Panel ID="SceneContainer" runat="server" CssClass="container-fluid sceneTabel">
                <asp:PlaceHolder ID="ScenePlaceHolder" runat="server">
                </asp:PlaceHolder>
            </asp:Panel>

            <div class="clearMediumSpace"></div>
            <div class="w-100 m-3 gradientLine-long"></div>
            <div class="clearMediumSpace"></div>
            <div class="w-100 inline-center">
                <uc1:SceneControl ID="SceneControlAdd" runat="server" IsAdd="true" Symbol="tmi-plus" Text="<%$ Resources:Resource, BUTTON_ADD %>" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>

</asp:Content>
<asp:Content ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%=this.Page.ResolveUrl("~/css/altavio-scene.css?rev16382") %>"/>
</asp:Content>
