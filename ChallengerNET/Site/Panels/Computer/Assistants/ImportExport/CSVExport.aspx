<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_ImportExport_CSVExport" %>
<%-- The plainest markup for what the page class (034_ASP/src/Panels_Computer_Assistants_ImportExport_CSVExport.cs)
     declares: step 1 picks the attributes (columns), step 2 shows the table and downloads it as CSV
     or the choice as XML. --%>
<%@ Register TagPrefix="uc" Namespace="ASP" Assembly="ChallengerNET" %>
<!DOCTYPE html>
<html>
<head runat="server">
  <link id="AltaVioStyleSheet" runat="server" href="~/css/altavio.css" rel="stylesheet" type="text/css" />
</head>
<body>
  <form id="form" runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server" />
    <asp:HiddenField ID="CurrentStep" runat="server" />
    <asp:Label ID="Title" runat="server" Text="CSV Export" />
    <asp:UpdatePanel ID="UpdatePanel" runat="server">
      <ContentTemplate>
        <div id="content" runat="server">
          <div id="div_step1" runat="server">
          <table>
            <tr><td>1</td><td><asp:ListBox ID="ListBoxAttr1" runat="server" Rows="1" /></td></tr>
            <tr><td>2</td><td><asp:ListBox ID="ListBoxAttr2" runat="server" Rows="1" /></td></tr>
            <tr><td>3</td><td><asp:ListBox ID="ListBoxAttr3" runat="server" Rows="1" /></td></tr>
            <tr><td>4</td><td><asp:ListBox ID="ListBoxAttr4" runat="server" Rows="1" /></td></tr>
            <tr><td>5</td><td><asp:ListBox ID="ListBoxAttr5" runat="server" Rows="1" /></td></tr>
            <tr><td>6</td><td><asp:ListBox ID="ListBoxAttr6" runat="server" Rows="1" /></td></tr>
            <tr><td>7</td><td><asp:ListBox ID="ListBoxAttr7" runat="server" Rows="1" /></td></tr>
            <tr><td>8</td><td><asp:ListBox ID="ListBoxAttr8" runat="server" Rows="1" /></td></tr>
            <tr><td>9</td><td><asp:ListBox ID="ListBoxAttr9" runat="server" Rows="1" /></td></tr>
            <tr><td>10</td><td><asp:ListBox ID="ListBoxAttr10" runat="server" Rows="1" /></td></tr>
            <tr><td>11</td><td><asp:ListBox ID="ListBoxAttr11" runat="server" Rows="1" /></td></tr>
            <tr><td>12</td><td><asp:ListBox ID="ListBoxAttr12" runat="server" Rows="1" /></td></tr>
            <tr><td>13</td><td><asp:ListBox ID="ListBoxAttr13" runat="server" Rows="1" /></td></tr>
            <tr><td>14</td><td><asp:ListBox ID="ListBoxAttr14" runat="server" Rows="1" /></td></tr>
            <tr><td>15</td><td><asp:ListBox ID="ListBoxAttr15" runat="server" Rows="1" /></td></tr>
          </table>
            <uc:usercontrols_button_ascx ID="Button1" runat="server" OnClick="ButtonPrevClicked" />
            <uc:usercontrols_button_ascx ID="Button2" runat="server" OnClick="ButtonNextClicked" />
          </div>
          <div id="div_step2" runat="server">
            <table id="table_data" runat="server"></table>
            <uc:usercontrols_button_ascx ID="ButtonDownloadCSV" runat="server" OnClick="ButtonDownloadCSVClicked" />
            <uc:usercontrols_button_ascx ID="ButtonDownloadXML" runat="server" OnClick="DownloadXMLClicked" />
            <uc:usercontrols_button_ascx ID="Button3" runat="server" OnClick="ButtonPrevClicked" />
          </div>
        </div>
      </ContentTemplate>
      <Triggers>
        <asp:PostBackTrigger ControlID="ButtonDownloadCSV" />
        <asp:PostBackTrigger ControlID="ButtonDownloadXML" />
      </Triggers>
    </asp:UpdatePanel>
  </form>
</body>
</html>
