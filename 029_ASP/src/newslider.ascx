<%@ Control Language="C#" AutoEventWireup="true" CodeFile="NewSlider.ascx.cs" Inherits="UserControls_NewSlider" %>

<script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio-newslider.js?rev16382")%>"></script>
<link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/bootstrap/bootstrap.addon.css?rev16382")%>"/>
<link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/jquery/jquery-ui.min-1.11.4.css?rev16382")%>"/>
<link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-newslider.css?rev16382")%>"/>



<div class="w-100 h-100" style="position: relative;">
    
<%--Value, PostBackurl, Range (max/min) themecolor  --%>

<div id="leftTextContainer" runat="server" class="sliderTextContainer Left">
    <asp:Label ID="LeftTxt" runat="server"></asp:Label>
</div>


<div class="slider-tooltip w-100">


<div class="w-100 slider newSlider minh-100" id="sliderDiv" runat="server">
    <div class="hiddenValue">
        <asp:HiddenField ID="HValue" runat="server" />
    </div>
    <div class="hiddenMin">
        <asp:HiddenField ID="HMin" runat="server" />
    </div>
    <div class="hiddenMax">
        <asp:HiddenField ID="HMax" runat="server" />
    </div>
    <div class="hiddenType">
        <asp:HiddenField ID="HType" runat="server" />
    </div>
    <div class="hiddenPostBackUrl">
        <asp:HiddenField ID="HPostBackUrl" runat="server" />
    </div>
    <div class="hiddenPostBackInterval">
        <asp:HiddenField ID="HPostbackInterval" runat="server" />
    </div>
    
     <div class="hiddenColor">
        <asp:HiddenField ID="HColor" runat="server" />
    </div>
    
     <div class="hiddenFunction">
        <asp:HiddenField ID="HFunction" runat="server" />
    </div>
    
    <span id="tooltipText" runat="server" class="tooltiptext">100%</span>

</div>
    
    </div>

<div id="rightTextContainer" runat="server" class="sliderTextContainer Right">
    <asp:Label ID="RightTxt" runat="server"></asp:Label>
</div>
    
    </div>
