<%@ Page Language="C#" AutoEventWireup="true" CodeFile="Locking.aspx.cs" Inherits="Panels_Computer_Assistants_Security_Locking" Title="<%$ Resources:Resource, LOCKING_TITLE %>" %>
<%@ Register Src="~/UserControls/SimpleKeypad.ascx" TagName="Keypad" TagPrefix="uc1" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <link id="AltaVioStyleSheet" runat="server" rel="stylesheet" type="text/css" href="~/css/altavio.css?rev16382" />
    <link rel="stylesheet" type="text/css" href="~/css/jquery.alerts/jquery.alerts.css?rev16382" />
    <script id="JQuery" type="text/javascript" src="<%=this.Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js")%>" ></script>
    <script id="AltaVioJavaScript" type="text/javascript" src="<%=this.Page.ResolveUrl("~/scripts/altavio.js?rev16382")%>" ></script>
    <script type="text/javascript" src="<%=this.Page.ResolveUrl("~/scripts/jquery.alerts/jquery.alerts.js?rev16382")%>" ></script>
</head>
<body id="PageBody" runat="server">
<div id="PageDiv" runat="server">

    <form id="MainForm" runat="server">
        <asp:ScriptManager ID="MainScriptManager" runat="server">
        </asp:ScriptManager>
        <asp:UpdatePanel ID="UpdatePanel" runat="server">
            <ContentTemplate>
            
                <div style="position:absolute;top:50%;margin-top:-150px;left:50%;margin-left:-90px;padding:10px">
                    <div style="color:White;font-family:Arial;font-size:18px;font-weight:bold;">
                        <asp:Label ID="Label1" Text="<%$ Resources:Resource, SYSTEM_LOCKED %>" runat="server"></asp:Label> 
                    </div>
                    <div id="div_error" runat="server" style="color:Red;font-size:12px;width:100%;text-align:center">
                    </div>
                    <div style="position:relative;top:5px">
                        <uc1:Keypad ID="Keypad" runat="server" OnOkClick="KeyPadOkClicked" />
                    </div>
                </div>
            
            </ContentTemplate>
        </asp:UpdatePanel>
    </form>

</div>
</body>
</html>
