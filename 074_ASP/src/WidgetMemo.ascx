<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetMemo.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetMemo" %>
<div runat="server" id="memoPanel" class="w-100 inline-center" style="line-height: 75px">
    
    <asp:Label runat="server" CssClass="font-18" style="" ID="MemoText" />

</div>
