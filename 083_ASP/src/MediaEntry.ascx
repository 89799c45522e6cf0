<%@ Control Language="C#" AutoEventWireup="true" CodeFile="MediaEntry.ascx.cs" Inherits="UserControls_MediaEntry" %>
<div id="divmain" runat="server" class="mediaentry">
    <div id="divsymbol" runat="server" class="symbol"></div>
    <div id="divsymboltext" runat="server" class="symboltext"></div>
    <div id="divsymboltext2" runat="server" class="symboltext2" style="display:none"></div>
    <div id="divtitle" runat="server" class="title"></div>
    <div id="divsubtitle" runat="server" class="subtitle"></div>
    <div id="divsubsubtitle" runat="server" class="subsubtitle"></div>
    <div id="divsmallsymbol" runat="server" class="smallsymbol"></div>
</div>
