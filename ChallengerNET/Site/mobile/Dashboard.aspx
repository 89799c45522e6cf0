<%@ Page Language="C#" MasterPageFile="~/MasterPages/Mobile.master" AutoEventWireup="true" Inherits="mobile_Dashboard" EnableViewState="false" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <div class="ib_mobile_TitleBar">
        <asp:PlaceHolder ID="PlaceHolderMenus" runat="server" />
    </div>
    <div class="ib_mobile_mainContentContainer ib_mobile_mainIframeContainer">
        <iframe id="IFrame" runat="server" clientidmode="Static" class="ib_mobile_mainIframe" scrolling="yes" frameborder="0"></iframe>
    </div>
</asp:Content>
