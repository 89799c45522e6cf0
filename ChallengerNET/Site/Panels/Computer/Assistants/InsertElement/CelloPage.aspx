<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_InsertElement_CelloPage" %>
<%-- The plainest markup for what the page class (008_ASP/src/CelloPage.aspx.cs) declares: the map
     the assistant was opened for and the button back to it. --%>
<%@ Register TagPrefix="uc" Namespace="ASP" Assembly="ChallengerNET" %>
<!DOCTYPE html>
<html>
<head runat="server">
  <link id="AltaVioStyleSheet" runat="server" href="~/css/altavio.css" rel="stylesheet" type="text/css" />
</head>
<body>
  <form id="form" runat="server">
    <asp:HiddenField ID="HiddenFieldMap" runat="server" />
    <uc:usercontrols_bootstrapbutton_ascx ID="ButtonBack" runat="server" />
  </form>
</body>
</html>
