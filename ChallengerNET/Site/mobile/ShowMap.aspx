<%@ Page Language="C#" MasterPageFile="~/MasterPages/Mobile.master" AutoEventWireup="true" Inherits="Panels_Mobile_ShowMap" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:HiddenField ID="HiddenFieldLoadingTime" runat="server" ClientIDMode="Static" />
    <asp:HiddenField ID="HiddenFieldSelectedMenuId" runat="server" ClientIDMode="Static" />
    <asp:HiddenField ID="ImageRefreshTimerInitial" runat="server" ClientIDMode="Static" />
    <asp:HiddenField ID="ImageRefreshTimer" runat="server" ClientIDMode="Static" />
    <asp:HiddenField ID="ImageRefreshTimerId" runat="server" ClientIDMode="Static" />
    <div class="ib_mobile_TitleBar">
        <asp:PlaceHolder ID="PlaceHolderMenus" runat="server" />
    </div>
    <div class="ib_mobile_mainContentContainer">
        <asp:UpdatePanel ID="UpdatePanelContent" runat="server">
            <ContentTemplate>
                <asp:PlaceHolder ID="PlaceHolderContent" runat="server" />
            </ContentTemplate>
        </asp:UpdatePanel>
    </div>
</asp:Content>
