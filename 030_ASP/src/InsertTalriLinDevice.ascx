<%@ Control Language="C#" AutoEventWireup="true" CodeFile="InsertTalriLinDevice.ascx.cs" Inherits="Panels_Computer_Assistants_InsertElement_InsertTalriLinDevice" %>
<asp:HiddenField ID="HiddenFieldInterfaceID" runat="server"/>
<asp:HiddenField ID="HiddenFieldChannelNumber" runat="server"/>
<asp:HiddenField ID="HiddenFieldUsedInterfaceType" runat="server"/>
<asp:HiddenField ID="HiddenFieldPosX" runat="server"/>
<asp:HiddenField ID="HiddenFieldPosY" runat="server"/>
