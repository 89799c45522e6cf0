<%@ Page Language="C#" AutoEventWireup="true" CodeFile="AjaxUpdate.aspx.cs" Inherits="Panels_Computer_Map_AjaxUpdate" %>

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>Untitled Page</title>
</head>
<body>
    <form id="form1" runat="server">
    </form>
</body>
</html>
