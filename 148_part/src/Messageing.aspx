<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Messageing_Messageing" CodeFile="Messageing.aspx.cs" %>
<%@ Register src="ConfigTabMessageGroup.ascx" tagname="ConfigTabMessageGroup" tagprefix="uc2" %>
<%@ Register src="~/UserControls/Config/ConfigTabsControl.ascx" tagname="ConfigTabsControl" tagprefix="uc3" %>
<%@ Register src="~/UserControls/Config/ConfigTabControl.ascx" tagname="ConfigTabControl" tagprefix="uc4" %>
<%@ Register src="~/UserControls/Config/ConfigRowControl.ascx" tagname="ConfigRowControl" tagprefix="uc6" %>
<%@ Register src="~/UserControls/Config/ConfigRowEmptyControl.ascx" tagname="ConfigRowEmptyControl" tagprefix="uc7" %>
<%@ Register src="~/UserControls/Button.ascx" tagname="ButtonControl" tagprefix="uc5" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%=Page.ResolveUrl("~/css/altavio-messageing.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" Runat="Server">

        <asp:UpdatePanel ID="MainUpdatePanel" runat="server" UpdateMode="Conditional">
        <ContentTemplate>

            <div class="clearMediumSpace"></div>
            
            <div class="w-100 inline-center">
                <asp:Label CssClass="font-20" ID="Label6" runat="server" Text="<%$ Resources:Resource, CONFIG_MESSAGEING_GROUP_EDIT %>" />
                <div class="w-100 m-3 gradientLine-long"></div>
            </div>
            <div class="clearMediumSpace"></div>

            <asp:PlaceHolder ID="PlaceHolderMessageGroup" runat="server"></asp:PlaceHolder>

            
            <uc4:ConfigTabControl runat="server" ID="ConfigTabNew" Tab="<%$ Resources:Resource,CONFIG_TAB_NEW %>" HideSaveButton="True" Title="<%$ Resources:Resource,CONFIG_MESSAGEING_GROUP_NEW %>">
                <Content>
                    <uc6:ConfigRowControl runat="server" ID="ConfigRowName" Title="<%$ Resources:Resource,Name %>">
                        <Content>
                            <asp:TextBox ID="TextBoxName" runat="server" CssClass="new-group-Textbox"></asp:TextBox>
                            <div class="padding-small">
                                <asp:Label ID="LabelError" runat="server" CssClass="new-group-error-label"></asp:Label>
                            </div>
                        </Content>
                    </uc6:ConfigRowControl>

                    <uc7:ConfigRowEmptyControl runat="server" ID="ConfigRowCreateMessageGroup">
                        <Content>
                            <div class="floatRight CreateNewMessageGroup">
                                <uc5:ButtonControl runat="server" ID="ButtonCreateMessageGroup" Width="200"
                                                   Height="40" Color="Green"
                                                   Text="<%$ Resources:Resource,BUTTON_CREATE %>"
                                                   onclick="ButtonCreateMessageGroup_OnClick"/>
                            </div>
                        </Content>
                    </uc7:ConfigRowEmptyControl>
                </Content>
            </uc4:ConfigTabControl>

        </ContentTemplate>
    </asp:UpdatePanel>

</asp:Content>
