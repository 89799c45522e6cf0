<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_PDA_Assistant_PanelConfig" %>
<!DOCTYPE html>
<html>
<head runat="server"><title></title></head>
<body>
<form id="form1" runat="server">
    <div id="Anzeige" runat="server"></div>
    <div id="DivAnzeige" runat="server"></div>
</form>
</body>
</html>
