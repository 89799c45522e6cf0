<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="Identities.aspx.cs" Inherits="Panels_Computer_Assistants_IdentityManagement_Identities" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpOneTextBox.ascx" TagPrefix="uc" TagName="PopUpOneTextBox" %>
<%@ Reference Control="~/Panels/Computer/Assistants/IdentityManagement/IdentityEntry.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-identities.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <uc:ConfigTabControl runat="server" ID="MainTab" Title="<%$ Resources:Resource, CONFIG_IDENTETIES_TITLE %>" Tab="<%$ Resources:Resource, CONFIG_IDENTETIES %>">
        <Content>
            <asp:PlaceHolder ID="PlaceHolderEntries" runat="server"></asp:PlaceHolder>

            
            <uc:ConfigRowControl runat="server" ID="newEntryRow" Subtitle="" Title="<%$ Resources:Resource, CONFIG_IDENTETIES_NEW_IDENTITY %>">
                <Content>
                    <div class="right-Button">
                        <uc:Button runat="server" ID="ButtonNewIdentity" Width="150" Height="45" Text="<%$ Resources:Resource, CONFIG_IDENTETIES_BUTTON_NEW_IDENTITY %>" OnClick="ButtonNewIdentity_OnClick" />
                    </div>
                </Content>
            </uc:ConfigRowControl>

            <uc:PopUpOneTextBox runat="server" ID="PopUpNewIdentity" Title="<%$ Resources:Resource, CONFIG_IDENTETIES_NEW_IDENTITY %>" Description="<%$ Resources:Resource, NAME %>" OkText="<%$ Resources:Resource, BUTTON_CREATE %>" DiscardText="<%$ Resources:Resource, BUTTON_CANCEL %>" OnEventSaveClicked="PopUpNewIdentity_OnEventSaveClicked" />

        </Content>
    </uc:ConfigTabControl>


</asp:Content>
