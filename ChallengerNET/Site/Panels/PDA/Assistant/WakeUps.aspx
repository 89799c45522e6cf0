<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_PDA_Assistant_WakeUps" %>
<%@ Register Src="~/UserControls/Button.ascx" TagPrefix="uc" TagName="Button" %>
<%-- The plainest markup 143's Wakeups.aspx.cs needs: the title, the place its list buttons go and the
     button for a new wake-up call. --%>
<!DOCTYPE html>
<html>
<head runat="server"><title></title></head>
<body>
<form id="form1" runat="server">
    <div id="pdatitle" runat="server"></div>
    <div id="content" runat="server"></div>
    <uc:Button ID="ButtonNewWakeUp" runat="server" OnClick="ButtonNewWakeUpClicked" />
</form>
</body>
</html>
