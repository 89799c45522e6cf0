<%@ Page Language="C#" MasterPageFile="~/MasterPages/Mobile.master" AutoEventWireup="true" Inherits="Panels_Mobile_ShowPanel" EnableViewState="false" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:HiddenField ID="HiddenFieldLoadingTime" runat="server" ClientIDMode="Static" />
    <asp:HiddenField ID="HiddenFieldSelectedMenuId" runat="server" ClientIDMode="Static" />
    <div class="ib_mobile_TitleBar">
        <asp:PlaceHolder ID="PlaceHolderMenus" runat="server" />
    </div>
    <div class="ib_mobile_mainContentContainer ib_mobile_mainIframeContainer">
        <iframe id="IFrame" runat="server" clientidmode="Static" class="ib_mobile_mainIframe" scrolling="yes" frameborder="0"></iframe>
    </div>
</asp:Content>
