<%@ Control Language="C#" AutoEventWireup="true" CodeFile="iconchoosercontrol.ascx.cs" Inherits="UserControls_Config_IconChooserControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc1" TagName="Button" %>

<div>
    <asp:TextBox ID="TextBoxPicture" runat="server" Width="200px" Height="26px" style="float: left" CssClass="CheckBoxTextBox"></asp:TextBox>
    <div style="float: left; padding-left: 10px;">
    <uc1:Button ID="ButtonSelect" runat="server" Text="..." Width="40" Height="30" />
        
    </div>
</div>
