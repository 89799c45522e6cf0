<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeFile="ConfigGraphics.aspx.cs" Inherits="Panels_Computer_Assistants_Statistics_ConfigGraphics" %>

<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagName="ConfigTabControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagName="ConfigRowControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagName="PrgEditControl" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="Server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-statistic.css?rev16382") %>"/>

</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">


    <asp:HiddenField ID="SelectedFileForUploadHiddenField" runat="server" />
    <uc:ConfigTabControl ID="GraphicTab" runat="server">
        <Content>

            <uc:ConfigRowControl ID="ConfigRowDescription" runat="server" Title="<%$ Resources:Resource, CONFIG_DESCRIPTION %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_GRAPHICS_DESCRIPTION_DESC %>">
                <Content>
                    <asp:TextBox ID="TextBoxDescription" runat="server" CssClass="ConfgiTextBox"></asp:TextBox>
                </Content>
            </uc:ConfigRowControl>


            <uc:ConfigRowControl ID="ConfigRowInterval" runat="server" Title="<%$ Resources:Resource, CONFIG_INTERVAL %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_GRAPHICS_INTERVAL_DESC %>">
                <Content>
                    <asp:TextBox ID="TextBoxInterval" runat="server" CssClass="ConfgiTextBox"></asp:TextBox>
                </Content>
            </uc:ConfigRowControl>

            <uc:ConfigRowControl ID="ConfigRowPrg" runat="server" Title="<%$ Resources:Resource, CONFIG_PROGRAM %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_GRAPHICS_PROGRAM_DESC %>">
                <Content>
                    <uc:PrgEditControl ID="Prg" runat="server" />
                </Content>
            </uc:ConfigRowControl>

            <uc:ConfigRowControl ID="ConfigRowBackground" runat="server" Title="<%$ Resources:Resource, CONFIG_BACKGROUND %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_GRAPHICS_BACKGROUND_DESC %>">
                <Content>

                    <asp:Image ID="ImageCurrentBackground" runat="server" />

                    <asp:UpdatePanel runat="server" UpdateMode="Conditional">
                        <ContentTemplate>
                            <asp:FileUpload ID="FileUpload" runat="server" />
                            <asp:Button ID="ButtonUploadFile" runat="server" Width="105px" Height="25px" style="display: none" Text="<%$ Resources:Resource, UPLOAD %>" OnClick="ButtonUploadClicked" /><br/>
                            <asp:Button ID="ButtonUpdate" runat="server" Width="105px" Height="25px" style="display: none" Text="<%$ Resources:Resource, UPLOAD %>" OnClick="ButtonUpdate_OnClick" /><br/>


                            <asp:Label ID="LabelUpload" runat="server" style="color: Red"></asp:Label>
                            <asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server" ValidationExpression="^.*\.(jpg|JPG|png|PNG|gif|GIF|jpeg|JPEG)$" ControlToValidate="FileUpload" ErrorMessage="<%$ Resources:Resource, POPUP_ICON_MSG_ERROR_INVALID_FORMAT %>"></asp:RegularExpressionValidator>

                        </ContentTemplate>
                        <Triggers>
                            <asp:PostBackTrigger ControlID="ButtonUploadFile" />
                        </Triggers>
                    </asp:UpdatePanel>

                </Content>
            </uc:ConfigRowControl>


            <uc:ConfigRowControl ID="ConfigRowheight" runat="server" Title="<%$ Resources:Resource, CONFIG_HEIGHT %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_GRAPHICS_HEIGHT_DESC %>">
                <Content>
                    <asp:TextBox ID="TextBoxHeight" runat="server" CssClass="ConfgiTextBox"></asp:TextBox>
                </Content>
            </uc:ConfigRowControl>

            <uc:ConfigRowControl ID="ConfigRowWidth" runat="server" Title="<%$ Resources:Resource, WIDTH %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_GRAPHICS_WIDTH_DESC %>">
                <Content>
                    <asp:TextBox ID="TextBoxWidth" runat="server" CssClass="ConfgiTextBox"></asp:TextBox>
                </Content>
            </uc:ConfigRowControl>

            <uc:ConfigRowControl ID="ConfigRowFilename" runat="server" Title="<%$ Resources:Resource, FILENAME %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_FILENAME_DESC %>">
                <Content>
                    <asp:TextBox ID="TextBoxFilename" runat="server" CssClass="ConfgiTextBox"></asp:TextBox>
                </Content>
            </uc:ConfigRowControl>

            <uc:ConfigRowControl ID="ConfigRowFtp" runat="server" Title="<%$ Resources:Resource, CONFIG_STATISTICS_FTP_UPLOAD %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_FTP_UPLOAD_DESC %>">
                <Content>
                    <asp:Label runat="server" Text="Server" Width="100px"></asp:Label> <asp:TextBox ID="TextBoxFTPPath" runat="server" CssClass="ConfgiTextBox"></asp:TextBox>
                    <div style="clear: both; height: 10px;"></div>
                    <asp:Label runat="server" Width="100px" Text="<%$ Resources:Resource, USERNAME %>"></asp:Label> <asp:TextBox ID="TextBoxFTPUsername" runat="server" CssClass="ConfgiTextBox"></asp:TextBox>
                    <div style="clear: both; height: 10px;"></div>
                    <asp:Label runat="server" Width="100px" Text="<%$ Resources:Resource, PASSWORD %>"></asp:Label> <asp:TextBox ID="TextBoxFTPPassword" runat="server" CssClass="ConfgiTextBox"></asp:TextBox>
                     <div style="clear: both; height: 10px;"></div>
                    <asp:Label ID="FTPStatusLabel" runat="server" Width="100px" Text="<%$ Resources:Resource, CONFIG_STATISTICS_FTP_UPLOAD_STATUS %>"></asp:Label>
                </Content>
            </uc:ConfigRowControl>
            
            

            <uc:ConfigRowControl ID="ConfigRowDelete" runat="server" Title="<%$ Resources:Resource, CONFIG_STATISTICS_GRAPHICS_DELETE %>" Subtitle="<%$ Resources:Resource, CONFIG_STATISTICS_GRAPHICS_DELETE_DESC %>">
                <Content>
                    <div class="button-right">
                        <uc:Button ID="ButtonDelete" runat="server" Width="100" Height="30" Color="Red" Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="DeleteClicked" />
                    </div>
                </Content>
            </uc:ConfigRowControl>

        </Content>
    </uc:ConfigTabControl>
</asp:Content>
