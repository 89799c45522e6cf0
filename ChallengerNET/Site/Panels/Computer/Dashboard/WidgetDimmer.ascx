<%@ Control Language="C#" AutoEventWireup="true" CodeFile="WidgetDimmer.ascx.cs" Inherits="Panels_Computer_Dashboard_WidgetDimmer" %>
<%-- 074_ASP/src/WidgetDimmer.ascx with the registrations of uc:Button and uc:Slider it lacks (BootstrapButton and NewSlider, as its code-behind declares them). --%>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/NewSlider.ascx" TagPrefix="uc" TagName="Slider" %>

<div runat="server" ID="DimmerPanel" class="w-100 inline-center dimmerContainer" >


    <div class="w-80">
        <div class="align-left pl-0 pr-0 col-4" style="text-align: left">
            <uc:Button color="transparent" clientclick="var entryName=$(this).closest('.dimmerContainer').attr('entryName');setSliderValue(entryName,0);" icon="tmi-lightblup" iconx="-6" id="offBtn" width="20" runat="server"/>
        </div>
        <div class="align-left pl-0 pr-0 col-4" style="text-align: center">
             <uc:Button color="transparent" clientclick="var entryName=$(this).closest('.dimmerContainer').attr('entryName');setSliderValue(entryName,127);" icon="tmi-lightbulp-half" iconx="2" id="halfBtn" width="20" runat="server"/>
        </div>
        <div class="align-left pl-0 pr-0 col-4" style="text-align: right">
             <uc:Button color="transparent"  clientclick="var entryName=$(this).closest('.dimmerContainer').attr('entryName');setSliderValue(entryName,255);" icon="tmi-lightbulp-full" IconX="14" ID="onBtn" width="20" runat="server"/>
        </div>
    </div>

    <div class="mt-1 w-80">
        <uc:Slider ID="dimmerSlider" runat="server" Min="0" Max="255" FunctionOnChange="" PostBackUrl="/Visi2/Panels/Computer/Dashboard/WidgetAjax.aspx/SetDimmerValue" PostbackInterval="250" Type="Left" LeftText="-" RightText="+" StepSize="1" />
    </div>
  
</div>
