<%@ Page Language="C#" MasterPageFile="~/MasterPages/Config.master" AutoEventWireup="true" CodeBehind="SunswitchConfig.aspx.cs" Inherits="Panels_Computer_Assistants_Sunswitch_SunswitchConfig" %>

<%@ Register Src="~/UserControls/Config/ConfigRowControl.ascx" TagPrefix="uc" TagName="ConfigRowControl" %>
<%@ Register Src="~/UserControls/Config/ConfigRowEmptyControl.ascx" TagPrefix="uc" TagName="ConfigRowEmptyControl" %>
<%@ Register Src="~/UserControls/Config/ConfigTabControl.ascx" TagPrefix="uc" TagName="ConfigTabControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc" TagName="BootstrapButton" %>
<%@ Register Src="~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx" TagPrefix="uc" TagName="WeekControl" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css?rev16382") %>"/>
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/bootstrap/bootstrap.min.css?rev16382") %>"/>
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382") %>"/>
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/bootstrap/bootstrap.addon.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">

<script type="text/javascript" src="../../../../scripts/altavio-sunSwitch.js?rev16382"></script>

<asp:HiddenField ID="SelectedValueChoice" runat="server" EnableViewState="true" />
<asp:HiddenField ID="SelectedValueType" runat="server" EnableViewState="true" />
<asp:HiddenField ID="SelectedScene" runat="server" EnableViewState="true" />
<asp:HiddenField ID="Selectedalarm" runat="server" EnableViewState="true" />
   
    
    
     <div class="hiddenSunTimes">
<asp:HiddenField ID="SunTimesValues" runat="server" EnableViewState="true" />
    </div>

<div class="sunRiseHidden">
    <asp:HiddenField ID="SunRise" runat="server" EnableViewState="true" />
</div>
<div class="sunSetHidden">
    <asp:HiddenField ID="SunSet" runat="server" EnableViewState="true" />
</div>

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
        <asp:TextBox ID="textBoxIndex" runat="server" Width="100px" CssClass="textbox" style="margin-left: 5px;"></asp:TextBox>
    </Content>
</uc:ConfigRowControl>


<uc:ConfigRowControl ID="ConfigRowEntries" runat="server" Subtitle="" Title="<%$ Resources:Resource, CONFIG_SUNSWITCH_SUN_ANGLE %>">
    <Content>
        <div>
            <asp:UpdatePanel ID="UpdatePanelEntries" runat="server">
                <ContentTemplate>

                    <div class="sunSwitchDetails up down" id="sunSwitchEntryDiv" runat="server">

                        <div class="hiddenEntry">
                            <asp:HiddenField ID="entryNameHidden" runat="server" />
                        </div>


                        
                        <div class="w-100 pb-3 mt-2 b-bot-1-gray">

                            <div class="text-center mt-3 mb-3">
                                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SUNSWITCH_MORNING %>"></asp:Label>
                                        <span id="Span2" runat="server" class="tooltiptext"></span>
                                    </div>
                                </div>
                                <div class="w-10 align-left">
                                    <uc:BootstrapButton runat="server" Icon="tmi-cancel" IconColor="red" Text="" ClientClick="sunRiseOff($(this));" />
                                </div>
                        <div>
                            <div>
                                <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SUNSWITCH_EVENING %>"></asp:Label>
                                    <span id="Span1" runat="server" class="tooltiptext"></span>
                                </div>
                            </div>

                            <div class="w-10 align-left">
                                <uc:BootstrapButton runat="server" Icon="tmi-cancel" IconColor="red" Text="" ClientClick="sunSetOff($(this));" />
                            </div>
                    </div>


                </ContentTemplate>
            </asp:UpdatePanel>
        </div>
    </Content>
</uc:ConfigRowControl>

<uc:ConfigRowEmptyControl runat="server">
    <Content>
        <div>
        <asp:UpdatePanel ID="UpdatePanelFunctionButtons" runat="server">
            <ContentTemplate>
                
                <asp:PlaceHolder ID="AssistantPlaceHolder" runat="server"></asp:PlaceHolder>
                

                <div style="margin-bottom: 20px;"></div>

            </ContentTemplate>
        </asp:UpdatePanel>
    </Content>
</uc:ConfigRowEmptyControl>


<uc:ConfigRowControl ID="ConfigRowDeleteCalendar" runat="server" Title="<%$ Resources:Resource, DELETE %>">
    <Content>
        <div>
            <div style="float: left"></div>
            <div style="float: right">
                <uc:Button ID="ButtonDeleteTimeSwitch" runat="server" Width="175" Height="40" Color="Red" Text="<%$ Resources:Resource, CONFIG_SUNSWITCH_DELETE %>" OnClick="ButtonDeleteTimeSwitch_OnClick" />
            </div>
        </div>
    </Content>
</uc:ConfigRowControl>


<uc:ConfigRowControl ID="ConfigRowDisplayRawUrl" runat="server" Title="URL">
    <Content>
        <div>
            <asp:TextBox ID="URL_TextBox" runat="server" TextMode="SingleLine" Width="500px"></asp:TextBox>
        </div>
    </Content>
</uc:ConfigRowControl>


</Content>
</uc:ConfigTabControl>
</asp:Content>
