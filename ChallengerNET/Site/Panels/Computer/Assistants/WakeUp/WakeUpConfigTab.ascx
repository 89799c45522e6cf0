<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_WakeUp_WakeUpConfigTab" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/BoolControl.ascx" TagPrefix="uc" TagName="BoolControl" %>
<%@ Register Src="~/UserControls/Config/PrgEditControl.ascx" TagPrefix="uc" TagName="PrgEditControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/Slider.ascx" TagPrefix="uc" TagName="Slider" %>
<%@ Register Src="~/UserControls/MultiButtonControl.ascx" TagPrefix="uc" TagName="MultiButtonControl" %>
<%@ Register Src="~/UserControls/AnimatedListElements.ascx" TagPrefix="uc" TagName="AnimatedListElements" %>
<%@ Register Src="~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx" TagPrefix="uc" TagName="WeekControl" %>
<%-- Plainest markup (written for the build) of one wake-up call's tab (172's WakeUpConfigTab.ascx.cs and
     its designer part Panels_Computer_Assistants_WakeUp_WakeUpConfigTab.cs): the controls the
     designer part declares, in the rows it names. --%>

<uc:ConfigTabControl ID="ConfigTab" runat="server">
<Content>
    <asp:HiddenField ID="SelectedValueChoice" runat="server" />
    <asp:Panel ID="HiddenPanel" runat="server">
        <asp:HiddenField ID="HiddenFieldHour" runat="server" />
        <asp:HiddenField ID="HiddenFieldMinute" runat="server" />
    </asp:Panel>

    <uc:ConfigRowControl ID="ConfigRowDescription" runat="server" Title="<%$ Resources:Resource, DESCRIPTION %>">
        <Content>
            <asp:TextBox ID="TextBoxDescription" runat="server" CssClass="textbox" Width="400px" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowActivated" runat="server" Title="">
        <Content>
            <uc:BoolControl ID="EntryActive" runat="server" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowWeekdays" runat="server" Title="<%$ Resources:Resource, CONFIG_TIMESWITCH_ACTIVE_DAYS %>">
        <Content>
            <uc:WeekControl ID="Week" runat="server" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowTime" runat="server" Title="">
        <Content>
            <asp:Label ID="LabelTime" runat="server" />
            <asp:Panel ID="PanelTimeControls" runat="server">
                <uc:Button ID="ButtonHoursMinus" runat="server" Width="40" Height="40" Text="-" />
                <uc:Button ID="ButtonHoursPlus" runat="server" Width="40" Height="40" Text="+" />
                <uc:Button ID="ButtonMinutesMinusMinus" runat="server" Width="40" Height="40" Text="--" />
                <uc:Button ID="ButtonMinutesMinus" runat="server" Width="40" Height="40" Text="-" />
                <uc:Button ID="ButtonMinutesPlus" runat="server" Width="40" Height="40" Text="+" />
                <uc:Button ID="ButtonMinutesPlusPlus" runat="server" Width="40" Height="40" Text="++" />
            </asp:Panel>
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowFunctions" runat="server" Title="">
        <Content>
            <uc:Button ID="ButtonSnooze" runat="server" Width="100" Height="40" OnClick="ButtonSnoozeClicked" />
            <uc:Button ID="ButtonOff" runat="server" Width="100" Height="40" OnClick="ButtonOffClicked" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowVolume" runat="server" Title="">
        <Content>
            <uc:Slider ID="SliderVolume" runat="server" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowAudio" runat="server" Title="<%$ Resources:Resource, AUDIO %>">
        <Content>
            <asp:Panel ID="AudioControls" runat="server">
                <asp:DropDownList ID="AudioPlayDevice" runat="server" CssClass="textbox" AutoPostBack="true" />
                <asp:Panel ID="MultiButtonPanel" runat="server">
                    <uc:MultiButtonControl ID="MultiButton" runat="server" />
                </asp:Panel>
                <asp:DropDownList ID="Choice" runat="server" CssClass="textbox" />
            </asp:Panel>
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowSnooze" runat="server" Title="">
        <Content>
            <uc:AnimatedListElements ID="SnoozeSelect" runat="server" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigPrg" runat="server" Title="<%$ Resources:Resource, PROGRAM_ON %>">
        <Content>
            <uc:PrgEditControl ID="Prg" runat="server" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowPrg_Off" runat="server" Title="<%$ Resources:Resource, PROGRAM_OFF %>">
        <Content>
            <uc:PrgEditControl ID="Prg_Off" runat="server" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowPrg_Snooze" runat="server" Title="">
        <Content>
            <uc:PrgEditControl ID="Prg_Snooze" runat="server" />
        </Content>
    </uc:ConfigRowControl>

    <uc:ConfigRowControl ID="ConfigRowDeleteWakeUpCall" runat="server" Title="<%$ Resources:Resource, DELETE %>">
        <Content>
            <uc:Button ID="ButtonDeleteWakeUp" runat="server" Width="175" Height="40" Color="Red" Text="<%$ Resources:Resource, DELETE %>" OnClick="ButtonDeleteWakeUp_OnClick" />
        </Content>
    </uc:ConfigRowControl>
</Content>
</uc:ConfigTabControl>
