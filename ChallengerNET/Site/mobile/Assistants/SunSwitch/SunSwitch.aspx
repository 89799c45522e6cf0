<%@ Page Language="C#" AutoEventWireup="true" MasterPageFile="~/MasterPages/Bootstrap.master" Inherits="mobile_Assistants_SunSwitch_Sunswitch" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- Plainest markup of the mobile sun-switch list (184_part/src/Sunswitch.aspx.cs): the controls its
     code-behind declares. --%>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder" runat="server">
    <div class="col-12 mt-5">
        <div class="inline-center">
            <asp:Label ID="SunRiseTime" runat="server" />
            <asp:Label ID="SunSetTime" runat="server" />
            <asp:Label ID="CurrentSunAngle" runat="server" />
        </div>
        <div class="inline-center">
            <asp:PlaceHolder ID="SunwitchPlaceholder" runat="server" />
            <div class="mt-5">
                <uc:Button ID="ButtonNewSunSwitch" runat="server" Width="100" Height="30" TextSize="12" PressTextColor="EEEEEE" Text="<%$ Resources:Resource, CONFIG_TIMESWITCH_NEW %>" OnClick="ButtonNewSunSwitch_OnClick" />
            </div>
        </div>
    </div>
</asp:Content>
