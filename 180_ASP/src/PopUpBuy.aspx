<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="PopUpBuy.aspx.cs" Inherits="Panels_Computer_Map_PopUpBuy" %>

<asp:Content ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%=this.Page.ResolveUrl("~/css/altavio-map.css?rev16382")%>"/>
    <link rel="stylesheet" type="text/css" href="<%=this.Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382")%>"/>
</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <div class="cancelDiv">
        <asp:Button ID="ButtonCancel" Style="display: none" runat="server" OnClick="ButtonCancel_OnClick"/>
        <div id="productsDiv">
            <div class="row" id="productShelf">
                <div class="container">
                    <div class="row" id="productRow">
                        <div class="col-4" id="DivCello">
                            <asp:Image id="ImageCello" width="150px" height="145px" style="background-size: contain" class="pt-4 pb-4" runat="server"/>         
                        </div>
                        <div class="col-4" id="DivCello2r">
                            <asp:Image id="ImageCello2r" width="150px" height="145px" style="background-size: contain" class="pt-4 pb-4" runat="server"/>         
                        </div>
                        <div class="col-4" id="DivMyStromSwitch">
                            <asp:Image ID="ImageMyStrom" width="116px" height="145px" style="background-size: contain" class="pt-4 pb-4" runat="server"/>    
                        </div>
                        <div class="col-4" id="DivHueLamp">
                            <asp:Image ID="ImageHueLamp" width="150px" height="145px" style="background-size: contain" class="pt-4 pb-4" runat="server"/>    
                        </div>
                        <div class="col-4" id="DivHueStarter">
                            <asp:Image ID="ImageHueStarter" width="290px" height="145px"  style="background-size: contain" class="pt-4 pb-4" runat="server"/>    
                        </div>
                        <div class="col-4" id="DivHueStripe">
                            <asp:Image ID="ImageHueStripe" width="150px" height="145px" style="background-size: contain" class="pt-4 pb-4" runat="server"/>    
                        </div>
                    </div>
                    <asp:HiddenField ID="HiddenSelectedProduct" Value="" runat="server"/>
                </div>

            </div>
        </div>
    </div>
    <div class="HiddenButtonDiv" id="hiddenBtn">
        <asp:Button ID="hiddenPostBackButton" Style="display: none" runat="server" OnClick="hiddenPostBack_OnClick"/>
    </div>
</asp:Content>
