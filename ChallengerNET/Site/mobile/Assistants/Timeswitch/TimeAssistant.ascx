<%@ Control Language="C#" AutoEventWireup="true" Inherits="mobile_Assistants_Timeswitch_TimeAssistant" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/MultiButtonControl.ascx" TagPrefix="uc" TagName="MultiButtonControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagPrefix="uc" TagName="Slider" %>
<%-- Plainest markup (written for the build) of the time-switch assistant (064's TimeAssistant.ascx.cs and
     designer file): the controls its designer file declares, each kind's controls in the panel the
     code shows or hides. The choice is kept in SelectedValueChoice, which the code puts back after a postback. --%>

<asp:HiddenField ID="SelectedValueChoice" runat="server" />
<asp:HiddenField ID="SelectedValueType" runat="server" />
<asp:HiddenField ID="SelectedScene" runat="server" />
<asp:HiddenField ID="Selectedalarm" runat="server" />
<div class="hiddenShow">
    <asp:HiddenField ID="hiddenShowField" runat="server" />
</div>

<uc:BootstrapButton ID="ShowAssistant" runat="server" Icon="tmi-settings" Text="" ClientClick="$('.assistantMainPanel').show();$('.hiddenShow input[type=hidden]').val('true');" />

<div id="mainPanel" runat="server" class="assistantMainPanel">
<asp:UpdatePanel ID="UpdatePanelFunctionButtons" runat="server">
    <ContentTemplate>
        <div id="MainAssistantPanel" runat="server">
            <uc:MultiButtonControl ID="ConfigTypeButtons" runat="server" />
            <asp:Panel ID="MultiButtonPanel" runat="server">
                <uc:MultiButtonControl ID="MultiButton" runat="server" />
            </asp:Panel>
            <div id="selectSubCategory" runat="server"></div>
            <asp:Label ID="ChoiceDesc" runat="server" />
            <asp:DropDownList ID="Choice" runat="server" CssClass="textbox" onchange="$('#' + this.id.replace(/Choice$/, 'SelectedValueChoice')).val(this.value);" />
            <asp:Panel ID="AudioTextPanel" runat="server">
                <asp:TextBox ID="AudioTextOutput" runat="server" CssClass="textbox" />
            </asp:Panel>

            <asp:Panel ID="RelaisControls" runat="server">
                <asp:Panel ID="BoolRelais" runat="server">
                    <asp:Label ID="Label1" runat="server" Text="<%$ Resources:Resource, PROGRAM_ON %>" />
                    <uc:BoolControl ID="RelaisOn" runat="server" />
                    <asp:Label ID="Label2" runat="server" Text="<%$ Resources:Resource, PROGRAM_OFF %>" />
                    <uc:BoolControl ID="RelaisOff" runat="server" />
                </asp:Panel>
            </asp:Panel>

            <asp:Panel ID="DimmerControls" runat="server">
                <asp:Label ID="LabelDimmerOn" runat="server" />
                <uc:Slider ID="DimmerOn" runat="server" />
                <asp:Label ID="LabelDimmerOff" runat="server" />
                <uc:Slider ID="DimmerOff" runat="server" />
            </asp:Panel>

            <asp:Panel ID="ShutterControls" runat="server">
                <asp:Label ID="LabelShutterOn" runat="server" />
                <asp:DropDownList ID="ShutterHeightOn" runat="server" CssClass="textbox" />
                <asp:Label ID="LabelShutterBlindsOn" runat="server" />
                <asp:DropDownList ID="ShutterBlindsOn" runat="server" CssClass="textbox" />
                <asp:Label ID="LabelShutterOff" runat="server" />
                <asp:DropDownList ID="ShutterHeightOff" runat="server" CssClass="textbox" />
                <asp:Label ID="LabelShutterBlindsOff" runat="server" />
                <asp:DropDownList ID="ShutterBlindsOff" runat="server" CssClass="textbox" />
            </asp:Panel>

            <asp:Panel ID="SceneControls" runat="server">
                <asp:DropDownList ID="SceneSelection" runat="server" CssClass="textbox" />
                <asp:Panel ID="BoolScenes" runat="server">
                    <asp:Label ID="Label7" runat="server" Text="<%$ Resources:Resource, PROGRAM_ON %>" />
                    <uc:BoolControl ID="SceneOn" runat="server" />
                    <asp:Label ID="Label8" runat="server" Text="<%$ Resources:Resource, PROGRAM_OFF %>" />
                    <uc:BoolControl ID="SceneOff" runat="server" />
                </asp:Panel>
            </asp:Panel>

            <asp:Panel ID="AlarmControls" runat="server">
                <asp:Label ID="Label9" runat="server" />
                <asp:DropDownList ID="AlarmZoneSelection" runat="server" CssClass="textbox" />
                <asp:Panel ID="BoolAlarm" runat="server">
                    <asp:Label ID="Label5" runat="server" Text="<%$ Resources:Resource, PROGRAM_ON %>" />
                    <uc:BoolControl ID="AlarmOn" runat="server" />
                    <asp:Label ID="Label6" runat="server" Text="<%$ Resources:Resource, PROGRAM_OFF %>" />
                    <uc:BoolControl ID="AlarmOff" runat="server" />
                </asp:Panel>
            </asp:Panel>

            <asp:Panel ID="AudioControls" runat="server">
                <asp:DropDownList ID="AudioPlayDevice" runat="server" CssClass="textbox" />
                <asp:Panel ID="AudioInvertControls" runat="server">
                    <asp:Label ID="Label3" runat="server" Text="<%$ Resources:Resource, PROGRAM_ON %>" />
                    <uc:BoolControl ID="AudioOn" runat="server" />
                    <asp:Label ID="Label4" runat="server" Text="<%$ Resources:Resource, PROGRAM_OFF %>" />
                    <uc:BoolControl ID="AudioOff" runat="server" />
                </asp:Panel>
            </asp:Panel>

            <asp:Panel ID="CostumControls" runat="server">
                <i id="iconPrgOn" runat="server"></i>
                <asp:Label ID="CustomPrgOnText" runat="server" />
                <uc:PrgEditControl ID="costumPrgOn" runat="server" />
                <i id="iconPrgOff" runat="server"></i>
                <asp:Label ID="CustomPrgOffText" runat="server" />
                <uc:PrgEditControl ID="costumPrgOff" runat="server" />
            </asp:Panel>

            <asp:Label ID="warningLabel" runat="server" />
            <asp:Panel ID="RunEvalImage" runat="server" Visible="false" />
            <uc:Button ID="RunOn" runat="server" Width="120" Height="40" OnClick="RunOn_OnClick" />
            <uc:Button ID="RunOff" runat="server" Width="120" Height="40" OnClick="RunOff_OnClick" />
            <uc:Button ID="Save" runat="server" Width="120" Height="40" OnClick="Save_OnClick" />
            <uc:BootstrapButton ID="CloseAssistant" runat="server" Icon="tmi-cancel" Text="" ClientClick="$('.assistantMainPanel').hide();$('.hiddenShow input[type=hidden]').val('');" />
        </div>
        <asp:Panel ID="BlockedAssistantPanel" runat="server" Visible="false">
            <uc:BootstrapButton ID="ResponsivebuttonClose" runat="server" Icon="tmi-cancel" Text="" ClientClick="$('.assistantMainPanel').hide();" />
        </asp:Panel>
    </ContentTemplate>
</asp:UpdatePanel>
</div>
