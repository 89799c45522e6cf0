<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetItem_ConfigItem" %>
<%@ Register Src="~/UserControls/Config/ConfigTabCommonControl.ascx" TagPrefix="uc" TagName="ConfigTabCommonControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPositionControl.ascx" TagPrefix="uc" TagName="ConfigTabPositionControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabVisualisationControl.ascx" TagPrefix="uc" TagName="ConfigTabVisualisationControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabPrgControl.ascx" TagPrefix="uc" TagName="ConfigTabPrgControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabInterfaceControl.ascx" TagPrefix="uc" TagName="ConfigTabInterfaceControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx" TagPrefix="uc" TagName="ConfigTabFunctionDescriptionControl" %>
<asp:Content ID="MainContent" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <uc:ConfigTabCommonControl ID="ConfigTabCommon" runat="server" />
    <uc:ConfigTabControl ID="ConfigTabItem" runat="server">
        <Content>
            <uc:ConfigRowControl ID="ConfigRowUpload" runat="server">
                <Content>
                    <asp:Image ID="ImageItemPicture" runat="server" />
                    <uc:Button ID="ButtonDeleteItemPicture" runat="server" OnClick="ButtonDeleteItemPictureClicked" />
                    <div id="DivUploadPicture" runat="server">
                        <asp:FileUpload ID="PictureUpload" runat="server" />
                        <asp:UpdatePanel ID="UpdatePanelUploadButton" runat="server">
                            <ContentTemplate>
                                <asp:Button ID="ButtonUploadPicture" runat="server" OnClick="ButtonUploadPictureClicked" />
                            </ContentTemplate>
                            <Triggers>
                                <asp:PostBackTrigger ControlID="ButtonUploadPicture" />
                            </Triggers>
                        </asp:UpdatePanel>
                        <asp:Label ID="LabelUploadPicture" runat="server" />
                    </div>
                </Content>
            </uc:ConfigRowControl>
        </Content>
    </uc:ConfigTabControl>
    <uc:ConfigTabPositionControl ID="ConfigTabPosition" runat="server" />
    <uc:ConfigTabVisualisationControl ID="ConfigTabVisu" runat="server" />
    <uc:ConfigTabPrgControl ID="ConfigTabPrg" runat="server" />
    <uc:ConfigTabInterfaceControl ID="ConfigTabInterface" runat="server" />
    <uc:ConfigTabFunctionDescriptionControl ID="ConfigTabFunctionDesc" runat="server" />
</asp:Content>
