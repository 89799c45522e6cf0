<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMain.master" AutoEventWireup="true" CodeFile="PopUpBulkInsert.aspx.cs" Inherits="Panels_Computer_ZeroConfig_PopUpBulkInsert" MaintainScrollPositionOnPostBack="true" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>
<%@ Register Src="~/UserControls/ZeroConfig/BulkInsertControl.ascx" TagName="BulkInsertControl" TagPrefix="uc" %>
<asp:Content ID="ContentHead" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-zeroconfig.css?rev16382") %>"/>
    <style type="text/css">
        .popupcontent div
        {
            margin: 0 5px 0 0;
        }            
    </style>
    
    
     


</asp:Content>
<asp:Content ID="ContentTitle" ContentPlaceHolderID="title" runat="server">
    <asp:Label ID="LabelTitle" runat="server"></asp:Label>
    <asp:Label ID="NewMapMessage" runat="server" style="left: 200px;"></asp:Label>
    <div style="position: absolute; top: 0;right:0">
        <uc:Button ID="ButtonGotoSingleInsert" runat="server" Height="20" Width="120" Color="FF7F27" TextSize="13"
            OnClientClick="top.showMainPopUp('../../Computer/ZeroConfig/PopUpNewDevices.aspx', 330, 600); return false;"
            Text="<%$ Resources:Resource, BUTTON_INSERT_SINGLE %>" />
    </div>
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">

    <asp:UpdatePanel ID="BulkUpdatePanel" runat="server" UpdateMode="Conditional" ChildrenAsTriggers="false">
        <ContentTemplate>

            <div style="overflow-y: auto; overflow-x: hidden; max-height: 510px">

                <div id="DivError" runat="server" style="margin: 5px; font-size: small; color: red"></div>
                <div id="DivMsg" runat="server" style="margin: 5px; font-size: small; color: greenyellow"></div>

                <div class="popupcontent">

                    <div style="height: 30px">
                        <div runat="server" style="float: left; width: 60px">
                            <asp:CheckBox ID="SelectAllCheckBox" runat="server" AutoPostBack="true" OnCheckedChanged="SelectAllCheckBox_OnCheckedChanged" />
                            <asp:Label runat="server" Text="<%$ Resources:Resource, ALL %>"></asp:Label>
                        </div>
                        <div style="float: left; font-weight: bold; width: 200px">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, ADDRESS %>"></asp:Label>

                        </div>
                        <div style="float: left; width: 300px">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>"></asp:Label>
                        </div>
                        <div style="float: left; width: 250px">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, BUILDING_SECTION %>"></asp:Label>
                        </div>
                        <div style="clear: both"></div>
                    </div>

                    <asp:UpdatePanel ID="UpdatePanel1" runat="server" UpdateMode="Always" ChildrenAsTriggers="true">
                        <ContentTemplate>

                            <asp:PlaceHolder ID="PlaceHolderNewDevices" runat="server"></asp:PlaceHolder>

                        </ContentTemplate>
                    </asp:UpdatePanel>
                </div>
            </div>

        </ContentTemplate>
    </asp:UpdatePanel>


    <div runat="server" style="position: absolute; top: 515px; left: 0px;">
        <uc:Button ID="ButtonBack" runat="server" Width="105" Height="40"
            OnClientClick="top.showMainPopUp('../ZeroConfig/PopUpNewDevices.aspx', 330, 600); return false;"
            CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_BACK %>" />
    </div>

    <div style="position: absolute; top: 515px; right: 0">
        <uc:Button ID="ButtonInsertAll" runat="server" Color="54B17A" Width="120" Height="40"
            Text="<%$ Resources:Resource, BUTTON_INSERT %>" OnClick="ButtonInsertAll_OnClick" />
    </div>

</asp:Content>
