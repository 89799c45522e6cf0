<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetRelais.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetRelais" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc1" TagName="BootstrapButton" %>
<div runat="server" id="RelaisPanel" class="w-100 inline-center relaisContainer" style="padding-top: 10px">
    
    <div class="off mr-3" style="width: 50px">
        <uc1:BootstrapButton runat="server" ID="ButtonOff" Icon="tmi-lightblup" IconY="" IconSize="25" TextSize="14" TextY="40" Height="50" ClientClick="SetRelaisValue($(this),false)" />
    </div>


    <div class="on" style="width: 50px">
        <uc1:BootstrapButton runat="server" ID="ButtonOn" Icon="tmi-lightbulp-full" IconY="" IconSize="25" TextSize="14" TextY="40" Height="50" ClientClick="SetRelaisValue($(this),true)" />
    </div>

</div>
