<%@ Page Language="C#" AutoEventWireup="true" MasterPageFile="~/MasterPages/Bootstrap.master" CodeFile="Timeswitch.aspx.cs" Inherits="mobile_Assistants_Timeswitch_Timeswitch" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%@ Reference Control="~/mobile/Assistants/Timeswitch/TimeswitchEntry.ascx" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/timeswitch/altavio-timeswitch.css?rev16382") %>"/>
        <link rel="stylesheet" type="text/css" href="<%= Page.ResolveUrl("~/css/altavio-icons.css?rev16382") %>"/>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">

    <div class="col-12 mt-5" runat="server">

        <div class="inline-center">
            <asp:PlaceHolder ID="timeswitchPlaceholder" runat="server" />

            <div class="mt-5">
                <uc:Button ID="ButtonNewTimeSwitch" runat="server" Width="100" Height="30" TextSize="12" PressTextColor="EEEEEE" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_NEW %>" OnClick="ButtonNewTimeSwitch_OnClick" />
            </div>
        </div>
    </div>

</asp:Content>
