<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="BootstrapButton.ascx.cs" Inherits="UserControls_BootstrapButton" %>
<div id="bootbtn" runat="server" class="min-w-100 bootstrapBtn">
    <div class="inline-center noselect">
        <div id="iconDiv" runat="server" class="iconDiv"></div>
        <div id="spanDiv" runat="server" class="spanDiv">
            <asp:Label ID="TextLabel" runat="server" CssClass="spanDivLabel" />
        </div>
    </div>

</div>
