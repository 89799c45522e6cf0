<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="PopUpPlan.aspx.cs" Inherits="Panels_Computer_Map_PopUpPlan" %>

<asp:Content ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%=this.Page.ResolveUrl("~/css/altavio-map.css?rev16382")%>"/>
    <link rel="stylesheet" type="text/css" href="<%=this.Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382")%>"/>
</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <div id="productsDiv">
        <div class="row" id="productShelf">
            <div class="container">
                <div class="row" id="productRow">
                    <img src="/Visi2/Theme/Symbols/lunchBox.png" style="display: block; margin-left: auto; margin-right: auto; width:500px;">
                </div>
            </div>

        </div>
    </div>
    <script src="<%=this.Page.ResolveUrl("~/js/bootstrap.bundle.min.js?rev16382")%>"></script>
</asp:Content>
