<%@ Control Language="C#" AutoEventWireup="true" CodeFile="App_code/Panels/Computer/Assistants/SetProcess/PopUpLinkProcessStep.ascx.cs" Inherits="Panels_Computer_Assistants_SetProcess_PopUpLinkProcessStep" %>
<%@ Reference Control="~/UserControls/Button.ascx" %>

<link rel="stylesheet" type="text/css" href="<%=Page.ResolveUrl("~/css/altavio-popup.css?rev16382")%>"/>

<script>
    $(function() {
        $document = $('#<%= PopUpSimple.ClientID %>');
        $document.on('mousemove', function(e) {
            var offset = $document.offset();
            var top = e.pageY;
            var right = e.pageX;
            var topOfWindow = $(window).scrollTop();
            var wha = window.innerWidth;
            var win = $(window).height();
            if (top - topOfWindow <= 0) { top = topOfWindow; }
            if (top + $document.height() > topOfWindow + win) { top = topOfWindow + win - $document.height(); }
            if (right + $document.width() - 8 > wha) { right = wha - $document.width()+8; }
            $document.css("top", top + "px");
            $document.css("right", right + "px");
        });
    });
</script>

<style type="text/css">
    .InputTextBox:focus {
        color: #000000 !important;
    }
</style>

<asp:Panel runat="server" ID="ContentBlocker" Visible="False" CssClass="contentBlocker">
</asp:Panel>


<asp:Panel runat="server" ID="PopUpSimple" Width="450" Height="260" Visible="False" CssClass="popup" style="position: fixed !important">

    <div class="popup-Title">
        <asp:Label runat="server" ID="PopUpTitle" Text="Please insert costum text for title"></asp:Label>
    </div>

    <div style="clear: both; height: 15px;"></div>


    <asp:Panel ID="TextBoxPanel" runat="server" CssClass="popup-Content createNew">
        <div class="popup-Description" style="width: 180px;">
            <b>
                <asp:Label runat="server" ID="DescriptionLabel" Text="Description text here" CssClass="descriptionFont"></asp:Label>
            </b>
        </div>
        <div class="popUpAlignRight">
            <asp:TextBox ID="InputTextbox" runat="server" CssClass="InputTextBox" Width="260" ></asp:TextBox>
        </div>
    </asp:Panel>

    <div style="clear: both; height: 10px;"></div>
    <div class="popup-Description OrContainer">
        <asp:Label runat="server" CssClass="descriptionFont" Text="<%$ Resources:Resource, POPUP_OR %>"></asp:Label>
    </div>
    <div style="clear: both; height: 10px;"></div>

    <asp:Panel ID="DropDownPanel" runat="server" class="popup-Content" style="margin-top: 0px;">
        <div class="popup-Description" style="width: 180px;">
            <b>
                <asp:Label runat="server" ID="DescriptionLabel1" Text="Description text here" CssClass="descriptionFont"></asp:Label>
            </b>
        </div>
        <div class="popUpAlignRight">
            <asp:DropDownList ID="DropDownChooseExisting" runat="server" CssClass="InputTextBox DropDownExisting" Width="260"></asp:DropDownList>
        </div>
    </asp:Panel>

    <div style="clear: both; height: 5px;"></div>


    <asp:Panel ID="TimeOutPanel" runat="server" CssClass="popup-Content" style="margin-top: 40px;">

        <div class="popup-Description" style="width: 185px">
            <b>
                <asp:Label runat="server" ID="TimeOutLabel" Text="Description text here" CssClass="descriptionFont"></asp:Label>
            </b>
        </div>
        <div class="popUpAlignRight">
            <asp:TextBox ID="TimeOutTextBox" runat="server" CssClass="InputTextBox" Width="260" ></asp:TextBox>
        </div>
    </asp:Panel>


    <div class="popup-Button-Container">
        <div class="popup-Save" runat="server">
            <ib:Button ID="SaveClicked" runat="server" OnClick="SaveClicked_OnClick" Color="Green" Width="105" Text="<%$ Resources:Resource, BUTTON_CREATE %>" ToolTip="<%$ Resources:Resource, SAVE_AND_CLOSE %>" />
        </div>
        <div class="popup-Cancel" runat="server">
            <ib:Button ID="DiscardClicked" runat="server" OnClick="DiscardClicked_OnClick" Color="Red" Width="105" CausesValidation="False" Text="<%$ Resources:Resource, CLOSE %>" ToolTip="<%$ Resources:Resource, CLOSE %>" />
        </div>
    </div>
</asp:Panel>
