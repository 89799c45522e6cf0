<%@ Page Language="C#" AutoEventWireup="true" CodeFile="CSVImport.aspx.cs" Inherits="Panels_Computer_Assistants_ImportExport_CSVImport" %>
<%@ Register Src="~/UserControls/Button.ascx" TagName="Button" TagPrefix="uc" %>

<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>
         <asp:Label runat="server" Text=" altaVio Solutions - "></asp:Label>  
        <asp:Label runat="server" Text="<%$ Resources:Resource, IMPORT %>"></asp:Label>  
    </title>
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <script id="AltaVioJavaScript" type="text/javascript" src="<%= Page.ResolveUrl("~/scripts/altavio.js?rev16382") %>" ></script>
    <script type="text/javascript">
        function checkBoxIfExistOverwriteClicked() {
            if (document.getElementById('CheckBoxIfExistOverwrite').checked) { 
                top.jConfirm('<%= Resources.Resource.MSG_CONFIRM_DELETE_ALL_HOUSEBASE_ENTRIES %>' ,'<%= Resources.Resource.PROMT_CONFIRM %>', function (r) {
                    if (!r) {
                        document.getElementById('CheckBoxIfExistOverwrite').checked = false;
                    }
                });
            }
        }
    </script>
</head>
<body>
    <form runat="server">
    <asp:ScriptManager ID="MainScriptManager" runat="server"></asp:ScriptManager>
    <asp:HiddenField ID="CurrentStep" runat="server" />
    <asp:HiddenField ID="CSVFileName" runat="server" />
    <div id="title" runat="server">
        <asp:Label ID="LabelTitle" runat="server" Text="<%$ Resources:Resource, CSV_IMPORT %>"></asp:Label> 
    </div>
    <div id="content" runat="server">

        <div id="div_step1" runat="server">
        <table class="tableproperties" cellspacing="2" cellpadding="10">
            <tr>
                <td style="width:200px">
                    <b>
                        <asp:Label runat="server" Text="<%$ Resources:Resource, FILE %>"></asp:Label> (*.CSV)
                    </b>
                </td>
                <td>
                    <asp:FileUpload ID="FileUpload" runat="server" Width="400px" />
                    <br /><br />
                    <asp:Label ID="LabelUpload" runat="server" style="color:Red"></asp:Label>
                    <asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server"
                        ValidationExpression="^.*\.(csv|CSV)$" ControlToValidate="FileUpload"
                        ErrorMessage="<%$ Resources:Resource, MSG_ERROR_PLEASE_SELECT_CSV_FILE %>"></asp:RegularExpressionValidator>
                </td>
            </tr>
            <tr>
                <td><b>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, OPTIONS %>"></asp:Label> 
                </b></td>
                <td>
                    <asp:CheckBox ID="CheckBoxHasHeaderRow" runat="server" Checked="true" Text="<%$ Resources:Resource, CONFIG_IMPORT_CSV_CONTAINS_HEADER %>" />
                </td>
            </tr>
            <tr>
                <td>
                </td>
                <td>
                    <uc:Button ID="ButtonStep1Prev" runat="server" Width="105" Height="30" CausesValidation="false" Text="<%$ Resources:Resource, BUTTON_BACK %>" OnClick="ButtonPrevClicked" />
                    <uc:Button ID="ButtonStep1Next" runat="server" Width="105" Height="30" Text="<%$ Resources:Resource, BUTTON_NEXT %>" OnClick="ButtonStep1NextClicked" />
                    </div>
                </td>
            </tr>
         </table>
         </div>
    <div id="div_step2" runat="server">
        <table class="tableproperties" cellspacing="2" cellpadding="10">
            <tr>
                <td colspan="2">
                    <b><asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_IMPORT_CSV_FIRST_THREE_LINES %>"></asp:Label></b>
                    <br />
                    <asp:Literal ID="LiteralData" runat="server"></asp:Literal>
                </td>
            </tr>
            <tr>
                <td><b><asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_FILTER %>"></asp:Label></b></td>
                <td>
                    <asp:CheckBox ID="CheckBoxFilter" runat="server" Text="<%$ Resources:Resource, CONFIG_CSV_IMPORT_ONLY_INCUDE_LINE_IF %>" />
                    <asp:ListBox ID="ListBoxFilterColumn" runat="server" Rows="1" SelectionMode="Single" Width="200px"></asp:ListBox>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_IMPORT_CSV_THE_VALUE %>"></asp:Label>
                    <asp:TextBox ID="TextBoxFilterText" runat="server" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>
                    <b><asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_IMPORT_CSV_HAS %>"></asp:Label></b>
                </td>
                <td>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, NODE_NAME %>"></asp:Label>
                    <asp:ListBox ID="ListBoxNodeName" runat="server" Rows="1" SelectionMode="Single" Width="200px"></asp:ListBox>
                    <asp:Label runat="server" Text="<%$ Resources:Resource, CONFIG_IMPORT_CSV_MSG_MORE_THEN_ONE_SUFFIX %>"></asp:Label>
                </td>
            </tr>
            <tr>
                <td>
                    <b><asp:Label runat="server" Text="<%$ Resources:Resource, TEMPLATE %>"></asp:Label></b>
                </td>
                <td>
                </td>
            </tr>
        </table>
    </div>
    </form>
</body>
</html>
