<%@ Control Language="C#" AutoEventWireup="true" CodeFile="IntegerControl.ascx.cs" Inherits="UserControls_Config_IntegerControl" %><asp:TextBox ID="TextBox" runat="server" Width="80px" style="text-align:right"></asp:TextBox>
<asp:Label ID="LabelUnit" runat="server"></asp:Label>
