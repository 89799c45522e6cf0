<%@ Page Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" AutoEventWireup="true" CodeFile="SunswitchConfig.aspx.cs" Inherits="mobile_Assistants_SunSwitch_SunswitchConfig" %>

<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc1" TagName="Button" %>
<%@ Register Src="~/UserControls/BootstrapButton.ascx" TagPrefix="uc1" TagName="BootstrapButton" %>
<%@ Register Src="~/Panels/Computer/Assistants/TimeSwitch/WeekControl.ascx" TagPrefix="uc1" TagName="WeekControl" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content" ContentPlaceHolderID="ContentPlaceHolder" runat="server">

<div class="container">

<div class="align-left pt-3 pb-3">
    <uc1:Button runat="server" ID="ButtonBackTop" Width="50" Height="30" Symbol="tmi-arrow-left" OnClick="ButtonBack_OnClick" />
</div>

<asp:UpdatePanel runat="server" ID="UpdatePanel">
    <ContentTemplate>
    
    <div class="hiddenEntry">
        <asp:HiddenField runat="server" ID="hiddenFieldEntry" />
    </div>
    
     <div class="hiddenSunTimes">
<asp:HiddenField runat="server" ID="SunTimesValues" EnableViewState="true" />
    </div>


<div runat="server" id="ConfigRowDescription" class="w-100 pb-3 mt-2 b-bot-1-gray">

    <div class="col-xs-12 text-center mb-3">
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_DESCRIPTION %>"></asp:Label>
    </div>
    <div class="col-xs-12">
        <asp:TextBox runat="server" ID="TextBoxDescription" CssClass="textbox text-center"></asp:TextBox>
    </div>
    <div class="clearsmallSpace"></div>

</div>

<div class="clearsmallSpace"></div>


<div runat="server" id="ConfigRowWeekdays" class="w-100 pb-3 mt-2 b-bot-1-gray">
    <div class="col-xs-12 text-center mb-3">
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_ACTIVE_DAYS %>"></asp:Label>
    </div>
    <div class="col-xs-12 inline-center">
        <div>
            <uc1:WeekControl runat="server" ID="Week" MarginTop="5" />

        </div>
    </div>
    <div class="clearsmallSpace"></div>
</div>
<div class="clearsmallSpace"></div>



