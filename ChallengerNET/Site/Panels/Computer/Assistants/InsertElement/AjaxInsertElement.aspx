<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_InsertElement_AjaxInsertElement" %>
<%-- The plainest markup for the page class (008_ASP/src/AjaxInsertElement.aspx.cs): it only
     answers the insert pages' script calls (page methods). --%>
