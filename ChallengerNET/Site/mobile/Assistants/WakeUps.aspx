<%@ Page Inherits="Panels_Mobile_Assistants_WakeUps" Language="C#" MasterPageFile="~/MasterPages/Bootstrap.master" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="altavio" TagName="Button" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder" ID="Content" runat="Server">
    <div style="width:280px;margin-left:auto;margin-right:auto;margin-top:20px">
        <div id="content" runat="server"></div>
        <div style="margin-top:10px">
            <altavio:Button ID="ButtonNewWakeUp" runat="server" Width="100" Height="30" TextSize="12" PressTextColor="EEEEEE" Text="<%$ Resources:Resource, CONFIG_ALARM_CLOCK_NEW %>" OnClick="ButtonNewWakeUpClicked" />
        </div>
    </div>
</asp:Content>
