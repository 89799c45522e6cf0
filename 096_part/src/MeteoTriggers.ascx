<%@ Control Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetMeteo_MeteoTriggers" CodeFile="MeteoTriggers.ascx.cs" %>

<link rel="stylesheet" type="text/css" href="<%=ResolveUrl("~/css/altavio-bootstrap.css?rev16382")%>"/>
<link rel="stylesheet" type="text/css" href="<%=ResolveUrl("~/css/altavio-meteo.css?rev16382")%>"/>

<div class="maxValueLabel">
    <asp:Label ID="TopLabel" runat="server" />
</div>

<div class="minValueLabel" style="">
    <asp:Label ID="BotLabel" runat="server" />
</div>


<div class="MainTriggersContainer">
    <asp:Button style="display: none"  ID="addTriggerButton" runat="server" OnClick="AddTrigger_OnClick"/>

    <asp:PlaceHolder ID="PlaceHolderTriggers" runat="server"/>

    <div class="AddTriggerDiv" onclick="document.getElementById('<%=addTriggerButton.ClientID%>').click()"> </div>
</div>
