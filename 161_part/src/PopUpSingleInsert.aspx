<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpSingleInsert.aspx.cs" Inherits="Panels_Computer_ZeroConfig_PopUpSingleInsert" %>
<%@ MasterType TypeName="MasterPages_PopUpMain" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<asp:Content ID="ContentHead" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-zeroconfig.css?rev16382") %>"/>
</asp:Content>
<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server"><asp:Label ID="LabelTitle" runat="server" /></asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">
    
    <asp:UpdatePanel runat="server">
        <ContentTemplate>
        
    <div style="padding:5px;overflow-y: auto; overflow-x: hidden; max-height:510px">
        <div class="popupcontent" style="margin:0">
        
            <div id="DivError" runat="server" style="margin: 5px;font-size: small; color: red"></div>
            <div>
                <asp:Image ID="ImageController" runat="server" />
            </div>
            <div><asp:Label ID="LabelDevice" runat="server" /></div>
            <div>
                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_ADDRESS %>" /> 
                 <asp:Label ID="LabelAddress" runat="server" />
            </div>
            <div>
                <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" /> 
            </div>
            <div>
                <asp:TextBox ID="TextBoxDesc" runat="server" Width="100%" />
            </div>
            <div>
                <asp:Label runat="server" Text="<%$ Resources:Resource, BUILDING_SECTION %>" /> 
            </div>
            <div>
                <asp:ListBox ID="ListBoxMaps" runat="server" Width="100%" Rows="1" SelectionMode="Single" AutoPostBack="true" OnSelectedIndexChanged="ListBoxMaps_OnSelectedIndexChanged" />
            </div>
            <div id="DivNewMap" runat="server" visible="false">
                <asp:TextBox ID="TextBoxNewMap" runat="server" Width="100%" />
            </div>
        </div>
    </div>
    
    <div runat="server" style="position:absolute;bottom:0px;left:0px">
        <uc:Button ID="ButtonBack" runat="server" Width="105" Height="40" OnClientClick="top.showMainPopUp('../ZeroConfig/PopUpNewDevices.aspx', 330, 600); return false;" CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_BACK %>" />
    </div>
    
    <div runat="server" style="position:absolute;bottom:0px;right:0px">
        <uc:Button ID="ButtonInsert" runat="server" Color="Green" Width="120" Height="40" Text="<%$ Resources:Resource, BUTTON_INSERT %>" Tooltip="<%$ Resources:Resource, BUTTON_SAVE %>" OnClick="ButtonInsert_OnClick" />
    </div>

        </ContentTemplate>
    </asp:UpdatePanel>

</asp:Content>
