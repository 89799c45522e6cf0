<%@ Control Language="C#" AutoEventWireup="true" CodeFile="TimeswitchEntryTime.ascx.cs" Inherits="mobile_Assistants_Timeswitch_TimeswitchEntryTime" %>


<div class="col-xs-12 pb-1 b-bot-1-grayWeak">

    <div class="w-50 align-left">
        <asp:Panel ID="Left" runat="server" CssClass="inline-center">
            <div style="margin-right: 10px;" class="onlyIcon Green"></div>
            <div style="width: 10px;"></div>
            <div style="min-width: 36px">
                <asp:Label ID="LabelLeft" runat="server"></asp:Label>
            </div>
        </asp:Panel>
    </div>

    <div class="w-50 align-left inline-center">
        <asp:Panel ID="Right" runat="server">
            <div style="margin-right: 10px;" class="onlyIcon Red"></div>
            <div style="width: 10px;"></div>
            <div style="min-width: 36px">
                <asp:Label ID="LabelRight" runat="server"></asp:Label>
            </div>
        </asp:Panel>
    </div>

</div>
