<%@ Control Language="C#" AutoEventWireup="true" CodeFile="ReturnBinaryControl.ascx.cs" Inherits="UserControls_FunctionWizard_ReturnBinaryControl" %>
<asp:Panel runat="server">
    <asp:PlaceHolder ID="RetunPlaceHolder" runat="server"></asp:PlaceHolder>
</asp:Panel>
