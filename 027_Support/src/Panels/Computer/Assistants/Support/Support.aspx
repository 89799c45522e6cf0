<%@ Page Title="" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true"
    CodeFile="Support.aspx.cs" Inherits="Panels_Computer_Assistants_Support_Support"
    Culture="auto" UICulture="auto" %>
<%@ Register TagPrefix="UserControls" TagName="Button" Src="~/UserControls/Button.ascx" %>

<asp:Content runat="server" ID="head" ContentPlaceHolderID="head">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-support.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="Server">

    <div class="w-100 inline-center mt-3" style="text-align: center">
        <asp:Label class="font-20 mb-3" Text="<%$ Resources:Resource,CONFIG_SUPPORT %>" runat="server"></asp:Label>
        <asp:UpdatePanel runat="server">
            <ContentTemplate>



                <%-- Hotline --%>
                <asp:Panel ID="PanelHotline" runat="server" >
                    <div class="leftSmallContainer">
                        <div class="leftLabelContainer">
                            <asp:Label CssClass="leftTitle" runat="server" style="color: red" Text="<%$ Resources:Resource,CONFIG_SUPPORT_HOTLINE %>"></asp:Label>
                        </div>
                    </div>
                    <div class="rightSmallContainer">
                        <asp:Label ID="LabelHotline" runat="server" Text="123456789" style="color: lightgreen" CssClass="leftTitle"></asp:Label>
                    </div>
                </asp:Panel>

                <div class="clear"/>

                <%--Support--%>
                <div class="leftContainer">
                    <div class="leftLabelContainer">
                        <asp:Label CssClass="leftTitle" runat="server" Text="<%$ Resources:Resource,CONFIG_SUPPORT_MANUFACTURER %>"></asp:Label>
                    </div>
                </div>

                <div class="rightContainer">
                    <asp:Label runat="server" Text="<b>Sample Vendor Ltd</b>
 
Sample Street 1
CH-0000 Sampletown
 
Tel.: +41 00 000 00 00 
Fax.: +41 00 000 00 01
 
