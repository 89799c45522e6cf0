<%@ Page Language="C#" MasterPageFile="~/MasterPages/PopUpMedia.master" AutoEventWireup="true" CodeFile="PopUpEqualizer.aspx.cs" Inherits="Panels_Computer_Media_PopUpEqualizer" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagName="Slider" TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc2" %>

<asp:Content ID="ContentMain" ContentPlaceHolderID="content" runat="server">

<asp:UpdatePanel ID="UpdatePanelMain" runat="server" UpdateMode="Always">
<ContentTemplate>
    <div id="popup_title" class="popup_title" runat="server">
        <asp:Label runat="server" Text="<%$ Resources:Resource, EQUALIZER %>" /> 
    </div>
    <div id="divbuttons" runat="server" style="position:relative;top:35px">

        <div class="popup_text" style="position:absolute;width:60px;top:6px">
            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_VOLUME %>" /> 
        </div>
        <div style="position:absolute;left:70px;top:0px">
            <uc1:Slider ID="SliderVolume" runat="server" Width="216" Height="35" StepVal="5" MinVal="0" MaxVal="255" OnClick="SliderVolumeClicked" />
        </div>

        <div class="popup_text" style="position:absolute;width:60px;top:46px">
            <asp:Label runat="server" Text="<%$ Resources:Resource, BASS %>" />
        </div>
        <div style="position:absolute;left:70px;top:40px">
            <uc1:Slider ID="SliderBass" runat="server" Width="216" Height="35" StepVal="10" MinVal="-127" MaxVal="127" OnClick="SliderBassClicked" />
        </div>

        <div class="popup_text" style="position:absolute;width:60px;top:86px">
             <asp:Label runat="server" Text="<%$ Resources:Resource, MIDDLE %>" />
        </div>
        <div style="position:absolute;left:70px;top:80px">
            <uc1:Slider ID="SliderMiddle" runat="server" Width="216" Height="35" StepVal="10" MinVal="-127" MaxVal="127" OnClick="SliderMiddleClicked" />
        </div>

        <div class="popup_text" style="position:absolute;width:60px;top:126px">
           <asp:Label runat="server" Text="<%$ Resources:Resource, TREBLE %>" />  
        </div>
        <div style="position:absolute;left:70px;top:120px">
            <uc1:Slider ID="SliderTreble" runat="server" Width="216" Height="35" StepVal="10" MinVal="-127" MaxVal="127" OnClick="SliderTrebleClicked" />
        </div>

        <div class="popup_text" style="position:absolute;width:60px;top:166px">
           <asp:Label runat="server" Text="<%$ Resources:Resource, BALANCE %>" />    
        </div>
        <div style="position:absolute;left:70px;top:160px">
            <uc1:Slider ID="SliderBalance" runat="server" Width="216" Height="35" StepVal="10" MinVal="-127" MaxVal="127" OnClick="SliderBalanceClicked" />
        </div>
    </div>

        <div style="position:absolute;left:-3px;bottom:-3px">
            <uc2:Button ID="ButtonReset" runat="server" Color="Green" Height="30" Width="110" Text="<%$ Resources:Resource, BUTTON_RESET %>" OnClick="ButtonResetClicked" />
        </div>


</ContentTemplate>
</asp:UpdatePanel>

</asp:Content>
