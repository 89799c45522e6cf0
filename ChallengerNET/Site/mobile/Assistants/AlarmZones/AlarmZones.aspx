<%@ Page Language="C#" AutoEventWireup="true" Inherits="mobile_Assistants_AlarmZones_AlarmZones" %>
<!DOCTYPE html>
<html>
<head runat="server"><title></title></head>
<body>
    <form id="MainForm" runat="server">
        <div id="content" runat="server"></div>
    </form>
</body>
</html>
