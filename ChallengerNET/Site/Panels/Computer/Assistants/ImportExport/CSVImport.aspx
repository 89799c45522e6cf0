<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_ImportExport_CSVImport" %>
<%-- The plainest markup for what the page class (034_ASP/src/CSVImport.aspx.cs) declares; 034's
     CSVImport.aspx declares step 1 only. Step 1 uploads the CSV, step 2 chooses the node-name column,
     filter, template (standard or by condition) and the column-to-attribute assignments, step 3
     reports the nodes created, updated, deleted and ignored. --%>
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
    <asp:HiddenField ID="CurrentStep" runat="server" />
    <asp:HiddenField ID="CSVFileName" runat="server" />
    <div id="title" runat="server"><asp:Label ID="LabelTitle" runat="server" Text="CSV Import" /></div>
    <asp:UpdatePanel ID="UpdatePanel" runat="server">
      <ContentTemplate>
        <div id="content" runat="server">
          <div id="div_step1" runat="server">
            <asp:FileUpload ID="FileUpload" runat="server" />
            <asp:Label ID="LabelUpload" runat="server" />
            <asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server" ValidationExpression="^.*\.(csv|CSV)$" ControlToValidate="FileUpload" />
            <asp:CheckBox ID="CheckBoxHasHeaderRow" runat="server" Checked="true" />
            <uc:usercontrols_button_ascx ID="ButtonStep1Prev" runat="server" CausesValidation="false" OnClick="ButtonPrevClicked" />
            <uc:usercontrols_button_ascx ID="ButtonStep1Next" runat="server" OnClick="ButtonStep1NextClicked" />
          </div>
          <div id="div_step2" runat="server">
            <asp:Literal ID="LiteralData" runat="server" />
            <asp:CheckBox ID="CheckBoxFilter" runat="server" />
            <asp:ListBox ID="ListBoxFilterColumn" runat="server" Rows="1" SelectionMode="Single" />
            <asp:TextBox ID="TextBoxFilterText" runat="server" />
            <asp:ListBox ID="ListBoxNodeName" runat="server" Rows="1" SelectionMode="Single" />
            <asp:CheckBox ID="CheckBoxCreateNodeIfNotExist" runat="server" Checked="true" />
            <asp:CheckBox ID="CheckBoxIfExistOverwrite" runat="server" />
            <asp:RadioButton ID="RadioButtonStandardTemplate" runat="server" GroupName="Template" Checked="true" AutoPostBack="true" OnCheckedChanged="RadioButtonTemplate_CheckedChanged" />
            <asp:ListBox ID="ListBoxStandardTemplate" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxStandardTemplate_SelectedIndexChanged" />
            <asp:RadioButton ID="RadioButtonConditionalTemplate" runat="server" GroupName="Template" AutoPostBack="true" OnCheckedChanged="RadioButtonTemplate_CheckedChanged" />
            <div id="DivConditionalTemplate" runat="server" style="display:none">
              <asp:ListBox ID="ListBoxConditionalColumn" runat="server" Rows="1" />
              <table>
                <tr><td><asp:TextBox ID="TextBoxCondition1" runat="server" /></td>
                  <td><asp:ListBox ID="ListBoxConditionCategory1" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionCategory_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxConditionDevice1" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionDevice_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxCondition1" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionTemplate_SelectedIndexChanged" /></td></tr>
                <tr><td><asp:TextBox ID="TextBoxCondition2" runat="server" /></td>
                  <td><asp:ListBox ID="ListBoxConditionCategory2" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionCategory_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxConditionDevice2" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionDevice_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxCondition2" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionTemplate_SelectedIndexChanged" /></td></tr>
                <tr><td><asp:TextBox ID="TextBoxCondition3" runat="server" /></td>
                  <td><asp:ListBox ID="ListBoxConditionCategory3" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionCategory_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxConditionDevice3" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionDevice_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxCondition3" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionTemplate_SelectedIndexChanged" /></td></tr>
                <tr><td><asp:TextBox ID="TextBoxCondition4" runat="server" /></td>
                  <td><asp:ListBox ID="ListBoxConditionCategory4" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionCategory_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxConditionDevice4" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionDevice_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxCondition4" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionTemplate_SelectedIndexChanged" /></td></tr>
                <tr><td><asp:TextBox ID="TextBoxCondition5" runat="server" /></td>
                  <td><asp:ListBox ID="ListBoxConditionCategory5" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionCategory_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxConditionDevice5" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionDevice_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxCondition5" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionTemplate_SelectedIndexChanged" /></td></tr>
                <tr><td><asp:TextBox ID="TextBoxCondition6" runat="server" /></td>
                  <td><asp:ListBox ID="ListBoxConditionCategory6" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionCategory_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxConditionDevice6" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionDevice_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxCondition6" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionTemplate_SelectedIndexChanged" /></td></tr>
                <tr><td><asp:TextBox ID="TextBoxCondition7" runat="server" /></td>
                  <td><asp:ListBox ID="ListBoxConditionCategory7" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionCategory_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxConditionDevice7" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionDevice_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxCondition7" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionTemplate_SelectedIndexChanged" /></td></tr>
                <tr><td><asp:TextBox ID="TextBoxCondition8" runat="server" /></td>
                  <td><asp:ListBox ID="ListBoxConditionCategory8" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionCategory_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxConditionDevice8" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionDevice_SelectedIndexChanged" /></td>
                  <td><asp:ListBox ID="ListBoxCondition8" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxConditionTemplate_SelectedIndexChanged" /></td></tr>
              </table>
            </div>
            <table>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow1" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr1" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment1" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr1" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix1" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow2" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr2" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment2" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr2" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix2" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow3" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr3" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment3" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr3" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix3" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow4" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr4" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment4" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr4" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix4" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow5" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr5" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment5" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr5" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix5" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow6" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr6" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment6" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr6" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix6" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow7" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr7" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment7" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr7" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix7" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow8" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr8" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment8" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr8" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix8" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow9" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr9" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment9" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr9" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix9" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow10" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr10" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment10" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr10" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix10" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow11" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr11" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment11" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr11" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix11" runat="server" /></td></tr>
              <tr><td><asp:ListBox ID="ListBoxAssignmentRow12" runat="server" Rows="1" /></td>
                <td><asp:ListBox ID="ListBoxAssignmentAttr12" runat="server" Rows="1" AutoPostBack="true" OnSelectedIndexChanged="ListBoxAssignmentAttribut_SelectedIndexChanged" />
                  <div id="div_assignment12" runat="server" style="display:none"><asp:TextBox ID="TextBoxAssignmentAttr12" runat="server" /></div></td>
                <td><asp:TextBox ID="TextBoxAssignmentSuffix12" runat="server" /></td></tr>
            </table>
            <asp:CheckBox ID="CheckBoxIgnoreEmptyValue" runat="server" />
            <asp:CheckBox ID="CheckBoxDeleteNode" runat="server" />
            <asp:ListBox ID="ListBoxDeleteNode" runat="server" Rows="1" />
            <asp:TextBox ID="TextBoxDeleteNode" runat="server" />
            <table><tr id="tr_validation" runat="server" style="display:none"><td><asp:Literal ID="LiteralValidation" runat="server" /></td></tr></table>
            <uc:usercontrols_button_ascx ID="Button1" runat="server" CausesValidation="false" OnClick="ButtonPrevClicked" />
            <uc:usercontrols_button_ascx ID="Button2" runat="server" OnClick="ButtonImportClicked" />
          </div>
          <div id="div_step3" runat="server">
            <asp:Literal ID="LiteralSummaryError" runat="server" />
            <asp:Literal ID="LiteralSummaryErrorMessage" runat="server" />
            <div id="DivSummary" runat="server">
              <asp:Literal ID="LiteralSummery" runat="server" />
              <div id="DivCreated" runat="server"><asp:Literal ID="LiteralCreated" runat="server" /></div>
              <div id="DivUpdated" runat="server"><asp:Literal ID="LiteralUpdated" runat="server" /></div>
              <div id="DivDeleted" runat="server"><asp:Literal ID="LiteralDeleted" runat="server" /></div>
              <div id="DivIgnored" runat="server"><asp:Literal ID="LiteralIgnored" runat="server" /></div>
            </div>
            <uc:usercontrols_button_ascx ID="ButtonDownloadXML" runat="server" OnClick="DownloadXMLClicked" />
            <uc:usercontrols_button_ascx ID="Button4" runat="server" CausesValidation="false" OnClick="ButtonPrevClicked" />
          </div>
        </div>
      </ContentTemplate>
      <Triggers>
        <asp:PostBackTrigger ControlID="ButtonStep1Next" />
        <asp:PostBackTrigger ControlID="ButtonDownloadXML" />
      </Triggers>
    </asp:UpdatePanel>
  </form>
</body>
</html>
