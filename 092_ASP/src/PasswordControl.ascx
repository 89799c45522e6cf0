<%@ Control Language="C#" AutoEventWireup="true" CodeFile="PasswordControl.ascx.cs" Inherits="UserControls_Config_PasswordControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<div style="line-height:40px;float:left">
    <asp:Literal ID="LiteralDisplayText" runat="server" />
</div>
<div style="float:right">
    <uc:Button ID="ButtonChange" runat="server" Color="000000" Width="100" Height="40" Text="<%$ Resources:Resource, BUTTON_CHANGE %>" OnClick="ButtonChangeClicked" />
</div>