<div runat="server" id="ConfigRowDate" class="w-100 pb-3 mt-2 b-bot-1-gray">

    <div class="col-xs-12 text-center mb-3">
        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_ACTIVE_DATES %>"></asp:Label>
    </div>

    <div class="col-xs-12">

        <asp:UpdatePanel runat="server">
            <ContentTemplate>

                <div class="text-center">

                    <div class="col-xs-5 col-sm-12 mt-3">
                        <div class="">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_DATE_FROM %>"></asp:Label>
                                <asp:DropDownList runat="server" ID="MonthFrom" AutoPostBack="true" CssClass="textbox" Style="width: 60px;" OnSelectedIndexChanged="ChangedMonthFrom">
                                    <asp:ListItem Value="01" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JANUAR %>" />
                                    <asp:ListItem Value="02" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_FEBRUAR %>" />
                                    <asp:ListItem Value="03" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_MARCH %>" />
                                    <asp:ListItem Value="04" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_APRIL %>" />
                                    <asp:ListItem Value="05" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_MAY %>" />
                                    <asp:ListItem Value="06" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JUNE %>" />
                                    <asp:ListItem Value="07" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JULY %>" />
                                    <asp:ListItem Value="08" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_AUGUST %>" />
                                    <asp:ListItem Value="09" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_SEPTEMBER %>" />
                                    <asp:ListItem Value="10" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_OCTOBER %>" />
                                    <asp:ListItem Value="11" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_NOVEMBER %>" />
                                    <asp:ListItem Value="12" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_DECEMBER %>" />
                                </asp:DropDownList>
                            </div>

                            <asp:DropDownList runat="server" ID="DayFrom" Style="width: 54px" CssClass="textbox" AutoPostBack="True" OnSelectedIndexChanged="DayFrom_OnSelectedIndexChanged">
                                <asp:ListItem Text='01' Value='01' />
                                <asp:ListItem Text='02' Value='02' />
                                <asp:ListItem Text='03' Value='03' />
                                <asp:ListItem Text='04' Value='04' />
                                <asp:ListItem Text='05' Value='05' />
                                <asp:ListItem Text='06' Value='06' />
                                <asp:ListItem Text='07' Value='07' />
                                <asp:ListItem Text='08' Value='08' />
                                <asp:ListItem Text='09' Value='09' />
                                <asp:ListItem Text='10' Value='10' />
                                <asp:ListItem Text='11' Value='11' />
                                <asp:ListItem Text='12' Value='12' />
                                <asp:ListItem Text='13' Value='13' />
                                <asp:ListItem Text='14' Value='14' />
                                <asp:ListItem Text='15' Value='15' />
                                <asp:ListItem Text='16' Value='16' />
                                <asp:ListItem Text='17' Value='17' />
                                <asp:ListItem Text='18' Value='18' />
                                <asp:ListItem Text='19' Value='19' />
                                <asp:ListItem Text='20' Value='20' />
                                <asp:ListItem Text='21' Value='21' />
                                <asp:ListItem Text='22' Value='22' />
                                <asp:ListItem Text='23' Value='23' />
                                <asp:ListItem Text='24' Value='24' />
                                <asp:ListItem Text='25' Value='25' />
                                <asp:ListItem Text='26' Value='26' />
                                <asp:ListItem Text='27' Value='27' />
                                <asp:ListItem Text='28' Value='28' />
                                <asp:ListItem Text='29' Value='29' />
                                <asp:ListItem Text='30' Value='30' />
                                <asp:ListItem Text='31' Value='31' />
                            </asp:DropDownList>

                        </div>
                    </div>

                    <div class="clearNoSpace"></div>

                    <div class="col-xs-5 col-sm-12 mt-3">
                        <div class="">
                            <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_DATE_TO %>"></asp:Label>
                                <asp:DropDownList runat="server" ID="MonthTo" AutoPostBack="true" CssClass="textbox" Style="width: 60px;" OnSelectedIndexChanged="ChangedMonthTo">
                                    <asp:ListItem Value="01" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JANUAR %>" />
                                    <asp:ListItem Value="02" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_FEBRUAR %>" />
                                    <asp:ListItem Value="03" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_MARCH %>" />
                                    <asp:ListItem Value="04" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_APRIL %>" />
                                    <asp:ListItem Value="05" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_MAY %>" />
                                    <asp:ListItem Value="06" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JUNE %>" />
                                    <asp:ListItem Value="07" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_JULY %>" />
                                    <asp:ListItem Value="08" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_AUGUST %>" />
                                    <asp:ListItem Value="09" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_SEPTEMBER %>" />
                                    <asp:ListItem Value="10" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_OCTOBER %>" />
                                    <asp:ListItem Value="11" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_NOVEMBER %>" />
                                    <asp:ListItem Value="12" Text="<%$ Resources:Resource, CONFIG_DATE_SHORT_DECEMBER %>" />
                                </asp:DropDownList>
                            </div>

                            <div class="">
                                <asp:DropDownList runat="server" ID="DayTo" Style="width: 54px" CssClass="textbox" AutoPostBack="True" OnSelectedIndexChanged="DayTo_OnSelectedIndexChanged">
                                    <asp:ListItem Text='01' Value='01' />
                                    <asp:ListItem Text='02' Value='02' />
                                    <asp:ListItem Text='03' Value='03' />
                                    <asp:ListItem Text='04' Value='04' />
                                    <asp:ListItem Text='05' Value='05' />
                                    <asp:ListItem Text='06' Value='06' />
                                    <asp:ListItem Text='07' Value='07' />
                                    <asp:ListItem Text='08' Value='08' />
                                    <asp:ListItem Text='09' Value='09' />
                                    <asp:ListItem Text='10' Value='10' />
                                    <asp:ListItem Text='11' Value='11' />
                                    <asp:ListItem Text='12' Value='12' />
                                    <asp:ListItem Text='13' Value='13' />
                                    <asp:ListItem Text='14' Value='14' />
                                    <asp:ListItem Text='15' Value='15' />
                                    <asp:ListItem Text='16' Value='16' />
                                    <asp:ListItem Text='17' Value='17' />
                                    <asp:ListItem Text='18' Value='18' />
                                    <asp:ListItem Text='19' Value='19' />
                                    <asp:ListItem Text='20' Value='20' />
                                    <asp:ListItem Text='21' Value='21' />
                                    <asp:ListItem Text='22' Value='22' />
                                    <asp:ListItem Text='23' Value='23' />
                                    <asp:ListItem Text='24' Value='24' />
                                    <asp:ListItem Text='25' Value='25' />
                                    <asp:ListItem Text='26' Value='26' />
                                    <asp:ListItem Text='27' Value='27' />
                                    <asp:ListItem Text='28' Value='28' />
                                    <asp:ListItem Text='29' Value='29' />
                                    <asp:ListItem Text='30' Value='30' />
                                    <asp:ListItem Text='31' Value='31' />
                                </asp:DropDownList>
                            </div>

                        </div>
                    </div>

                    <div class="clearsmallSpace"></div>
                </div>
            </ContentTemplate>
        </asp:UpdatePanel>

        <div class="inline-center">
            <div runat="server" id="PanelAlways" class="col-12 m-3 mb-0 p-0" style="width: 75px" visible="true">
                <uc1:Button runat="server" ID="ButtonAlways" Width="75" Height="40" Color="444444" PressColor="64D22D" Text="<%$ Resources:Resource, ALWAYS %>" OnClick="ButtonAlways_OnClick" />
            </div>
        </div>

    </div>

    <div class="clearsmallSpace"></div>
