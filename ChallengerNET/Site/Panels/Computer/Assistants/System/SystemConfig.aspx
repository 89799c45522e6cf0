<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_System_SystemConfig" %>
<%-- The plainest markup for what the page class (104_ASP/src/Panels_Computer_Assistants_System_SystemConfig.aspx.cs)
     declares: owner and position, network adapters, versions and licence, system time, video
     server and save. Its generated class (104_ASP/src/ASP) names its controls by hidden strings. --%>
<%@ Register TagPrefix="uc" Namespace="ASP" Assembly="ChallengerNET" %>
<!DOCTYPE html>
<html>
<head runat="server">
  <link id="AltaVioStyleSheet" runat="server" href="~/css/altavio.css" rel="stylesheet" type="text/css" />
  <script type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>"></script>
</head>
<body>
  <form id="form" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server" />
    <div id="title" runat="server"></div>
    <asp:UpdatePanel ID="UpdatePanel" runat="server">
      <ContentTemplate>
        <div id="content" runat="server">
          <table>
            <tr><td>Owner</td><td><asp:TextBox ID="TextBoxOwner" runat="server" /></td></tr>
            <tr><td>Location</td><td><asp:TextBox ID="TextBoxLocation" runat="server" /></td></tr>
            <tr><td>Location code</td><td><asp:TextBox ID="TextBoxLocCode" runat="server" /></td></tr>
            <tr><td>Longitude</td><td><asp:TextBox ID="TextBoxPosLongitude" runat="server" /></td></tr>
            <tr><td>Latitude</td><td><asp:TextBox ID="TextBoxPosLatitude" runat="server" /></td></tr>
          </table>
          <table><asp:PlaceHolder ID="PlaceHolderNetworkInterfaces" runat="server" /></table>
          <div><asp:Literal ID="LiteralSystemVersion" runat="server" /></div>
          <div><asp:Literal ID="LiteralDotNetVersion" runat="server" /></div>
          <div><asp:Literal ID="LiteralSerialNumber" runat="server" /></div>
          <div><uc:usercontrols_button_ascx ID="ButtonCheckLicense" runat="server" OnClick="ButtonCheckLicenseClicked" /></div>
          <div>
            <asp:TextBox ID="TextBoxSystemTimeHour" runat="server" />:<asp:TextBox ID="TextBoxSystemTimeMinute" runat="server" />
            <uc:usercontrols_button_ascx ID="ButtonSetSystemTime" runat="server" OnClick="SetSystemTimeClicked" />
          </div>
          <div id="DivVideoServerNew" runat="server"><uc:usercontrols_button_ascx ID="ButtonVideoServerNew" runat="server" OnClick="ButtonVideoServerNew_Click" /></div>
          <div id="DivVideoServerOld" runat="server"><uc:usercontrols_button_ascx ID="ButtonVideoServerOld" runat="server" OnClick="ButtonVideoServerOld_Click" /></div>
          <asp:Button ID="ButtonReboot" runat="server" OnClick="ButtonReboot_OnClick" />
          <uc:usercontrols_button_ascx ID="ButtonSave" runat="server" OnClick="ButtonSaveClicked" />
        </div>
      </ContentTemplate>
    </asp:UpdatePanel>
  </form>
</body>
</html>
