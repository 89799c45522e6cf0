<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetDirector.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetDirector" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc1" TagName="BootstrapButton" %>
<div runat="server" id="DirectorPanel" class="w-100 inline-center directorContainer" style="padding-top: 10px">
    
    <div class="heat mr-3" style="width: 50px">
        <uc1:BootstrapButton runat="server" ID="ButtonUp" Icon="tmi-heating" IconColor="red" IconSize="25" TextSize="14" TextY="40" Height="50" ClientClick="SetDirectorValue($(this),'heat')" />
    </div>
    
    
     <div class="mr-3 text-center valueDiv" style="width: 65px; position: relative;top:-10px">
      <asp:Label runat="server" ID="SetTempLabel" />
      <asp:Label runat="server" CssClass="" style="color: #777; position: relative;top:-5px" ID="UnitLabel" />
    </div>
    

    <div class="cool" style="width: 50px">
        <uc1:BootstrapButton runat="server" ID="ButtonOn" Icon="tmi-cooling" IconColor="2299ff" IconSize="25" TextSize="14" TextY="40" Height="50" ClientClick="SetDirectorValue($(this),'cool')" />
    </div>

</div>
