<%@ Page Language="C#" AutoEventWireup="true" CodeFile="CameraWindow.aspx.cs"
    Inherits="Panels_Computer_Assistants_VideoCamera_CameraWindow" %>
<%@ Import Namespace="System.Threading" %>

<%@ Register src="../../../../UserControls/CameraPicture.ascx" tagname="CameraPicture" tagprefix="uc4" %>

<%
    string urlCssFile1 = (string)GetGlobalResourceObject("GUIResource", "CSS_MAIN_DIR") + "/visi2.css";
    string urlCssFile2 = (string)GetGlobalResourceObject("GUIResource", "CSS_MAIN_DIR") + "/visi2PopUp.css";
%>

    <link rel="stylesheet" type="text/css" href="<%=urlCssFile1 %>" >
    <link rel="stylesheet" type="text/css" href="<%=urlCssFile2 %>" >

<!doctype html>
<% 
    bool isChineseLanguage = (Thread.CurrentThread.CurrentUICulture.LCID == Resources.Resource.LCID_SIMPLIFIED_CHINESE
        || Thread.CurrentThread.CurrentUICulture.LCID == Resources.Resource.LCID_TRADITIONAL_CHINESE);
 %>
 <html <%= "lang=\"" + (isChineseLanguage ? "zh-CN" : Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName.ToLower()) + "\" xmlns=\"http://www.w3.org/1999/xhtml\""%>>

<head runat="server">
    <title><asp:Literal id="LiteralTitle" runat="server"></asp:Literal></title>
</head>
<body style="padding-right:0px;background-color:white">
    <form id="MainForm" runat="server">
        <asp:ScriptManager ID="MainScriptManager" runat="server">
            <%-- The camera picture's scripts use jQuery. --%>
            <Scripts>
                <asp:ScriptReference Path="~/scripts/jquery/jquery-2.1.4.min.js" />
            </Scripts>
        </asp:ScriptManager>
        <uc4:CameraPicture ID="CameraPicture" runat="server" />
    </form>
</body>
</html>
