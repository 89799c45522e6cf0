<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_TimeSwitch_ConfigTimeSwitch" %>
<%@ MasterType VirtualPath="~/MasterPages/Config.master" %>
<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx" TagPrefix="uc" TagName="WeekControl" %>
<%@ Register Src="~/mobile/Assistants/Timeswitch/TimeAssistant.ascx" TagPrefix="uc" TagName="TimeAssistant" %>
<%-- Plainest markup (written for the build) of the time-switch configuration (056's ConfigTimeSwitch.aspx.cs):
     the controls its code-behind uses; the description, days, dates, index, delete and URL rows
     as the sun-switch configuration (142) lays them out. --%>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
<uc:ConfigTabControl ID="ConfigTabTimeSwitch" runat="server" Tab="<%$ Resources:Resource, CONFIG_TIMESWITCH_EDIT_TIMESWITCH %>">
<Content>

<uc:ConfigRowControl ID="ConfigRowDescription" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_DESCRIPTION %>">
    <Content>
        <asp:TextBox ID="TextBoxDescription" runat="server" CssClass="textbox" Width="100%"></asp:TextBox>
    </Content>
</uc:ConfigRowControl>

<uc:ConfigRowControl ID="ConfigRowWeekdays" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_TIMESWITCH_ACTIVE_DAYS %>">
    <Content>
        <uc:WeekControl ID="Week" runat="server" />
    </Content>
</uc:ConfigRowControl>

<uc:ConfigRowControl ID="ConfigRowDate" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_TIMESWITCH_ACTIVE_DATES %>">
    <Content>
        <asp:UpdatePanel ID="DateUpdatePanel" runat="server">
            <ContentTemplate>
                <asp:Label runat="server" CssClass="timeswitch-SubRow-Left-Text" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_DATE_FROM %>"></asp:Label>
                <asp:Label runat="server" CssClass="timeswitch-SubRow-Middle-Text" style="margin-left: 85px;" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_DATE_TO %>"></asp:Label>

                <asp:Panel ID="PanelAlways" runat="server" Visible="true" style="float: right; margin-right: 40px;">
                    <uc:Button ID="ButtonAlways" runat="server" Width="75" Height="40" Color="444444" PressColor="64D22D" Text="<%$ Resources:Resource, ALWAYS %>" OnClick="ButtonAlways_OnClick" />
                </asp:Panel>
                <br/>
                <div class="timeswitch-SubRow-Left" style="min-width: 145px">
                    <div class="">
                        <asp:DropDownList ID="MonthFrom" runat="server" AutoPostBack="true" CssClass="textbox align-left" style="width: 60px;" OnSelectedIndexChanged="ChangedMonthFrom">
                            <asp:ListItem Value="01" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JANUAR %>"></asp:ListItem>
                            <asp:ListItem Value="02" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_FEBRUAR %>"></asp:ListItem>
                            <asp:ListItem Value="03" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_MARCH %>"></asp:ListItem>
                            <asp:ListItem Value="04" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_APRIL %>"></asp:ListItem>
                            <asp:ListItem Value="05" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_MAY %>"></asp:ListItem>
                            <asp:ListItem Value="06" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JUNE %>"></asp:ListItem>
                            <asp:ListItem Value="07" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JULY %>"></asp:ListItem>
                            <asp:ListItem Value="08" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_AUGUST %>"></asp:ListItem>
                            <asp:ListItem Value="09" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_SEPTEMBER %>"></asp:ListItem>
                            <asp:ListItem Value="10" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_OCTOBER %>"></asp:ListItem>
                            <asp:ListItem Value="11" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_NOVEMBER %>"></asp:ListItem>
                            <asp:ListItem Value="12" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_DECEMBER %>"></asp:ListItem>
                        </asp:DropDownList>
                    </div>

                    <asp:DropDownList ID="DayFrom" runat="server" style="width: 54px" CssClass="textbox align-left" AutoPostBack="true">
                        <asp:ListItem Text="01" Value="01"></asp:ListItem>
                        <asp:ListItem Text="02" Value="02"></asp:ListItem>
                        <asp:ListItem Text="03" Value="03"></asp:ListItem>
                        <asp:ListItem Text="04" Value="04"></asp:ListItem>
                        <asp:ListItem Text="05" Value="05"></asp:ListItem>
                        <asp:ListItem Text="06" Value="06"></asp:ListItem>
                        <asp:ListItem Text="07" Value="07"></asp:ListItem>
                        <asp:ListItem Text="08" Value="08"></asp:ListItem>
                        <asp:ListItem Text="09" Value="09"></asp:ListItem>
                        <asp:ListItem Text="10" Value="10"></asp:ListItem>
                        <asp:ListItem Text="11" Value="11"></asp:ListItem>
                        <asp:ListItem Text="12" Value="12"></asp:ListItem>
                        <asp:ListItem Text="13" Value="13"></asp:ListItem>
                        <asp:ListItem Text="14" Value="14"></asp:ListItem>
                        <asp:ListItem Text="15" Value="15"></asp:ListItem>
                        <asp:ListItem Text="16" Value="16"></asp:ListItem>
                        <asp:ListItem Text="17" Value="17"></asp:ListItem>
                        <asp:ListItem Text="18" Value="18"></asp:ListItem>
                        <asp:ListItem Text="19" Value="19"></asp:ListItem>
                        <asp:ListItem Text="20" Value="20"></asp:ListItem>
                        <asp:ListItem Text="21" Value="21"></asp:ListItem>
                        <asp:ListItem Text="22" Value="22"></asp:ListItem>
                        <asp:ListItem Text="23" Value="23"></asp:ListItem>
                        <asp:ListItem Text="24" Value="24"></asp:ListItem>
                        <asp:ListItem Text="25" Value="25"></asp:ListItem>
                        <asp:ListItem Text="26" Value="26"></asp:ListItem>
                        <asp:ListItem Text="27" Value="27"></asp:ListItem>
                        <asp:ListItem Text="28" Value="28"></asp:ListItem>
                        <asp:ListItem Text="29" Value="29"></asp:ListItem>
                        <asp:ListItem Text="30" Value="30"></asp:ListItem>
                        <asp:ListItem Text="31" Value="31"></asp:ListItem>
                    </asp:DropDownList>

                </div>

                <div class="timeswitch-SubRow-Middle" style="width: 120px">
                    <asp:DropDownList ID="MonthTo" runat="server" AutoPostBack="true" CssClass="textbox align-left" style="width: 60px;" OnSelectedIndexChanged="ChangedMonthTo">
                        <asp:ListItem Value="01" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JANUAR %>"></asp:ListItem>
                        <asp:ListItem Value="02" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_FEBRUAR %>"></asp:ListItem>
                        <asp:ListItem Value="03" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_MARCH %>"></asp:ListItem>
                        <asp:ListItem Value="04" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_APRIL %>"></asp:ListItem>
                        <asp:ListItem Value="05" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_MAY %>"></asp:ListItem>
                        <asp:ListItem Value="06" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JUNE %>"></asp:ListItem>
                        <asp:ListItem Value="07" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JULY %>"></asp:ListItem>
                        <asp:ListItem Value="08" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_AUGUST %>"></asp:ListItem>
                        <asp:ListItem Value="09" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_SEPTEMBER %>"></asp:ListItem>
                        <asp:ListItem Value="10" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_OCTOBER %>"></asp:ListItem>
                        <asp:ListItem Value="11" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_NOVEMBER %>"></asp:ListItem>
                        <asp:ListItem Value="12" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_DECEMBER %>"></asp:ListItem>
                    </asp:DropDownList>

                    <asp:DropDownList ID="DayTo" runat="server" style="width: 54px" CssClass="textbox align-left" AutoPostBack="true">
                        <asp:ListItem Text="01" Value="01"></asp:ListItem>
                        <asp:ListItem Text="02" Value="02"></asp:ListItem>
                        <asp:ListItem Text="03" Value="03"></asp:ListItem>
                        <asp:ListItem Text="04" Value="04"></asp:ListItem>
                        <asp:ListItem Text="05" Value="05"></asp:ListItem>
                        <asp:ListItem Text="06" Value="06"></asp:ListItem>
                        <asp:ListItem Text="07" Value="07"></asp:ListItem>
                        <asp:ListItem Text="08" Value="08"></asp:ListItem>
                        <asp:ListItem Text="09" Value="09"></asp:ListItem>
                        <asp:ListItem Text="10" Value="10"></asp:ListItem>
                        <asp:ListItem Text="11" Value="11"></asp:ListItem>
                        <asp:ListItem Text="12" Value="12"></asp:ListItem>
                        <asp:ListItem Text="13" Value="13"></asp:ListItem>
                        <asp:ListItem Text="14" Value="14"></asp:ListItem>
                        <asp:ListItem Text="15" Value="15"></asp:ListItem>
                        <asp:ListItem Text="16" Value="16"></asp:ListItem>
                        <asp:ListItem Text="17" Value="17"></asp:ListItem>
                        <asp:ListItem Text="18" Value="18"></asp:ListItem>
                        <asp:ListItem Text="19" Value="19"></asp:ListItem>
                        <asp:ListItem Text="20" Value="20"></asp:ListItem>
                        <asp:ListItem Text="21" Value="21"></asp:ListItem>
                        <asp:ListItem Text="22" Value="22"></asp:ListItem>
                        <asp:ListItem Text="23" Value="23"></asp:ListItem>
                        <asp:ListItem Text="24" Value="24"></asp:ListItem>
                        <asp:ListItem Text="25" Value="25"></asp:ListItem>
                        <asp:ListItem Text="26" Value="26"></asp:ListItem>
                        <asp:ListItem Text="27" Value="27"></asp:ListItem>
                        <asp:ListItem Text="28" Value="28"></asp:ListItem>
                        <asp:ListItem Text="29" Value="29"></asp:ListItem>
                        <asp:ListItem Text="30" Value="30"></asp:ListItem>
                        <asp:ListItem Text="31" Value="31"></asp:ListItem>
                    </asp:DropDownList>
                </div>

            </ContentTemplate>
        </asp:UpdatePanel>
    </Content>
</uc:ConfigRowControl>

<uc:ConfigRowControl ID="ConfigRowIndex" runat="server" Title="<%$ Resources:Resource, CONFIG_TIMESWITCH_INDEX_TITLE %>" Subtitle="<%$ Resources:Resource, CONFIG_TIMESWITCH_INDEX_DESCRIPTION %>">
    <Content>
        <asp:TextBox ID="textBoxIndex" runat="server" Width="100px" CssClass="textbox"></asp:TextBox>
    </Content>
</uc:ConfigRowControl>

<uc:ConfigRowControl ID="ConfigRowEntries" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIMES %>">
    <Content>
        <asp:UpdatePanel ID="UpdatePanelEntries" runat="server">
            <ContentTemplate>
                <div id="DivEntriesHeader" runat="server">
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIME_ON %>" />
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIME_MODE %>" />
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_TIMES_OFF %>" />
                </div>
                <div id="DivEntriesNone" runat="server">
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_CHOICE_NO_ENTRY %>" />
                </div>
                <asp:PlaceHolder ID="PlaceHolderEntries" runat="server"></asp:PlaceHolder>
                <asp:Label ID="LabelErrorEntries" runat="server" CssClass="error" />
                <div>
                    <uc:Button ID="ButtonNewEntry" runat="server" Width="100" Height="40" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_NEW %>" OnClick="NewEntryClicked" />
                    <uc:Button ID="ButtonDeleteAllEntries" runat="server" Width="100" Height="40" Color="Red" Text="<%$ Resources:Resource, DELETE %>" OnClick="DeleteAllEntriesClicked" />
                </div>
            </ContentTemplate>
        </asp:UpdatePanel>
    </Content>
</uc:ConfigRowControl>

<uc:ConfigRowControl ID="ConfigRowAssistant" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_TIMESWITCH_PROGRAM_ON %>">
    <Content>
        <uc:TimeAssistant ID="TimeAssistant" runat="server" />
    </Content>
</uc:ConfigRowControl>

<uc:ConfigRowControl ID="ConfigRowDeleteTimeSwitch" runat="server" Title="<%$ Resources:Resource, DELETE %>">
    <Content>
        <uc:Button ID="ButtonDeleteTimeSwitch" runat="server" Width="175" Height="40" Color="Red" Text="<%$ Resources:Resource, DELETE %>" OnClick="ButtonDeleteTimeSwitch_OnClick" />
    </Content>
</uc:ConfigRowControl>

<uc:ConfigRowControl ID="ConfigRowDisplayRawUrl" runat="server" Title="URL">
    <Content>
        <asp:TextBox ID="URL_TextBox" runat="server" TextMode="SingleLine" Width="500px"></asp:TextBox>
    </Content>
</uc:ConfigRowControl>

</Content>
</uc:ConfigTabControl>
</asp:Content>
