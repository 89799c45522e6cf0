<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="Statistics.aspx.cs" Inherits="Panels_Computer_Assistants_Statistics_Statistics" MaintainScrollPositionOnPostBack="true" %>

<%@ Register Src="~/Panels/Computer/Assistants/Statistics/PopUpStatisticControl.ascx" TagPrefix="uc" TagName="PopUpStatisticControl" %>
<%@ Register Src="~/Panels/Computer/PopUps/PopUpOneTextBox.ascx" TagPrefix="uc" TagName="PopUpOneTextBox" %>
<%@ Reference Control="~/Panels/Computer/Assistants/Statistics/CSVControl.ascx" %>
<%@ Reference Control="~/Panels/Computer/Assistants/Statistics/GraphicControl.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-statistic.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">

    <asp:UpdatePanel runat="server">
        <ContentTemplate>

            <div class="clearMediumSpace"></div>
            
            <div class="w-100 inline-center">
                <asp:Label ID="Title" runat="server" class="font-20" Text="<%$ Resources:Resource, CONFIG_STATISTICS_TITLE %>"></asp:Label>
                <div class="w-100 m-3 gradientLine-long"></div>
            </div>
            <div class="clearMediumSpace"></div>

            <div class="container">

                <asp:PlaceHolder ID="ControlPlaceHolder" runat="server"></asp:PlaceHolder>
                
                
                <asp:Panel ID="MainDiv" runat="server" CssClass="mainDivClass">

                    <asp:Panel ID="CreatePanel" runat="server">

                        <div class="createNewMainDiv tmi-plus" onclick="document.getElementById('<%= CreateButton.ClientID %>').click()">

                            <div class="CreateImageDiv">
                                <asp:Button ID="CreateButton" runat="server" style="display: none" OnClick="CreateButton_OnClick"/>
                            </div>
                        </div>

                    </asp:Panel>

                    <asp:Panel ID="ChooseCreatePanel" runat="server" Visible="False">

                        <div class="createNewContainer" onclick="document.getElementById('<%= ButtonCreateImage.ClientID %>').click()">

                            <asp:Panel runat="server" class="CreateNewImageContainer tmi-camera-image" ToolTip="<%$ Resources:Resource, CONFIG_STATISTICS_CREATE_NEW_IMAGE %>">
                                <asp:Button ID="ButtonCreateImage" runat="server" style="display: none" OnClick="ButtonCreateImage_OnClick"/>
                            </asp:Panel>
                        </div>

                        <div class="createNewContainer" style="background-color: black;" onclick="document.getElementById('<%= ButtonCreateCSV.ClientID %>').click()">

                            <div class="CreateNewCsvContainer">
                                <asp:Button ID="ButtonCreateCSV" runat="server" style="display: none" OnClick="ButtonCreateCSV_OnClick"/>
                                <asp:Image ID="ImageCSV" runat="server"/>
                            </div>
                        </div>

                    </asp:Panel>

                    <div class="mainPageLabelContainer">
                        <asp:Label ID="LabelName" runat="server" CssClass="PopUpDescriptionLabel" Text="<%$ Resources:Resource, CONFIG_STATISTICS_CREATE_NEW_ELEMENT %>" ToolTip="<%$ Resources:Resource, CONFIG_STATISTICS_CREATE_NEW_ELEMENT_DESC %>"></asp:Label>
                    </div>

                </asp:Panel>

            </div>

            
            <uc:PopUpStatisticControl runat="server" ID="PopUpStatistic" PopUpVisible="False"/>
            
            <uc:PopUpOneTextBox runat="server" ID="PopUpNewGraphic" Title="<%$ Resources:Resource, CONFIG_STATISTICS_CREATE_NEW_GRAPHIC %>" Description="<%$ Resources:Resource, CONFIG_NAME %>" OnEventSaveClicked="PopUpNewGraphic_OnEventSaveClicked"/>
            <uc:PopUpOneTextBox runat="server" ID="PopUpNewCSV" Title="<%$ Resources:Resource, CONFIG_STATISTICS_CREATE_NEW_CSV_PICKER %>" Description="<%$ Resources:Resource, CONFIG_NAME %>" OnEventSaveClicked="PopUpNewCSV_OnEventSaveClicked"/>

        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
