<%@ Control Language="C#" AutoEventWireup="true" Inherits="UserControls_Button" %>
<span id="ButtonContainerSpan" runat="server">
    <asp:ImageButton ID="ImageButton" runat="server" CssClass="altavio-image-button" style="cursor:pointer" OnClick="ImageClick" />
    <span id="SpanIcon" runat="server">
        <i id="SpanIconI" runat="server"></i>
    </span>
</span>
