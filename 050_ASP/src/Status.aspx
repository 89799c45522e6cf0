<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true"
         Inherits="Panels_Computer_Assistants_Status_Status" CodeFile="Status.aspx.cs" %>
<%@ Register TagPrefix="cc1" Namespace="System.Web.UI.WebControls" Assembly="System.Web" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc1" TagName="BootstrapButton" %>


<asp:Content ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%=Page.ResolveUrl("~/css/altavio-status.css?rev16382")%>"/>
</asp:Content>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <div class="clearMediumSpace"></div>
    
    <div runat="server" id="DivShowTitle">
        <div class="w-100 inline-center">
            <asp:Label runat="server" ID="Title" class="font-20" Text='<%$ Resources:Resource, TAB_ASSISTANT_SUB_HOUSESTATE %>'></asp:Label>
            <div class="w-100 m-3 gradientLine-long"></div>
        </div>
        <div class="clearMediumSpace"></div>
    </div>

    <div class="container status-bootstrapContainer">

        <asp:UpdatePanel runat="server" ID="UpdatePanelMain" UpdateMode="Conditional">
            <ContentTemplate>

                <asp:PlaceHolder runat="server" ID="StatePlaceholder"/>

                <asp:Panel runat="server" ID="EditPanel">
                    <asp:Button runat="server" ID="newEditButtonClick" style="display: none" OnClick="ConfigureStatuses_OnClick"/>
                    <div class="NewEditButton" onclick="document.getElementById('<%=newEditButtonClick.ClientID%>').click()"></div>
                </asp:Panel>

                



            </ContentTemplate>
        </asp:UpdatePanel>


        <div class="clearMediumSpace"></div>

        <div class="inline-center">
            <div style="width: 70px">
                
                <uc1:BootstrapButton runat="server" ID="ShowAllBtn" Text="..." Height="50"
                                        Color="#" ClientClick="$('.hiddenStates').fadeIn();" />
            </div>
        </div>

        <div class="clearMediumSpace"></div>

        <div class="initial-hidden hiddenStates">
            <asp:PlaceHolder runat="server" ID="HiddenStates"/>
        </div>

    </div>


    <asp:UpdatePanel runat="server" ID="UpdatePanelAutoPostBack" UpdateMode="Conditional">
        <ContentTemplate>
            <asp:Timer runat="server" ID="TimerAutoPostBack" Interval="5000" Enabled="True" OnTick="Timer_Tick"/>
        </ContentTemplate>
    </asp:UpdatePanel>


</asp:Content>
