<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_PDA_Assistant_Assistants" %>
<!DOCTYPE html>
<html>
<head runat="server"><title></title></head>
<body>
<form id="form1" runat="server">
    <asp:Button ID="ButtonPanelConfig" runat="server" OnClick="ButtonPanelConfigClicked" />
    <asp:Button ID="ButtonWakeUp" runat="server" OnClick="ButtonWakeUpClicked" />
</form>
</body>
</html>