</div>
    

<asp:UpdatePanel runat="server">
    <ContentTemplate>
        <div runat="server" id="suns" class="suns">
            
            <div class="w-100 pb-3 mt-2 b-bot-1-gray">

                <div class="text-center inline-center mt-3 mb-3">
                    <div class="mt-2 text-center">
                        <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SUNSWITCH_MORNING %>"></asp:Label>
                        <uc1:BootstrapButton runat="server" Icon="tmi-minus" IconColor="white" Text="" ClientClick="sunMinus('sunRise',$(this));return false;" />
                        <span runat="server" id="Span1" class="tooltiptext"></span>
                        </div>
                    </div>
                    <div class="w-10 align-right">
                        <uc1:BootstrapButton runat="server" Icon="tmi-plus" IconColor="white" Text="" ClientClick="sunPlus('sunRise',$(this));" />
                        <uc1:BootstrapButton runat="server" Icon="tmi-cancel" IconColor="red" Width="250" Height="25" TextSize="12" Text="" ClientClick="sunOnOff($(this),'sunRise');return false;" />
                </div>


                <div class="clearsmallSpace"></div>

            </div>

            
            <div class="w-100 pb-3 mt-2 b-bot-1-gray">

                <div class="text-center mt-3 mb-3">
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_SUNSWITCH_EVENING %>"></asp:Label>
                    <uc1:BootstrapButton runat="server" Icon="tmi-minus" IconColor="white" Text="" ClientClick="sunMinus('sunSet',$(this))" />
                    <span runat="server" id="Span2" class="tooltiptext"></span>
                        </div>
                    </div>

                    <div class="w-10 align-right">
                        <uc1:BootstrapButton runat="server" Icon="tmi-plus" IconColor="white" Text="" ClientClick="sunPlus('sunSet',$(this))" />
                        <uc1:BootstrapButton runat="server" Icon="tmi-cancel" IconColor="red" Width="250" Height="25" TextSize="12" Text="" ClientClick="sunOnOff($(this),'sunSet');return false;" />
                </div>

                <div class="clearsmallSpace"></div>
            </div>


        </div>
    </ContentTemplate>
</asp:UpdatePanel>



<div class="clearsmallSpace"></div>
    
    
    
    
    <asp:PlaceHolder runat="server" ID="AssistantPlaceHolder"></asp:PlaceHolder>
  
    
    <div class="clearMediumSpace"></div>



<div class="inline-center">
    <div class="mt-5 mb-5">
    </div>
    <div class="mb-5">
        <div class="col-xs-12 text-center pt-3 mb-3">
            <asp:Label runat="server" Text="<%$ Resources:Resource, DELETE %>"></asp:Label>
        </div>

        <div class="inline-center">
            <uc1:Button runat="server" ID="ButtonDelete" Color="Red" Width="120" Height="30" TextSize="13" Text="<%$ Resources:Resource, DELETE %>" OnClick="ButtonDeleteClicked" />
        </div>

    </div>

</div>
    
    

<div class="inline-center pt-3 pb-3">

    <div class="mb-5">
        <div class="col-xs-12 text-center pt-3 mb-3">
            <asp:Label runat="server" Text="<%$ Resources:Resource, BUTTON_BACK %>"></asp:Label>
        </div>
        <div class="inline-center">
            <uc1:Button runat="server" ID="ButtonBackBot" Width="120" Height="30" Symbol="tmi-arrow-left" OnClick="ButtonBack_OnClick" />
        </div>
    </div>
</div>


    </ContentTemplate>
</asp:UpdatePanel>
</asp:Content>