Mail: <a href='mailto:mail@vendor.example'>mail@vendor.example</a>
Web: <a href='http://www.vendor.example' target='_new'>www.vendor.example</a>
 " CssClass="leftTitle"></asp:Label>
                    <div style="clear: both; margin-top: 20px;"></div>

                </div>

                <div class="clear"/>

                <%--Integrator--%>
                <asp:Panel ID="PanelIntegrator" runat="server" >


                    <div class="leftContainer">
                        <div class="leftLabelContainer">
                            <asp:Label CssClass="leftTitle" runat="server" Text="<%$ Resources:Resource,CONFIG_SUPPORT_INTEGRATOR %>"></asp:Label>

                        </div>
                        <div style="margin-top: 160px;">
                            <UserControls:Button ID="ButtonEdit" runat="server" Width="150" Height="40" Text='<%$ Resources:Resource,CONFIG_SUPPORT_BUTTON_EDIT %>' OnClick="ButtonEdit_OnClick" />
                            <UserControls:Button ID="ButtonSave" runat="server" Width="150" Height="40" Visible="False" Color="Green" Text='<%$ Resources:Resource,CONFIG_SUPPORT_BUTTON_SAVE %>' OnClick="ButtonSave_OnClick" />
                        </div>

                    </div>
                    <asp:Panel ID="PanelShowIntegrator" runat="server" class="rightContainer">
                            <asp:Label ID="Labelintegrator" runat="server" CssClass="leftTitle" style="color:#999999" Text="<%$ Resources:Resource,CONFIG_SUPPORT_INTEGRATOR_DESC %>"></asp:Label>
                            <div style="clear: both; margin-top: 50px;"></div>
                        </asp:Panel>
                    
                        <asp:Panel ID="PanelEditIntegrator" runat="server"  Visible="False" class="rightContainer" style="text-align: left; padding-left: 100px; padding-top: 5px;">

                            <asp:Label CssClass="inputLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_NAME %>"></asp:Label> <asp:Label runat="server" Text=":"></asp:Label>
                            <asp:TextBox ID="InputTitle" CssClass="input" Text="" runat="server"></asp:TextBox>
                            <div class="clear"> </div>


                            <asp:Label CssClass="inputLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_ADDRESS %>"></asp:Label><asp:Label runat="server" Text=":"></asp:Label>
                            <asp:TextBox ID="InputAddress" CssClass="input" TextMode="SingleLine" Text="" runat="server"></asp:TextBox>
                            <div class="clear"> </div>

                            <asp:Label CssClass="inputLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_TOWN %>"></asp:Label><asp:Label runat="server" Text=":"></asp:Label>
                            <asp:TextBox ID="InputPlace" CssClass="input" TextMode="SingleLine" Text="" runat="server"></asp:TextBox>
                            <div class="clear"> </div>
                            <asp:Label CssClass="inputLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_TEL %>"></asp:Label><asp:Label runat="server" Text=":"></asp:Label>
                            <asp:TextBox ID="InputTel" CssClass="input" Text="" runat="server"></asp:TextBox>
                            <div class="clear"> </div>
                            <asp:Label CssClass="inputLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_FAX %>"></asp:Label><asp:Label runat="server" Text=":"></asp:Label>
                            <asp:TextBox ID="InputFax" CssClass="input" Text="" runat="server"></asp:TextBox>
                            <div class="clear"> </div>
                            <asp:Label CssClass="inputLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_MAIL %>"></asp:Label><asp:Label runat="server" Text=":"></asp:Label>
                            <asp:TextBox ID="InputMail" CssClass="input" Text="" runat="server"></asp:TextBox>
                            <div class="clear"> </div>
                            <asp:Label CssClass="inputLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_WEB %>"></asp:Label><asp:Label runat="server" Text=":"></asp:Label>
                            <asp:TextBox ID="InputWeb" CssClass="input" Text="" runat="server"></asp:TextBox>
                            <div class="clear"> </div>
                            <asp:Label CssClass="inputLabel" runat="server" Text="<%$ Resources:Resource,CONFIG_HOTLINE %>"></asp:Label><asp:Label runat="server" Text=":"></asp:Label>
                            <asp:TextBox ID="InputHotline" CssClass="input" Text="" runat="server"></asp:TextBox>
                            <div style="clear: both; margin-top: 50px;"></div>
                        </asp:Panel>
                </asp:Panel>

                <div class="clear"> </div>


                 <%--Version--%>
                <asp:Panel ID="VersionLeftContainer" runat="server"  class="leftSmallContainer">
                    <div class="leftLabelContainer">
                        <asp:Label CssClass="leftTitle" runat="server" Text="<%$ Resources:Resource,CONFIG_SUPORT_VISI_VERSION %>"></asp:Label>
                    </div>
                </asp:Panel>
                <asp:Panel ID="VersionContainer" runat="server"  class="rightSmallContainer">
                    <asp:Label ID="LabelVisi" runat="server" Text="7.0" CssClass="leftTitle"></asp:Label>

                </asp:Panel>


                <div class="clear"/>

                <%--Browser--%>
                <div class="leftMediumContainer">
                    <div class="leftLabelContainer">
                        <asp:Label CssClass="leftTitle" runat="server" Text="<%$ Resources:Resource,BROWSER_VERSION %>"></asp:Label>
                    </div>
                </div>
                <div class="rightMediumContainer">
                    <asp:Label ID="LabelBrowser" runat="server" Text="Chrome Alpha 5.67897" CssClass="leftTitle"></asp:Label>
                </div>

                <div class="clear"/>

                <%--Serial--%>
                <div class="leftSmallContainer">
                    <div class="leftLabelContainer">
                        <asp:Label CssClass="leftTitle" runat="server" Text="<%$ Resources:Resource,SERIAL_NUMBER %>"></asp:Label>
                    </div>
                </div>
                <div class="rightSmallContainer">
                    <asp:Label ID="LabelSerial" runat="server" Text="123456789" CssClass="leftTitle"></asp:Label>

                </div>

            </ContentTemplate>
        </asp:UpdatePanel>
        </div>
    </div>

</asp:Content>
