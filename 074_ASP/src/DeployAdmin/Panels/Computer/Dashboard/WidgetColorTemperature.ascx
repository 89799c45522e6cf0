<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetColorTemperature.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetColorTemperature" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc1" TagName="BootstrapButton" %>
<%@ Register Src="~/UserControls/NewSlider.ascx" TagPrefix="uc1" TagName="NewSlider" %>
<div runat="server" id="ColorTemperaturePanel" class="w-100 inline-center colorTemperatureContainer">


    <div class="w-80">
        <div class="align-left pl-0 pr-0 col-4" style="text-align: left">
            <uc1:BootstrapButton runat="server" ID="offBtn" Icon="tmi-sun" Width="20" IconX="-6" Color="transparent" IconColor="gold" />
        </div>
        <div class="align-left pl-0 pr-0 col-4" style="text-align: center">
             <uc1:BootstrapButton runat="server" ID="halfBtn" Icon="tmi-sun" Width="20" IconX="2" Color="transparent" IconColor="white" />
        </div>
        <div class="align-left pl-0 pr-0 col-4" style="text-align: right">
             <uc1:BootstrapButton runat="server" ID="onBtn" Icon="tmi-sun" IconX="14" Width="20" Color="transparent" IconColor="lightskyblue" />
        </div>
    </div>

    <div class="mt-1 w-80">
        <uc1:NewSlider runat="server" ID="colorTemperatureSlider" Min="0" Max="255" FunctionOnChange="" PostBackUrl="/Visi2/Panels/Computer/Dashboard/WidgetAjax.aspx/SetColorTemperatureValue" PostbackInterval="250" Type="Left" LeftText="-" RightText="+" StepSize="1" />
    </div>
  
</div>
