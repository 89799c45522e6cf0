<%@ Page Language="C#" MasterPageFile="~/MasterPages/Mobile.master" AutoEventWireup="true" Inherits="Panels_Mobile_ShowMedia" EnableViewState="false" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <asp:UpdatePanel ID="UpdatePanelMain" runat="server" ClientIDMode="Static">
        <ContentTemplate>

        <asp:HiddenField ID="HiddenFieldLoadingTime" runat="server" ClientIDMode="Static" />
        <asp:HiddenField ID="HiddenFieldSelectedMenuId" runat="server" ClientIDMode="Static" />

        <div class="ib_mobile_TitleBar" runat="server">
            <asp:PlaceHolder ID="PlaceHolderMenus" runat="server" />
        </div>
    </ContentTemplate>
    </asp:UpdatePanel>
                                      
    <asp:UpdatePanel ID="UpdatePanelContent" runat="server" ClientIDMode="Static" UpdateMode="Conditional">
        <ContentTemplate>
        <div class="ib_mobile_mainContentContainer ib_mobile_mainIframeContainer">
            <iframe id="IFrame" runat="server" clientidmode="Static" class="ib_mobile_mainIframe" scrolling="yes" frameborder="0" allowtransparency="true"></iframe>
        </div>
    </ContentTemplate>
    </asp:UpdatePanel>

</asp:Content>
