<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Main_Refresh" %>
<!DOCTYPE html>
<html>
<head runat="server"><title></title></head>
<body><form id="form1" runat="server"></form></body>
</html>
