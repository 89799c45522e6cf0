<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigCategories.aspx.cs" Inherits="Panels_Computer_Assistants_IdentityManagement_ConfigCategories" %>

<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-identities.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">


    <uc:ConfigTabControl ID="ConfigTokenTab" runat="server" Tab="<%$ Resources:Resource, CONFIG_IDENTITIES_CATEGORIES %>" Title="<%$ Resources:Resource, CONFIG_IDENTITIES_CATEGORIES_MANAGE %>">
        <Content>

            <asp:PlaceHolder ID="CategoryPlaceHolder" runat="server"></asp:PlaceHolder>


            <uc:ConfigRowControl ID="ConfigrowNewEntry" runat="server" Title="<%$ Resources:Resource, BUTTON_NEW_ENTRY %>" Subtitle="<%$ Resources:Resource, CONFIG_IDENTITY_ATTRIBUTES_NEW_DESC %>">
                <Content>


                    <asp:Panel runat="server" CssClass="status-Container configTextBox-Container">
                        <div style="float: left;">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_IDENTITIES_CATEGORY_NAME %>"></asp:Label>

                        </div>
                        <div style="float: right">
                            <asp:TextBox ID="TextBoxNewKey" runat="server" Width="350px"></asp:TextBox>

                        </div>

                        <div style="clear: both"></div>

                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_IDENTITIES_CATEGORY_VALUE %>"></asp:Label>
                        <asp:TextBox ID="TextBoxNewValue" runat="server" Width="350px"></asp:TextBox>
                    </asp:Panel>


                    <div class="right-Button spaceTop">
                        <uc:Button ID="NewEntry" runat="server" Width="100" Color="Green" Text="<%$ Resources:Resource, BUTTON_NEW_ENTRY %>" OnClick="NewEntry_OnClick" />
                    </div>

                </Content>
            </uc:ConfigRowControl>


        </Content>
    </uc:ConfigTabControl>


</asp:Content>
