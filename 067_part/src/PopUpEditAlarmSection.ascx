<%@ Control Language="C#" AutoEventWireup="true" CodeFile="PopUpEditAlarmSection.ascx.cs" Inherits="Panels_Computer_Assistants_Alarm_PopUpEditAlarmSection" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>

<link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-popup.css?rev16382") %>"/>

<asp:Panel ID="ContentBlocker" runat="server" Visible="False" CssClass="contentBlocker">
</asp:Panel>


<asp:Panel ID="PopUpSimple" runat="server" CssClass="popup" Width="450px" Height="325px" Visible="False">

    <div class="popup-Title">
        <asp:Label ID="PopUpTitle" runat="server" Text="<%$ Resources:Resource, CONFIG_ALARM_SECTION %>" />
    </div>

    <div class="popup-Content">
        <div class="popup-Description" style="width: 120px">
            <b>
                <asp:Label ID="DescriptionLabel" runat="server" Text="Description" style="font-family: robotoregular; font-size: 16px" />
            </b>
        </div>
        <div class="popup-fixed-Right">
            <asp:TextBox ID="InputTextbox" runat="server" CssClass="InputTextBox" style="padding-left: 5px; border-radius: 3px;" Width="280px" />
        </div>
    </div>

    <div style="clear: both"></div>

    <div class="popup-Content" style="height: 40px; margin-bottom: 0px;">
        <div class="popup-Description" style="width: 200px">
            <b>
                <asp:Label ID="DescriptionLabelAutoReset" runat="server" style="font-family: robotoregular; font-size: 16px"
                           Text="<%$ Resources:Resource, CONFIG_ALARM_AUTO_RESET %>"
                           ToolTip="<%$ Resources:Resource, CONFIG_ALARM_AUTO_RESET_DESC %>" />
            </b>
        </div>
        <div class="popup-fixed-Right" style="width: 200px">
            <asp:TextBox ID="AutoResetTextBox" runat="server" CssClass="InputTextBox" style="padding-left: 5px; border-radius: 3px;" Width="100px" /> <asp:Label runat="server" Text="<%$ Resources:Resource, SECONDS %>" /> 
            
        </div>
    </div>

    <div class="popup-Content" style="height: 35px; margin-top: 10px;">
        <div class="popup-Description" style="width: 200px">
            <b>
                <asp:Label ID="DescriptionLabelTwo" runat="server" style="font-family: robotoregular; font-size: 16px"
                           Text="<%$ Resources:Resource, CONFIG_ALARM_SECTION_ALWAYS_ON %>"
                           ToolTip="<%$ Resources:Resource, CONFIG_ALARM_SECTION_ALWAYS_ON_DESC %>" />
            </b>
        </div>
        <div class="popup-fixed-Right" style="width: 200px">
            <asp:CheckBox ID="CheckBoxAlwaysOn" runat="server" CssClass="InputTextBox" Width="28px" />
        </div>
    </div>

    <div class="popup-Content" style="margin-top: 10px;">
        <div class="popup-Description" style="width: 200px; margin-top: 5px;">
            <b>
                <asp:Label ID="DescriptionLabelDelete" runat="server" style="font-family: robotoregular; font-size: 16px"
                           Text="<%$ Resources:Resource, CONFIG_ALARM_SECTION_DELETE %>" />
            </b>
        </div>
        <div class="popup-fixed-Right" style="width: 200px">
            <uc:Button ID="DeleteAlarmSection" runat="server" Color="red" Width="150" Height="35"
                       Text="<%$ Resources:Resource, BUTTON_DELETE %>" OnClick="DeleteAlarmSection_OnClick" />
        </div>
    </div>


    <div class="popup-Button-Container">
        <div class="popup-Save" runat="server">
            <uc:Button ID="SaveClicked" runat="server" Color="Green" Width="105" Height="40"
                       Text="<%$ Resources:Resource, BUTTON_SAVE %>" Tooltip="<%$ Resources:Resource, SAVE_AND_CLOSE %>"
                       OnClick="SaveClicked_OnClick" />
        </div>
        <div class="popup-Cancel" runat="server">
            <uc:Button ID="DiscardClicked" runat="server" Color="Red" Width="105" Height="40" CausesValidation="False"
                       Text="<%$ Resources:Resource, CLOSE %>" Tooltip="<%$ Resources:Resource, CLOSE %>"
                       OnClick="DiscardClicked_OnClick" />
        </div>
    </div>
</asp:Panel>
