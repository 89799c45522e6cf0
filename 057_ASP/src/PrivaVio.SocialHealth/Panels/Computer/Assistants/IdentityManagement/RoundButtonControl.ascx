<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_IdentityManagement_RoundButtonControl" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<asp:HiddenField ID="Selected" runat="server" />

<asp:Panel ID="RoundPanel" runat="server" Visible="true" style="float: left; margin-right: 10px; margin-left: 10px; margin-top: 5px; height: 40px; width: 40px; border-radius: 50%; overflow: hidden;"> 
    <uc:Button ID="altaVioButton" runat="server" Text="Insert Text" Width="40" Height="40" Color="333333" PressColor="FFFFFF" OnClick="altaVioButton_OnClick" />
</asp:Panel>
