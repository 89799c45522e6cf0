<%@ Page Language="C#" AutoEventWireup="true" Inherits="_Library_File" %>
<%-- Plainest markup for the code-behind 105_part/src/File.aspx.cs (no markup in the tree): it writes the file itself. --%>
