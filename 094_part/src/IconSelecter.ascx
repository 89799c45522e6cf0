<%@ Control Language="C#" AutoEventWireup="true" CodeFile="IconSelecter.ascx.cs" Inherits="UserControls_IconSelecter" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>
<%@ Register Src="~/UserControls/IconSelecterPopUp.ascx" TagPrefix="uc" TagName="IconSelecterPopUp" %>

<div>
    <div id="IconPreview" runat="server" class="iconPreview mr-3"></div>
    <div class="selectIcon">
        <uc:BootstrapButton ID="SelectIcon" runat="server" Icon="tmi-threedots" ClientClick="$('.iconMainPanel').data('triggerSelector',$(this));$('.iconMainPanel').fadeIn()" />
        <div class="hiddenSelectedIcon">
            <asp:HiddenField ID="SelectedIcon" runat="server" />
        </div>
    </div>
</div>

<uc:IconSelecterPopUp ID="PopUp" runat="server" />
