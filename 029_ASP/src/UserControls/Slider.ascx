<%@ Control Language="C#" AutoEventWireup="true" CodeBehind="UserControls_Slider.cs" Inherits="UserControls_Slider" %>
<asp:UpdatePanel runat="server" UpdateMode="Conditional">
    <ContentTemplate>
        
<div id="DivSlider" runat="server" class="slider-maincontainer" style="white-space:nowrap; text-align: initial;position: relative">
    <div style="display:none">
        <asp:UpdatePanel runat="server" UpdateMode="Conditional">
            <ContentTemplate>
                <asp:Button ID="ButtonClick" runat="server" CssClass="slider-buttonclick" OnClick="ButtonClick_OnClick" />
            </ContentTemplate>
        </asp:UpdatePanel>
        <asp:HiddenField ID="HiddenFieldLeftButtonUrl" runat="server" />
        <asp:HiddenField ID="HiddenFieldRightButtonUrl" runat="server" />
    </div>
    <div id="DivActValue" class="slider-actvalue">
        <asp:HiddenField ID="ActValue" runat="server" />
    </div>
    <div id="DivLeftButton" runat="server" class="slider-leftbutton">
        <span id="SpanLeftButtonIcon" runat="server"></span>
    </div>
    <div id="DivContainer" runat="server" class="slider-container">
        <div id="DivProgress" runat="server" class="slider-progress"></div>
        <div id="DivDisplay" runat="server" class="slider-display noselect"></div>
    </div>
    <div id="DivRightButton" runat="server" class="slider-rightbutton">
        <span id="SpanRightButtonIcon" runat="server"></span>
    </div>
</div>
    
    </ContentTemplate>
</asp:UpdatePanel>
