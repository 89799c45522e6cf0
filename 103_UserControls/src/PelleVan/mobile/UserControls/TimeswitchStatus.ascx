<%@ Control Language="C#" AutoEventWireup="true" CodeFile="../Assistants/Timeswitch/TimeswitchStatus.ascx.cs" Inherits="mobile_Assistants_Timeswitch_TimeswitchStatus" %>

<div class="w-100 pb-2 b-bot-1-gray">

    
    <div class="w-33 align-left">
        <div class="col-xs-12 inline-center">
            <div class="col-xs-12 p-0 pb-2 inline-center">
                <asp:Label runat="server" CssClass="font-13" Text="<%$ Resources:Resource, CONFIG_LAST %>" />
            </div>
            <div id="LastStatus" runat="server" class="tmi-off-minimal font-33"></div> 
            <div class="col-xs-12 p-0 pt-2 pb-2 inline-center">
                <asp:Label ID="LabelLastStatus" runat="server" CssClass="font-12" />
                <br/>
                <asp:Label ID="LabelLastStatusDate" runat="server" CssClass="font-10" />
            </div>
        </div>
    </div>


    
    <div class="w-33 align-left">
        <div class="col-xs-12 inline-center">
            <div class="col-xs-12 p-0 pb-2 inline-center">
                <asp:Label runat="server" CssClass="font-13" Text="<%$ Resources:Resource, CONFIG_NEXT %>" />
            </div>
            <div id="nextStatus" runat="server" class="tmi-clock font-33"></div>
            <div class="col-xs-12 p-0 pt-2 pb-2 inline-center">
                <asp:Label ID="LabelStatusNext" runat="server" CssClass="font-12" />
                <br/>
                <asp:Label ID="LabelStatusNextDate" runat="server" CssClass="font-10" />
            </div>
        </div>
    </div>

    
    <div class="w-33 align-left">
        <div class="col-xs-12 inline-center">
            <div class="col-xs-12 p-0 pb-2 inline-center">
                <asp:Label runat="server" CssClass="font-13" Text="<%$ Resources:Resource, BUTTON_TODAY %>" />
            </div>
            <div id="ActiveToday" runat="server" class="tmi-calendar-1 font-33"></div>
            <div class="col-xs-12 p-0 pt-2 pb-2 inline-center">
                <asp:Label ID="LabelStatusActive" runat="server" CssClass="font-12" />
                <br/>
                <asp:Label ID="DateFromTo" runat="server" CssClass="font-10" />
            </div>
        </div>
    </div>
    <div class="clearsmallSpace"></div>
</div>
